' Sends a string to a URL as an encrypted form POST and returns the decrypted reply. The data is
' UTF-8 encoded, Base64-encoded and AES-encrypted with keyEncrypt through enc, then sent as the
' single form field Data. The response body is decoded the opposite way. Any exception returns
' "0", which callers treat as a failure. The DoEvents calls let the UI keep handling messages
' while the blocking request runs.
Imports System.Text
Imports System.Net
Imports System.IO
Class sendposter

    Public Shared Function send(url As String, keyEncrypt As String, Data As String) As String
        Application.DoEvents()
        Dim returnSend As String
        Try
            Application.DoEvents()
            ' Applying Base64 before encryption matches the decoding applied to the reply below.
            Dim encrypted As String = enc.EncryptAESToString(Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(Data)), keyEncrypt)
            Application.DoEvents()
            ' URL-encoding escapes characters in the ciphertext that have a special meaning in
            ' form encoding, such as + or =.
            Dim postData As String = "Data=" + WebUtility.UrlEncode(encrypted)

            Dim request As WebRequest = System.Net.WebRequest.Create(url)
            request.Method = "POST"
            Application.DoEvents()

            ' Encode the post data.
            Dim byteArray As Byte() = System.Text.Encoding.UTF8.GetBytes(postData)

            ' Set the content type and length.
            request.ContentType = "application/x-www-form-urlencoded"
            ' ContentLength is the UTF-8 byte count, not the character count, and it must be set
            ' before the request stream is opened.
            request.ContentLength = byteArray.Length
            Dim dataStream As Stream = request.GetRequestStream()
            ' Write the bytes to the data stream
            dataStream.Write(byteArray, 0, byteArray.Length)
            dataStream.Close()


            'Retrieve response.
            Dim response As WebResponse = request.GetResponse()

            dataStream = response.GetResponseStream()
            'Read the content.

            Dim reader As New StreamReader(dataStream)
            Dim responseFromServer As String = reader.ReadToEnd()

            ' Clean up the streams.
            reader.Close()
            dataStream.Close()
            response.Close()
            Application.DoEvents()

            ' The server reply must use the same AES-over-Base64 format, or decryption or decoding
            ' throws and "0" is returned.
            Dim decrypted As String = enc.DecryptAESToString(responseFromServer, keyEncrypt)
            returnSend = System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(decrypted))

        Catch ex As Exception
            ' Network, crypto and decoding failures all collapse into this one value, so callers
            ' cannot tell them apart.
            returnSend = "0"
        End Try
        Return returnSend
    End Function
End Class
