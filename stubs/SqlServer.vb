' A stand-in for the SQL Server, on 127.0.0.1:14330, for running and testing the program here. It
' speaks just enough TDS 7.4 for System.Data.SqlClient under Mono: PRELOGIN (it answers that
' encryption is not supported, so no TLS is needed), LOGIN7 checked against User and Password below,
' and SQL batches: "select * from <table>" gets the rows of <table>.csv in the folder it is started in
' (a header line of column names, then a line a row, every column an INT), anything else an error.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Text.RegularExpressions

Module SqlServer
    Const User As String = "site", Password As String = "stand-in"

    Sub Serve()
        Dim listener As New TcpListener(IPAddress.Loopback, 14330)
        listener.Start()
        Do
            Dim client = listener.AcceptTcpClient()
            Dim session As New Threading.Thread(Sub() Talk(client)) With {.IsBackground = True}
            session.Start()
        Loop
    End Sub

    Sub Talk(client As TcpClient)
        Using stream = client.GetStream()
            Try
                Do
                    Dim type As Byte, message = Receive(stream, type)
                    Select Case type
                        Case 18 ' PRELOGIN: version 15.0, encryption not supported
                            Send(stream, New Byte() {0, 0, 11, 0, 6, 1, 0, 17, 0, 1, 255, 15, 0, 0, 0, 0, 0, 2})
                        Case 16 ' LOGIN7
                            Send(stream, If(Field(message, 40) = User AndAlso Field(message, 44, True) = Password, LoginAck(), ErrorReply(18456, "Login failed for user '" & Field(message, 40) & "'.")))
                        Case 1 ' SQL batch
                            Send(stream, Batch(message))
                        Case Else
                            Send(stream, Tokens(Sub(w) Done(w, 0, 0)))
                    End Select
                Loop
            Catch ex As EndOfStreamException
            End Try
        End Using
    End Sub

    ' Reads the packets of one message and returns their bodies joined.
    Function Receive(stream As Stream, ByRef type As Byte) As Byte()
        Dim message As New MemoryStream(), header(7) As Byte
        Do
            ReadExactly(stream, header)
            type = header(0)
            Dim body(header(2) * 256 + header(3) - 9) As Byte
            ReadExactly(stream, body)
            message.Write(body, 0, body.Length)
        Loop Until (header(1) And 1) = 1
        Return message.ToArray()
    End Function

    Sub ReadExactly(stream As Stream, buffer As Byte())
        Dim count = 0
        While count < buffer.Length
            Dim read = stream.Read(buffer, count, buffer.Length - count)
            If read = 0 Then Throw New EndOfStreamException()
            count += read
        End While
    End Sub

    ' Sends a reply as tabular-result packets of at most 4096 bytes.
    Sub Send(stream As Stream, body As Byte())
        Dim offset = 0, last As Boolean
        Do
            Dim size = Math.Min(4088, body.Length - offset)
            last = offset + size = body.Length
            Dim header As Byte() = {4, If(last, 1, 0), (size + 8) >> 8, (size + 8) And 255, 0, 0, 1, 0}
            stream.Write(header, 0, 8)
            stream.Write(body, offset, size)
            offset += size
        Loop Until last
    End Sub

    ' A LOGIN7 field, found by its offset and length in characters at the given place.
    Function Field(login As Byte(), place As Integer, Optional obfuscated As Boolean = False) As String
        Dim bytes = login.Skip(BitConverter.ToUInt16(login, place)).Take(BitConverter.ToUInt16(login, place + 2) * 2).ToArray()
        If obfuscated Then bytes = bytes.Select(Function(b) CByte((((b Xor &HA5) And 15) << 4) Or ((b Xor &HA5) >> 4))).ToArray()
        Return Encoding.Unicode.GetString(bytes)
    End Function

    Function Tokens(write As Action(Of BinaryWriter)) As Byte()
        Dim buffer As New MemoryStream()
        write(New BinaryWriter(buffer, Encoding.Unicode))
        Return buffer.ToArray()
    End Function

    Sub Done(w As BinaryWriter, status As Integer, rows As Long)
        w.Write(CByte(&HFD)) : w.Write(CUShort(status)) : w.Write(CUShort(&HC1)) : w.Write(rows)
    End Sub

    Sub Name(w As BinaryWriter, text As String)
        w.Write(CByte(text.Length)) : w.Write(text.ToCharArray())
    End Sub

    Function LoginAck() As Byte()
        Return Tokens(Sub(w)
                          w.Write(CByte(&HAD)) : w.Write(CUShort(1 + 4 + 1 + 16 + 4))
                          w.Write(New Byte() {1, &H74, 0, 0, 4}) : Name(w, "stand-in") : w.Write(New Byte() {15, 0, 0, 0})
                          Done(w, 0, 0)
                      End Sub)
    End Function

    Function ErrorReply(number As Integer, text As String) As Byte()
        Return Tokens(Sub(w)
                          w.Write(CByte(&HAA)) : w.Write(CUShort(4 + 1 + 1 + 2 + text.Length * 2 + 1 + 16 + 1 + 4))
                          w.Write(number) : w.Write(New Byte() {1, 16}) : w.Write(CUShort(text.Length)) : w.Write(text.ToCharArray())
                          Name(w, "stand-in") : Name(w, "") : w.Write(1)
                          Done(w, 2, 0)
                      End Sub)
    End Function

    Function Batch(message As Byte()) As Byte()
        Dim skip = BitConverter.ToInt32(message, 0)
        Dim sql = Encoding.Unicode.GetString(message, skip, message.Length - skip)
        Dim table = Regex.Match(sql, "^\s*select\s+\*\s+from\s+(\w+)\s*;?\s*$", RegexOptions.IgnoreCase).Groups(1).Value
        If table = "" OrElse Not File.Exists(table & ".csv") Then Return ErrorReply(208, "The stand-in serves only select * from a table with a data file: " & sql)
        Dim lines = File.ReadAllLines(table & ".csv").Where(Function(line) line.Trim() <> "").ToArray()
        Dim columns = lines(0).Split(","c)
        Return Tokens(Sub(w)
                          w.Write(CByte(&H81)) : w.Write(CUShort(columns.Length))
                          For Each column In columns
                              ' user type, flags (nullable), INTN of 4 bytes, name
                              w.Write(0) : w.Write(CUShort(1)) : w.Write(New Byte() {&H26, 4}) : Name(w, column.Trim())
                          Next
                          For Each line In lines.Skip(1)
                              w.Write(CByte(&HD1))
                              For Each value In line.Split(","c)
                                  w.Write(CByte(4)) : w.Write(Integer.Parse(value))
                              Next
                          Next
                          Done(w, &H10, lines.Length - 1)
                      End Sub)
    End Function
End Module
