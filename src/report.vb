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
    ''' <summary>
    ''' DoEvents lets the status label and loading picture repaint between the blocking steps below.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        PictureBox1.Visible = True
        If descreprt.Text = "" Then
            lre.Text = "لطفا توضیحات خود در مورد لینک را وارد نمایید"
        Else
            lre.Text = "در حال ارسال...."
            Dim lgin As New login
            Application.DoEvents()
            ' The path resolves against the current directory, and a missing file throws here,
            ' outside any handler.
            Dim streadlog = File.OpenText("loguser.data") 'فایل اطلاعات کاربر خوانده میشود 
            Dim s = streadlog.ReadToEnd
            Application.DoEvents()

            streadlog.Close()
            Dim dataRun = enc.DecryptAESToString(s, lgin.keyEncryptr) ' رمز گشایی اطلاعات
            ' The file is stored as AES text over Base64 over UTF-8 JSON, and the keys "email" and
            ' "pasword" must match as written.
            Dim jsonob1 As JObject = JObject.Parse(System.Text.Encoding.UTF8.GetString(Convert.FromBase64String(dataRun))) 'تبدیل به جی سان
            Dim valueuser As JToken = jsonob1.SelectToken("email")
            Dim valuepassword As JToken = jsonob1.SelectToken("pasword")
            Dim dataHToSend = New JObject(New JProperty("pasword", valuepassword.ToString), New JProperty("email", valueuser.ToString), New JProperty("keyword", Label12.Text), New JProperty("link", Label13.Text), New JProperty("con_ref", descreprt.Text)).ToString(Newtonsoft.Json.Formatting.None)
            Application.DoEvents()

            ' send adds the Base64 and AES layers itself, so plain JSON goes in.
            If sendposter.send(lgin.sitename & "report.php", lgin.keyEncryptr, dataHToSend) = "0" Then
                lre.Text = "خطای ارتباطی"
            Else
                lre.Text = "گزارش شما ثبت و بزودی بررسی خواهد شد"
            End If
        End If
        PictureBox1.Visible = False
    End Sub
End Class
