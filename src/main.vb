Imports Newtonsoft.Json.Linq
Public Class main
    Public usersdata As JToken
    Public usersemail As String

    ''' <summary>
    ''' main_Load runs the loader's connectdb and then setactiv_user, and only after that reads
    ''' usersemail and usersdata. Both must be set before the form loads, because a Nothing
    ''' usersdata makes the For Each throw.
    ''' </summary>
    Private Sub main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim loader As New mainloder
        loader.connectdb()
        loader.setactiv_user()
        Label1.Text = usersemail
        For Each item As JToken In usersdata
            ' The columns go id, keyword, link, and Button1_Click copies sub-items 0, 1 and 2 in
            ' that same order.
            ListView1.Items.Add(New ListViewItem(New String() {item("id").ToString(), item("keyword").ToString(), item("link").ToString()}))
        Next
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' With no row selected the click does nothing.
        If ListView1.SelectedItems.Count = 0 Then Return
        Dim entry As ListViewItem = ListView1.SelectedItems(0)
        Dim reportForm As New report
        reportForm.idlink.Text = entry.SubItems(0).Text
        reportForm.Label12.Text = entry.SubItems(1).Text
        reportForm.Label13.Text = entry.SubItems(2).Text
        reportForm.Show()
    End Sub

    ' login is only hidden, so closing this window ends the program.
    Private Sub main_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Application.Exit()
    End Sub
End Class
