Imports System.Data.SqlClient
Imports clssession
Module Connection
    Dim sqlctab As SqlConnection
    ''' <summary>
    ''' Returns False on any failure and leaves a unchanged; True means a holds the open connection.
    ''' </summary>
    Function OpenConnection(ByRef a As SqlConnection) As Boolean
        Try
            sqlctab = New SqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("site").ConnectionString)
            sqlctab.Open()
            a = sqlctab
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
End Module
