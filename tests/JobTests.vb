<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
''' <summary>
''' Each test drives the program's own forms in this process against the stub servers running in
''' stubs/, and reads the files those stubs write. Parallel runs are disabled because the tests
''' share Application.OpenForms, loguser.data and those files, and xunit builds a new instance, with
''' its own timer, for each test.
''' </summary>
Public Class JobTests
    Implements IDisposable
    ''' <summary>
    ''' Password is the one every NewAccount registers with. Key must equal the stub site's Key,
    ''' because both ends encrypt with it.
    ''' </summary>
    Const Password As String = "secret1", Key As String = "YOUR_16CHAR_KEY_"
    ''' <summary>
    ''' The login form's lre label shows this text once its startup check has asked for a login, and
    ''' ReadyLogin waits for it.
    ''' </summary>
    Const PleaseLogIn As String = "لطفا وارد نرم افزار شوید"
    ' xunit runs in the tests' output folder; the stand-ins run in stubs/.
    Const Stubs As String = "../../../../stubs/"
    ' Closes each message box that a form shows, so that none waits for a click.
    ReadOnly dismiss As New Timer With {.Interval = 200, .Enabled = True}

    Public Sub New()
        ' The timer is a Windows Forms timer, so its ticks run on this thread whenever messages
        ' are pumped, including inside a modal form's own loop. Each tick closes at most one form:
        ' the first open form whose Modal is True.
        AddHandler dismiss.Tick, Sub() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal)?.Close()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer is stopped first so that it cannot close forms while they are being torn down.
        dismiss.Dispose()
        ' ToList copies OpenForms, because disposing a form removes it from that collection during
        ' the loop.
        For Each form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Dispose()
        Next
        ' The file is removed so that a loguser.data left by one test cannot sign in the next
        ' test's login form. File.Delete does nothing when the file is absent.
        File.Delete("loguser.data")
    End Sub

    ' Pumps the message loop until the condition holds or ten seconds pass.
    Private Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        ' DoEvents lets queued messages, timer ticks included, run on this thread. The condition
        ' is tested once more after the loop, so one met on the last pump still counts.
        Dim until = DateTime.Now.AddSeconds(10)
        While Not condition() AndAlso DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function

    Private Shared Function Send(page As String, json As String) As String
        ' The request goes through the program's own sendposter to the configured sitename plus
        ' the page, so the tests reach the stub site the same way the forms do.
        Return sendposter.send(Configuration.ConfigurationManager.AppSettings("sitename") & page, Key, json)
    End Function

    ' The last code that the site's stand-in mailed to this address.
    Private Shared Function MailedCode(email As String) As String
        ' The last matching line wins, so a code mailed again replaces an earlier one. The space
        ' after the address stops it from matching a longer address that starts with it. Last
        ' throws if nothing was mailed to the address.
        Return File.ReadAllLines(Stubs & "mailbox.txt").Last(Function(line) line.StartsWith(email & " ")).Split(" "c)(1)
    End Function

    Private Shared Function NewEmail() As String
        ' A fresh GUID on each call means no test meets an account that another test left in the
        ' stub's memory.
        Return Guid.NewGuid().ToString("N") & "@example.com"
    End Function

    ' A confirmed account on the site's stand-in, made through the program's own sendposter.
    Private Shared Function NewAccount() As String
        Dim email = NewEmail()
        Send("reg.php", "{""email"":""" & email & """,""pasword"":""" & Password & """}")
        ' The account must be confirmed with the mailed code, because log.php refuses unconfirmed
        ' accounts.
        Send("email-ver.php", "{""email"":""" & email & """,""pasword"":""" & Password & """,""code"":""" & MailedCode(email) & """}")
        Return email
    End Function

    ' The main window, opened by logging in to a new account.
    Private Shared Function SignedIn() As main
        Dim email = NewAccount()
        ReadyLogin(email, Password).Button1.PerformClick()
        Return OpenedMain()
    End Function

    ' The report window that main opens for its second entry.
    Private Shared Function OpenReport(window As main) As report
        ' Items(1) is the second row, which Job9 expects to hold id 2.
        window.ListView1.Items(1).Selected = True
        window.Button1.PerformClick()
        ' Single fails the test if the click opened no report or more than one.
        Return Application.OpenForms.OfType(Of report)().Single()
    End Function

    Private Shared Sub WriteLoguser(email As String)
        Dim data = "{""pasword"":""" & Password & """,""email"":""" & email & """}"
        ' The layering matches what the stub site reads: JSON, then UTF-8 bytes, then Base64, then
        ' AES text. Job6 shows the login form reading this file on Show.
        File.WriteAllText("loguser.data", enc.EncryptAESToString(Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(data)), Key))
    End Sub

    ' The login window as the program starts it, once its version check has asked for a login.
    Private Shared Function ReadyLogin(email As String, typed As String) As login
        Dim form As New login
        form.Show()
        ' Fields are filled only after lre shows the login request, so the form's startup check
        ' has finished first.
        Assert.True(WaitFor(Function() form.lre.Text = PleaseLogIn))
        form.email.Text = email
        form.pasword.Text = typed
        Return form
    End Function

    ' The login window once Button2 has registered a new e-mail, with quotes and a backslash in its
    ' password, and with a wrong code typed.
    Private Shared Function Registered(email As String) As login
        ' JSON built without escaping would break on this password, so a successful registration
        ' with it exercises the form's escaping.
        Dim form = ReadyLogin(email, "it's ""6"" \ long")
        form.Button2.PerformClick()
        ' A wrong code is typed in advance, so Button4 clicks fail until a test puts MailedCode in
        ' its place.
        form.codevirreg.Text = "wrong"
        Return form
    End Function

    ' The login window after Button1 has tried a wrong password for this account.
    Private Shared Function WrongPassword(email As String) As login
        Dim form = ReadyLogin(email, "another1")
        form.Button1.PerformClick()
        Return form
    End Function

    Private Shared Function OpenedMain() As main
        ' The result of WaitFor is ignored here, and Single then fails the test if main never
        ' opened.
        WaitFor(Function() Application.OpenForms.OfType(Of main)().Any())
        Return Application.OpenForms.OfType(Of main)().Single()
    End Function

    <Fact>
    Public Sub Job1_VersionThreeAsksForALoginWithAMaskedPassword()
        ' A TextBox applies PasswordChar only when Multiline is False, so this checks that the
        ' field can mask.
        Assert.False(ReadyLogin("", "").pasword.Multiline)
    End Sub

    <Fact>
    Public Sub Job2_RegisterMailsACodeAndRefusesAKnownEmail()
        Dim email = NewEmail()
        Dim form = Registered(email)
        Assert.True(form.codepas.Visible)
        Assert.Matches("^\d{6}$", MailedCode(email))
        ' Registering the same address a second time must be refused.
        form.Button2.PerformClick()
        Assert.Equal("ایمیل وارد شده قبلا ثبت نام شده است", form.lre.Text)
    End Sub

    <Fact>
    Public Sub Job3_TheMailedCodeSignsInAndAWrongOneIsRefused()
        Dim email = NewEmail()
        Dim form = Registered(email)
        form.Button4.PerformClick()
        Assert.Equal("کد وارد شده اشتباه می باشد", form.lre.Text)
        ' Nothing listens on port 1, so the request fails and the form's message for that case is
        ' checked. sitename is then restored.
        form.sitename = "http://127.0.0.1:1/"
        form.Button4.PerformClick()
        Assert.Equal("خطای ارتباطی", form.lre.Text)
        form.sitename = Configuration.ConfigurationManager.AppSettings("sitename")
        form.codevirreg.Text = MailedCode(email)
        form.Button4.PerformClick()
        Assert.Equal(email, OpenedMain().usersemail)
    End Sub

    <Fact>
    Public Sub Job3_AfterFiveTriesEvenTheRightCodeIsRefused()
        Dim email = NewEmail()
        Dim form = Registered(email)
        ' Five wrong codes use up the tries, so the sixth click, this time with the right code,
        ' must still be refused and no main may open.
        For i = 1 To 5
            form.Button4.PerformClick()
        Next
        form.codevirreg.Text = MailedCode(email)
        form.Button4.PerformClick()
        Assert.Equal("به علت وارد کردن بیش از حد امکان ارتباط وجود ندارد", form.lre.Text)
        Assert.Empty(Application.OpenForms.OfType(Of main)())
    End Sub

    <Fact>
    Public Sub Job4_LogInOpensMainAndAWrongPasswordOffersRecovery()
        Dim email = NewAccount()
        Dim form = WrongPassword(email)
        Assert.Equal("ایمیل و یا رمز اشتباه است", form.lre.Text)
        Assert.True(form.Button3.Visible)
        form.pasword.Text = Password
        form.Button1.PerformClick()
        Dim window = OpenedMain()
        Assert.Equal(email, window.usersemail)
        ' usersdata comes from log.php, which hands out entries.json from stubs/.
        Assert.Equal("quavevel", window.usersdata(0)("keyword").ToString())
        Assert.False(form.Visible)
        ' Logging in saves the credentials. Decrypting the file and undoing its Base64 must give
        ' text that contains the address.
        Assert.Contains(email, Text.Encoding.UTF8.GetString(Convert.FromBase64String(enc.DecryptAESToString(File.ReadAllText("loguser.data"), Key))))
    End Sub

    <Fact>
    Public Sub Job5_RecoveryMakesTheTypedPasswordTheNewOne()
        Dim email = NewAccount()
        Dim form = WrongPassword(email)
        ' Button3 first tells in a message box that the typed password becomes the new one.
        form.Button3.PerformClick()
        Assert.True(form.codepas.Visible)
        form.codevirreg.Text = MailedCode(email)
        form.Button4.PerformClick()
        Assert.Equal(email, OpenedMain().usersemail)
        ' Confirming the code made another1 the password in the stub, so the old password must now
        ' be refused.
        Assert.Contains("""status"":""no""", Send("log.php", "{""email"":""" & email & """,""pasword"":""" & Password & """}"))
    End Sub

    <Fact>
    Public Sub Job6_AutoLoginSignsInAndIsDroppedOnceTheSiteRefuses()
        ' A saved file for a confirmed account makes Show sign in without anything being typed.
        WriteLoguser(NewAccount())
        Dim form As New login
        form.Show()
        OpenedMain()
        form.Dispose()

        ' The stub site refuses an unknown address. The form must then show its auto-login
        ' message, clear both fields and delete the file.
        WriteLoguser(NewEmail())
        form = New login
        form.Show()
        Assert.True(WaitFor(Function() form.lre.Text = "مشکل در ورود خودکار لطفا وارد شوید"))
        Assert.Equal("", form.email.Text & form.pasword.Text)
        Assert.False(File.Exists("loguser.data"))

        ' Content that fails to decode must also end with the fields enabled and the file gone.
        File.WriteAllText("loguser.data", "not the program's")
        form = New login
        form.Show()
        Assert.True(WaitFor(Function() form.email.Enabled AndAlso form.pasword.Enabled AndAlso Not File.Exists("loguser.data")))
    End Sub

    <Fact>
    Public Sub Job8_DraggingTheTitlePanelMovesTheWindow()
        Dim form As New login
        form.Show()
        Dim start = form.Location
        ' OnMouseDown and the other handlers are protected, so reflection raises them on Panel5
        ' the way real input would.
        Dim raise = Sub(name As String, args As MouseEventArgs) GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Panel5, {args})
        raise("OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        raise("OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 30, 0))
        raise("OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, 30, 0))
        raise("OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 90, 90, 0))
        ' A press at (10,10) followed by a move to (40,30) shifts the window by (30,20). The move
        ' after MouseUp, with no button held, must add nothing.
        Assert.Equal(New Point(start.X + 30, start.Y + 20), form.Location)
    End Sub

    <Fact>
    Public Sub Job9_MainListsTheEntriesOpensReportForOneAndEndsTheProgram()
        Dim window = SignedIn()
        Assert.Equal(login.instance.user, window.Label1.Text)
        Assert.Equal(3, window.ListView1.Items.Count)
        Dim opened = OpenReport(window)
        Assert.Equal({"2", "visual basic", "http://vb.example/forms"}, {opened.idlink.Text, opened.Label12.Text, opened.Label13.Text})
        window.Close()
        ' Closing main must end the program, so every open form, login included, has to go away.
        Assert.True(WaitFor(Function() Application.OpenForms.Count = 0))
    End Sub

    <Fact>
    Public Sub Job10_ReportAsksForADescriptionThenPostsIt()
        Dim form = OpenReport(SignedIn())
        ' The first click, with the description still empty, must only ask for one. The second
        ' click posts.
        form.Button11.PerformClick()
        Assert.Equal("لطفا توضیحات خود در مورد لینک را وارد نمایید", form.lre.Text)
        Dim description = Guid.NewGuid().ToString()
        form.descreprt.Text = description
        form.Button11.PerformClick()
        Assert.Equal("گزارش شما ثبت و بزودی بررسی خواهد شد", form.lre.Text)
        ' The stub appends each stored report as one JSON line, and with no parallel tests the
        ' last line is this one.
        Dim stored = JObject.Parse(File.ReadAllLines(Stubs & "reports.txt").Last())
        Assert.Equal({login.instance.user, "visual basic", "http://vb.example/forms", description}, {stored("email").ToString(), stored("keyword").ToString(), stored("link").ToString(), stored("con_ref").ToString()})
        ' The same report while the site's stand-in fails to store it, so that it answers an error status.
        Dim reports = Stubs & "reports.txt"
        File.Move(reports, reports & ".kept")
        ' A directory in the file's place makes the stub's AppendAllText throw, so it answers 400.
        ' Finally puts the file back even if the assert fails.
        Directory.CreateDirectory(reports)
        Try
            form.Button11.PerformClick()
            Assert.Equal("خطای ارتباطی", form.lre.Text)
        Finally
            Directory.Delete(reports)
            File.Move(reports & ".kept", reports)
        End Try
    End Sub

    <Fact>
    Public Sub Job11_CloseHidesTheReportWindow()
        Dim form = OpenReport(SignedIn())
        form.Button7.PerformClick()
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub Job12_SendDecodesTheRepliesLayersAndGivesZeroOnFailure()
        Assert.Equal("3", JObject.Parse(Send("update.php", ""))("ver").ToString())
        ' With the connection refused, send returns "0" instead of throwing.
        Assert.Equal("0", sendposter.send("http://127.0.0.1:1/update.php", Key, ""))
    End Sub

    <Fact>
    Public Sub Job13_OpenConnectionIsFalseAndTheLoaderRecordsNothingWhereNothingListens()
        ' The program's settings in another domain, with the database on a port where nothing listens.
        Dim setup = AppDomain.CurrentDomain.SetupInformation, config = Path.GetTempFileName()
        ' Settings are read from the configuration file the domain starts with, so an edited copy
        ' goes to a new AppDomain. Connect Timeout=2 keeps the failed connection short.
        File.WriteAllText(config, File.ReadAllText(setup.ConfigurationFile).Replace("127.0.0.1,14330", "127.0.0.1,1;Connect Timeout=2"))
        setup.ConfigurationFile = config
        Dim other = AppDomain.CreateDomain("nothing listens", Nothing, setup)
        other.DoCallBack(AddressOf OpenConnectionHere)
        ' The callback cannot return a value, so the other domain reports through SetData and
        ' GetData.
        Assert.False(CBool(other.GetData("opened")))
        AppDomain.Unload(other)
    End Sub

    Private Shared Sub OpenConnectionHere()
        Dim opened As SqlClient.SqlConnection = Nothing
        ' The stored value is False only if OpenConnection returns False and also leaves opened as
        ' Nothing.
        AppDomain.CurrentDomain.SetData("opened", Connection.OpenConnection(opened) OrElse opened IsNot Nothing)
        ' main's loader, as main_Load runs it, must not throw.
        Dim loader As New mainloder
        loader.connectdb()
        loader.setactiv_user()
    End Sub

    <Fact>
    Public Sub Job14_MainAndReportRecordTheFirstActivityAndTheUser()
        Dim window = SignedIn()
        Assert.Equal(4, clssession.sessioncompn.Instance.activity_id)
        Assert.Equal(login.instance.user, clssession.sessioncompn.Instance.user_id)
        Dim data = Stubs & "activity.csv", rows = File.ReadAllText(data)
        ' A header-only activity.csv makes the stub's select return no rows, and opening a report
        ' must then set activity_id to 1. Finally restores the rows.
        File.WriteAllText(data, "id" & vbLf)
        Try
            OpenReport(window)
            Assert.Equal(1, clssession.sessioncompn.Instance.activity_id)
        Finally
            File.WriteAllText(data, rows)
        End Try
    End Sub
End Class
