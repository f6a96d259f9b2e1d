Imports System.Data.SqlClient
Imports clssession
Module Connection
    Dim dbConnection As SqlConnection
    ''' <summary>
    ''' Returns False on any failure and leaves target unchanged; True means target holds the open connection.
    ''' </summary>
    Function OpenConnection(ByRef target As SqlConnection) As Boolean
        Try
            dbConnection = New SqlConnection(System.Configuration.ConfigurationManager.ConnectionStrings("site").ConnectionString)
            dbConnection.Open()
            target = dbConnection
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
End Module
