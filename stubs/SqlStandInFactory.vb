''' <summary>
''' Stand-in for SQL Server, which can't be had here: an ADO.NET provider, registered in an
''' App.config under the invariant name "SqlStandIn", that hands every query on to SQLite
''' (Mono.Data.Sqlite) after rewriting the two T-SQL forms of the screen's Show query that
''' SQLite refuses: isnull(x,y) and convert(varchar(8),x,112).
''' </summary>
Public NotInheritable Class SqlStandInFactory
    Inherits DbProviderFactory

    Public Shared ReadOnly Instance As New SqlStandInFactory
    Private Shared ReadOnly Sqlite As DbProviderFactory = DbProviderFactories.GetFactory("Mono.Data.Sqlite")

    Public Overrides Function CreateConnection() As DbConnection
        Return Sqlite.CreateConnection()
    End Function

    Public Overrides Function CreateDataAdapter() As DbDataAdapter
        Return New SqlStandInAdapter
    End Function

    Public Shared Function ToSqlite(ByVal sql As String) As String
        sql = Regex.Replace(sql, "\bisnull\s*\(", "ifnull(", RegexOptions.IgnoreCase)
        Return Regex.Replace(sql, "\bconvert\s*\(\s*varchar\s*\(\s*8\s*\)\s*,\s*([^,()]+?)\s*,\s*112\s*\)", "strftime('%Y%m%d',$1)", RegexOptions.IgnoreCase)
    End Function
End Class

''' <summary>
''' Fills through the SQLite command after rewriting its text.
''' </summary>
Public NotInheritable Class SqlStandInAdapter
    Inherits DbDataAdapter

    Protected Overrides Function Fill(ByVal dataTables() As DataTable, ByVal startRecord As Integer, ByVal maxRecords As Integer, ByVal command As IDbCommand, ByVal behavior As CommandBehavior) As Integer
        command.CommandText = SqlStandInFactory.ToSqlite(command.CommandText)
        Return MyBase.Fill(dataTables, startRecord, maxRecords, command, behavior)
    End Function
End Class
