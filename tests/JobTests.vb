<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Public Class JobTests
    ' Pumps the message loop until the condition holds or ten seconds pass.
    Private Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim until = DateTime.Now.AddSeconds(10)
        While Not condition() AndAlso DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function

    <Fact>
    Public Sub Job8_DraggingTheTitlePanelMovesTheWindow()
        Using form As New quavevel.login
            form.Show()
            Dim start = form.Location
            Dim raise = Sub(name As String, args As MouseEventArgs) GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.Panel5, {args})
            raise("OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
            raise("OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 30, 0))
            raise("OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, 30, 0))
            raise("OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 90, 90, 0))
            Assert.Equal(New Point(start.X + 30, start.Y + 20), form.Location)
        End Using
    End Sub

    <Fact>
    Public Sub Job9_MainListsTheEntriesAndOpensReportForOne()
        Dim window As New quavevel.main With {
            .usersemail = "a@example.com",
            .usersdata = Newtonsoft.Json.Linq.JToken.Parse("[{""id"":7,""keyword"":""k7"",""link"":""http://l/7""},{""id"":8,""keyword"":""k8"",""link"":""http://l/8""}]")}
        window.Show()
        Assert.Equal("a@example.com", window.Label1.Text)
        Assert.Equal(2, window.ListView1.Items.Count)
        window.ListView1.Items(1).Selected = True
        window.Button1.PerformClick()
        Dim opened = Application.OpenForms.OfType(Of quavevel.report).Single()
        Assert.Equal({"8", "k8", "http://l/8"}, {opened.idlink.Text, opened.Label12.Text, opened.Label13.Text})
        window.Close()
        Assert.True(WaitFor(Function() Application.OpenForms.Count = 0))
    End Sub
End Class
