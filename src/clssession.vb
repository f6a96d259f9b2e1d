Namespace Global.clssession
    ''' <summary>
    ''' The session's activity and signed-in user, one Instance for the whole program.
    ''' </summary>
    Public Class sessioncompn
        Public Shared ReadOnly Property Instance As New sessioncompn
        Public Property activity_id As Integer
        Public Property user_id As String
    End Class
End Namespace
