' A form that lets a signed-in user report a link: loading it has reporterloader connect and set
' the active user, and Button7 only hides it. Button11 reads the saved credentials from
' loguser.data and decrypts them with login's keyEncrypt. It then builds a JSON report from them,
' the labels and the description, and passes it to sendposter.send with sitename plus
' "report.php". The label lre shows the outcome, and PictureBox1 is shown while the send runs.
Imports Newtonsoft.Json.Linq
Imports System.IO
Public Class report
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Me.Hide()
    End Sub

    Private Sub report_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim loader As New reporterloader
        loader.connectdb()
        loader.setactiv_user()
    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        PictureBox1.Visible = True
        ' An empty description stops the send here and only shows a prompt in lre.
        If descreprt.Text = "" Then
            lre.Text = "لطفا توضیحات خود در مورد لینک را وارد نمایید"
        Else
            lre.Text = "در حال ارسال...."
            ' This login instance is created only to read keyEncrypt and sitename, and the same
            ' key is used both for the saved file and for the request.
            Dim loginForm As New login
            Application.DoEvents()
            Dim reader = File.OpenText("loguser.data") 'فایل اطلاعات کاربر خوانده میشود 
            Dim s = reader.ReadToEnd
            Application.DoEvents()

            reader.Close()
            Dim decrypted = enc.DecryptAESToString(s, loginForm.keyEncrypt) ' رمز گشایی اطلاعات
            ' The layers are undone in reverse order of how the file is stored: AES text, then
            ' Base64, then UTF-8 JSON.
            Dim saved As JObject = JObject.Parse(System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(decrypted))) 'تبدیل به جی سان
            Dim valueEmail As JToken = saved.SelectToken("email")
            Dim valuePassword As JToken = saved.SelectToken("pasword")
            ' Formatting.None produces single-line JSON; the key "pasword" is kept exactly as read
            ' from the file.
            Dim dataToSend = New JObject(New JProperty("pasword", valuePassword.ToString), New JProperty("email", valueEmail.ToString), New JProperty("keyword", Label12.Text), New JProperty("link", Label13.Text), New JProperty("con_ref", descreprt.Text)).ToString(Newtonsoft.Json.Formatting.None)
            Application.DoEvents()

            ' The result is "0" whenever any step inside send throws, and also when the server
            ' reply decodes to "0".
            If sendposter.send(loginForm.sitename & "report.php", loginForm.keyEncrypt, dataToSend) = "0" Then
                lre.Text = "خطای ارتباطی"
            Else
                lre.Text = "گزارش شما ثبت و بزودی بررسی خواهد شد"
            End If
        End If
        PictureBox1.Visible = False
    End Sub
End Class
