Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.quavevel.login
        End Sub
    End Class
End Namespace
