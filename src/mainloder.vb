Imports System.Data.SqlClient
Imports clssession
Public Class mainloder
    Dim dbConnection As SqlConnection
#Region "ConnDB"
    Public Sub connectdb()
        Connection.OpenConnection(dbConnection)
    End Sub
    ''' <summary>
    ''' Call connectdb first, because dbConnection is only set once the connection opens; without it nothing is recorded.
    ''' </summary>
    Public Sub setactiv_user()
        If dbConnection Is Nothing Then Return

        Dim i As Integer
        i = 1
        Dim sqltxt As String = "select * from activity"
        Dim command = New SqlCommand(sqltxt, dbConnection)
        Dim reader = command.ExecuteReader()
        ' Only the first row is read; an empty activity table leaves activity_id at 1.
        If reader.Read() Then
            i = reader("id")
        End If
        reader.Close()
        sessioncompn.Instance.activity_id = i
        sessioncompn.Instance.user_id = login.instance.user
    End Sub
#End Region
End Class
