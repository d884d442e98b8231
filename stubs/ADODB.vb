' Stand-in for Microsoft's ADO (ADODB), a Windows COM library: Open hands the connection string on to ODBC.
Namespace ADODB
    Public Class Connection
        Public Property ConnectionString As String
        Private Odbc As Data.Odbc.OdbcConnection

        Public Sub Open()
            Odbc = New Data.Odbc.OdbcConnection(ConnectionString)
            Odbc.Open()
        End Sub
    End Class
End Namespace
