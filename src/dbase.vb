Imports MySqlConnector

'The MySQL-dialect server that holds the congregations, at My.Settings.ConnectionString
Public Module dbase

    'Run a query and return its rows. Errors reach the caller, which shows its own message.
    Public Function retriveDataToDataGrid(ByVal query As String) As DataTable
        ' DataTable.WriteXml refuses a table without a name, and the XML export writes this one.
        Dim dt As New DataTable("church")
        Using da As New MySqlDataAdapter(query, My.Settings.ConnectionString)
            da.Fill(dt)
        End Using
        Return dt
    End Function

End Module
