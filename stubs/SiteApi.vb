' A stand-in for the site's HTTP API, on 127.0.0.1:8731/api/, for running and testing the program
' here. It keeps its accounts in memory, "mails" each code to its console and to mailbox.txt, takes
' the entries that log.php hands out from entries.json and stores reports in reports.txt, all in the
' folder it is started in. Usage: stubs.exe [version], the version that update.php answers ("3").
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Module SiteApi
    Const Key As String = "YOUR_16CHAR_KEY_"
    ReadOnly accounts As New Dictionary(Of String, Account)
    ReadOnly codes As New Random()

    Class Account
        Public Password As String
        Public Code As String
        Public Confirmed As Boolean
    End Class

    Sub Main(args As String())
        Dim version As String = If(args.Length > 0, args(0), "3")
        Dim database As New Threading.Thread(AddressOf SqlServer.Serve) With {.IsBackground = True}
        database.Start()
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:8731/api/")
        listener.Start()
        Console.WriteLine("site API on http://127.0.0.1:8731/api/, version " & version)
        Do
            Dim context = listener.GetContext()
            Try
                ' The body is Data= and URL-encoded AES text over Base64 over UTF-8 JSON, decoded as a form.
                Dim body = WebUtility.UrlDecode(New StreamReader(context.Request.InputStream).ReadToEnd().Substring(5))
                Dim text = Encoding.UTF8.GetString(Convert.FromBase64String(enc.DecryptAESToString(body, Key)))
                Dim reply = Answer(context.Request.Url.Segments.Last(), If(text = "", New JObject(), JObject.Parse(text)), version)
                Dim bytes = Encoding.UTF8.GetBytes(enc.EncryptAESToString(Convert.ToBase64String(Encoding.UTF8.GetBytes(reply.ToString(Formatting.None))), Key))
                context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
                context.Response.StatusCode = 400
            End Try
            context.Response.Close()
        Loop
    End Sub

    Function Answer(page As String, request As JObject, version As String) As JObject
        Dim email As String = request("email"), account As Account = Nothing
        Dim known = email IsNot Nothing AndAlso accounts.TryGetValue(email, account)
        Dim ok = False
        Select Case page
            Case "update.php"
                Return New JObject(New JProperty("ver", version), New JProperty("link", "http://127.0.0.1:8731/download/"))
            Case "reg.php"
                ok = Not known
                If ok Then
                    accounts(email) = New Account With {.Password = request("pasword")}
                    Mail(email, accounts(email))
                End If
            Case "email-ver.php", "pas-ver.php"
                ok = known AndAlso account.Code = CStr(request("code"))
                If ok Then
                    account.Confirmed = True
                    If page = "pas-ver.php" Then account.Password = request("pasword")
                End If
            Case "log.php"
                ok = known AndAlso account.Confirmed AndAlso account.Password = CStr(request("pasword"))
                If ok Then Return New JObject(New JProperty("status", "yes"), New JProperty("data", JArray.Parse(File.ReadAllText("entries.json"))))
            Case "pas-rec.php"
                ok = known
                If ok Then Mail(email, account)
            Case "report.php"
                ok = known AndAlso account.Password = CStr(request("pasword"))
                If ok Then File.AppendAllText("reports.txt", request.ToString(Formatting.None) & Environment.NewLine)
        End Select
        Return New JObject(New JProperty("status", If(ok, "yes", "no")))
    End Function

    Sub Mail(email As String, account As Account)
        account.Code = codes.Next(100000, 1000000).ToString()
        Console.WriteLine("mail to " & email & ": code " & account.Code)
        File.AppendAllText("mailbox.txt", email & " " & account.Code & Environment.NewLine)
    End Sub
End Module
