Imports System.Data.SqlClient
Imports clssession
Module Connection
    Dim sqlctab As SqlConnection
    ''' <summary>
    ''' Returns False on any failure and leaves a unchanged; True means a holds the open connection.
    ''' </summary>
    Function OpenConnection(ByRef a As SqlConnection) As Boolean
        Try
            sqlctab = New SqlConnection("Data Source=203.0.113.10,9999;Initial Catalog=site;User ID=site;Password=<password>")
            sqlctab.Open()
            a = sqlctab
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
End Module
