Imports System.Net.Mail
Imports System.IO
Imports Newtonsoft.Json.Linq
Imports System.Text
Imports Newtonsoft.Json

Public Class login
    ''' <summary>
    ''' Key passed to every sendposter.send call, and to enc when the saved login in loguser.data is
    ''' written and read back; changing it makes an existing loguser.data unreadable, and
    ''' Timer1_Tick then deletes it.
    ''' </summary>
    Public keyEncrypt As String = "YOUR_16CHAR_KEY_"
    ''' <summary>
    ''' Base URL read from the appSettings key "sitename"; every endpoint is built by plain
    ''' concatenation (sitename &amp; "log.php"), so the value must already end with the separator
    ''' the server expects.
    ''' </summary>
    Public sitename As String = System.Configuration.ConfigurationManager.AppSettings("sitename")
    ''' <summary>
    ''' Set to this form only after a successful login, so code elsewhere can reach the hidden login
    ''' form through login.instance.
    ''' </summary>
    Public Shared instance As login
    Public user As String

    ''' <summary>
    ''' Counts verification-code submissions for the life of the form; Button4_Click refuses further
    ''' attempts once it reaches 5.
    ''' </summary>
    Dim codeTries As Integer = 0
    ''' <summary>
    ''' Selects which server check Button4_Click uses: 1 after registration (email-ver.php), 2 after
    ''' password recovery (pas-ver.php), 0 before either has succeeded.
    ''' </summary>
    Dim verifyMode As Integer = 0
    ''' <summary>
    ''' Set to 1 by Timer1_Tick just before it triggers Button1, so a failed login can be told apart
    ''' from a manual one and the saved credentials discarded.
    ''' </summary>
    Dim autoLogin = 0
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        '=================*****  REGISTERTION USER   *****================
        Try

            codepas.Visible = False
            Button3.Visible = False
            PictureBox1.Visible = True

            If (ValidateEmail(email.Text)) Then

                ' The length test accepts exactly 6 characters or more, so "abcdef" passes and
                ' "abcde" shows the message box.
                If (pasword.Text <> "" And email.Text <> "" And pasword.Text.Length >= 6) Then
                    lre.Text = "در حال بررسی ...."
                    Application.DoEvents()
                    ' The request body is compact JSON such as {"pasword":"...","email":"..."};
                    ' the "pasword" spelling is the key the server side reads, so it must stay as
                    ' is.
                    Dim requestData As String = New JObject(New JProperty("pasword", pasword.Text), New JProperty("email", email.Text)).ToString(Formatting.None)
                    ' sendposter.send blocks the UI thread, so the DoEvents calls around it let
                    ' the status label repaint; its string result must be JSON with a "status"
                    ' field, or JObject.Parse throws and the catch shows the connection error.
                    Dim res As String = sendposter.send(sitename & "reg.php", keyEncrypt, requestData)
                    Application.DoEvents()
                    Dim reply As JObject = JObject.Parse(res)
                    Application.DoEvents()
                    If (reply.SelectToken("status") = "yes") Then
                        lre.Text = "برای تایید حساب کاربری کد تایید ارسال شده به ایمیل را وارد نمایید"
                        ' Registration succeeded, so the code panel is shown and Button4 will
                        ' verify against email-ver.php.
                        verifyMode = 1
                        codepas.Visible = True
                    Else
                        lre.Text = "ایمیل وارد شده قبلا ثبت نام شده است"
                    End If


                Else
                    MsgBox("لطفا رمز ورود را درست وارد نمایید بیشتر از 6 کارکتر باشد")
                End If

            Else
                MsgBox("آدرس ایمیل به درستی وارد نشده است")
            End If
            PictureBox1.Visible = False

        Catch ex As Exception
            lre.Text = "خطای ارتباطی"
            MsgBox("خطای ارتباطی")

        End Try
    End Sub
    ''' <summary>
    ''' Returns False for anything the MailAddress constructor rejects, including an empty or
    ''' Nothing string, because it throws in those cases; the parsed address itself is discarded.
    ''' </summary>
    Public Function ValidateEmail(ByVal strCheck As String) As Boolean
        Try
            Dim eml As New MailAddress(strCheck)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Handles both manual logins and the automatic login started by Timer1_Tick and by a
    ''' successful Button4 verification, both of which fill the fields and call PerformClick.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            PictureBox1.Visible = True

            Button3.Visible = False

            If (ValidateEmail(email.Text)) Then

                If (pasword.Text <> "" And email.Text <> "" And pasword.Text.Length >= 6) Then
                    lre.Text = "در حال بررسی ...."

                    Application.DoEvents()
                    Application.DoEvents()
                    Dim requestData As String = New JObject(New JProperty("pasword", pasword.Text), New JProperty("email", email.Text)).ToString(Formatting.None)
                    Application.DoEvents()
                    Dim res As String = sendposter.send(sitename & "log.php", keyEncrypt, requestData)
                    Application.DoEvents()

                    Dim reply As JObject = JObject.Parse(res)


                    If (reply.SelectToken("status") = "yes") Then

                        lre.Text = "با موفقیت وارد شدید"
                        Application.DoEvents()
                        ' The stored form is the request JSON, UTF-8 encoded, then Base64, then
                        ' passed through enc.EncryptAESToString; Timer1_Tick undoes these steps in
                        ' reverse order.
                        Dim storedLogin As String = enc.EncryptAESToString(Convert.ToBase64String(Encoding.UTF8.GetBytes(requestData)), keyEncrypt)
                        Application.DoEvents()
                        ' The file is written only when none exists, so an existing loguser.data
                        ' is never overwritten here.
                        If Not File.Exists("loguser.data") Then
                            Application.DoEvents()
                            Dim objWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter("loguser.data", True)
                            objWriter.WriteLine(storedLogin)
                            objWriter.Close()
                            Application.DoEvents()
                        End If

                        instance = Me
                        user = email.Text
                        Dim mainForm As New main
                        ' The server's "data" token is passed as is to the main form along with
                        ' the email, and the login form is hidden rather than closed.
                        mainForm.usersdata = reply.SelectToken("data")
                        mainForm.usersemail = email.Text
                        mainForm.Show()
                        Me.Hide()


                    ElseIf (autoLogin = 1) Then
                        ' Reached only when the saved credentials from loguser.data were rejected:
                        ' the fields are cleared and unlocked and the file is removed so the next
                        ' start does not retry them.
                        autoLogin = 0
                        pasword.Text = ""
                        email.Text = ""
                        pasword.Enabled = True
                        email.Enabled = True
                        My.Computer.FileSystem.DeleteFile("loguser.data")
                        lre.Text = "مشکل در ورود خودکار لطفا وارد شوید"
                    Else

                        lre.Text = "ایمیل و یا رمز اشتباه است"
                        Button3.Visible = True
                    End If


                Else

                    MsgBox("لطفا رمز ورود را وارد نمایید")
                End If

            Else

                MsgBox("آدرس ایمیل به درستی وارد نشده است")
            End If
            PictureBox1.Visible = False
        Catch ex As Exception

            lre.Text = "عدم دسترسی"
            MsgBox("عدم دسترسی")
            Application.DoEvents()

        End Try
    End Sub

    ''' <summary>
    ''' End stops the whole application immediately, without closing forms in the normal way.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        End
    End Sub

    ''' <summary>
    ''' Starts password recovery; the password currently typed is not sent here but is sent later
    ''' with the code from Button4, where it becomes the new password.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            MsgBox("پسورد وارد شده به عنوان رمز ورود جدید در نظر گرفته می شود")
            Application.DoEvents()
            PictureBox1.Visible = True

            If (ValidateEmail(email.Text)) Then

                If (pasword.Text <> "" And email.Text <> "") Then
                    lre.Text = "در حال بررسی ...."
                    Application.DoEvents()

                    ' Only the email is sent to pas-rec.php; the server is expected to mail the
                    ' recovery code.
                    Dim requestData As String = New JObject(New JProperty("email", email.Text)).ToString(Formatting.None)
                    Application.DoEvents()
                    Dim res As String = sendposter.send(sitename & "pas-rec.php", keyEncrypt, requestData)
                    Application.DoEvents()
                    Dim reply As JObject = JObject.Parse(res)

                    If (reply.SelectToken("status") = "yes") Then

                        lre.Text = "برای بازیابی کد تایید ارسال شده به ایمیل را وارد نمایید"
                        verifyMode = 2
                        codepas.Visible = True
                        Button3.Visible = False
                    Else

                        lre.Text = "بازیابی پسورد برای ایمیل وارد شده وجود ندارد"
                        Button3.Visible = False
                    End If


                Else

                    MsgBox("لطفا رمز ورود را وارد نمایید")
                End If

            Else

                MsgBox("آدرس ایمیل به درستی وارد نشده است")
            End If
            PictureBox1.Visible = False
        Catch ex As Exception

            lre.Text = "عدم دسترسی"
            MsgBox("عدم دسترسی")

        End Try
    End Sub

    ''' <summary>
    ''' Submits the mailed code together with email and password to the endpoint chosen by
    ''' verifyMode, then logs in with the same fields on success.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        PictureBox1.Visible = True
        ' codeTries is incremented before each attempt, so clicks 1 to 5 are processed and the
        ' sixth and later clicks only show the limit message, even when earlier clicks failed on
        ' email or empty-code checks.
        If (codeTries >= 5) Then
            lre.Text = "به علت وارد کردن بیش از حد امکان ارتباط وجود ندارد"

        Else
            codeTries += 1

            If (ValidateEmail(email.Text)) Then

                If (codevirreg.Text <> "") Then

                    lre.Text = "در حال بررسی ...."
                    Application.DoEvents()
                    Dim requestData As String = New JObject(New JProperty("code", codevirreg.Text), New JProperty("email", email.Text), New JProperty("pasword", pasword.Text)).ToString(Formatting.None)
                    Application.DoEvents()

                    Try
                        Dim res
                        ' Exactly one of the two sends runs, chosen by verifyMode; mode 2 is
                        ' checked first but the two branches cannot both apply.
                        If (verifyMode = 2) Then
                            res = sendposter.send(sitename & "pas-ver.php", keyEncrypt, requestData)
                        End If

                        Application.DoEvents()

                        If (verifyMode = 1) Then
                            res = sendposter.send(sitename & "email-ver.php", keyEncrypt, requestData)
                        End If

                        Dim reply As JObject = JObject.Parse(res)

                        If (reply.SelectToken("status") = "yes") Then

                            lre.Text = "با موفقیت انجام شد دوباره وارد شوید"
                            ' On success the same email and password are reused by Button1 to log
                            ' in immediately.
                            Button1.PerformClick()
                            codepas.Visible = False

                        Else

                            lre.Text = "کد وارد شده اشتباه می باشد"

                        End If
                    Catch ex As Exception
                        lre.Text = "خطای ارتباطی"
                        MsgBox("خطای ارتباطی")
                    End Try


                Else

                    MsgBox("لطفا کد تایید را به درستی وارد نمایید")
                End If

            Else

                MsgBox("آدرس ایمیل به درستی وارد نشده است")
            End If
        End If

        PictureBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Loading only shows the progress picture and enables Timer2; the version check and any
    ''' automatic login happen in the timer ticks after the form has appeared.
    ''' </summary>
    Private Sub login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '===============*****  START PROGRAM   *****================

        PictureBox1.Visible = True
        Timer2.Enabled = True
        lre.Text = "درحال بررسی برای اجرا"
        Application.DoEvents()


    End Sub

    Private Sub codepas_Enter(sender As Object, e As EventArgs) Handles codepas.Enter

    End Sub

    ''' <summary>
    ''' Enabled only by Timer2_Tick when loguser.data exists, and disabled at once so it runs a
    ''' single time.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        '===============*****  AUTO LOGING   *****================
        Try
            Application.DoEvents()

            Timer1.Enabled = False
            email.Enabled = False
            pasword.Enabled = False
            Application.DoEvents()
            ' Any failure here, such as a missing file, failed decryption, bad Base64 or JSON,
            ' jumps to the catch, which unlocks the fields and deletes the file.
            Dim reader As StreamReader = File.OpenText("loguser.data")
            Application.DoEvents()
            Dim stored As String = reader.ReadToEnd
            reader.Close()

            ' Reverses the saving done in Button1_Click: decrypt with keyEncrypt, Base64-decode,
            ' read as UTF-8, then parse the JSON fields "email" and "pasword".
            Dim decrypted As String = enc.DecryptAESToString(stored, keyEncrypt)
            Dim saved = JObject.Parse(Encoding.UTF8.GetString(Convert.FromBase64String(decrypted)))
            email.Text = saved.SelectToken("email")
            pasword.Text = saved.SelectToken("pasword")

            ' Must be set before PerformClick so Button1_Click knows a rejected login came from
            ' the saved file.
            autoLogin = 1
            Button1.PerformClick()
        Catch ex As Exception

            lre.Text = "خطای ارتباطی"
            MsgBox("خطای ارتباطی")
            email.Enabled = True
            pasword.Enabled = True
            File.Delete("loguser.data")
        End Try
    End Sub

    Private Sub lre_Click(sender As Object, e As EventArgs) Handles lre.Click

    End Sub

    ''' <summary>
    ''' Runs once at startup: asks update.php for the current version and either continues to login
    ''' or auto-login, or sends the user to a download link and exits.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        '===============*****  CHECK FORM YOOSER OPEN PRORAM   *****================
        Timer2.Enabled = False
        Try
            Application.DoEvents()
            lre.Text = "درحال بررسی وضعیت حساب"
            Application.DoEvents()
            ' Sends an empty request body; the reply must contain "ver" and, for an outdated
            ' client, "link".
            Dim res As String = sendposter.send(sitename & "update.php", keyEncrypt, "")
            Application.DoEvents()
            Dim reply As JObject = JObject.Parse(res)
            lre.Text = ""
            ' Only the exact value "3" lets the program continue; any other value, including a
            ' missing token, takes the update branch.
            If (reply.SelectToken("ver") = "3") Then

                ' The presence of loguser.data alone decides whether auto-login is attempted; its
                ' contents are checked later by Timer1_Tick.
                If File.Exists("loguser.data") Then
                    lre.Text = "درحال ورود خودکار"
                    Application.DoEvents()
                    Timer1.Enabled = True
                Else

                    lre.Text = "لطفا وارد نرم افزار شوید"

                End If


            Else
                MsgBox("لطفا نسخه جدید را از روی وبسایت دانلود فرمایید")
                Dim link As String = CStr(reply.SelectToken("link"))
                Dim linkUri As Uri = Nothing
                ' The link is opened only when it parses as an absolute http or https URI; in
                ' every case the application then ends.
                If Uri.TryCreate(link, UriKind.Absolute, linkUri) AndAlso (linkUri.Scheme = Uri.UriSchemeHttp OrElse linkUri.Scheme = Uri.UriSchemeHttps) Then
                    Process.Start(linkUri.AbsoluteUri)
                End If
                End

            End If

        Catch ex As Exception
            lre.Text = "خطای ارتباطی"
            MsgBox("خطای ارتباطی")
        End Try

        PictureBox1.Visible = False

    End Sub
End Class
