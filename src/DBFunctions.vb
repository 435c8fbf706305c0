''' <summary>
''' Database access of the screens: dsnCompType is the ADO.NET provider's invariant name,
''' dsnCompStr the connection string.
''' </summary>
Public Module DBFunctions
    Public dsnCompType As String = "System.Data.SqlClient"
    Public dsnCompStr As String = ""

    ''' <summary>
    ''' Returns the rows of sQuery.
    ''' </summary>
    Public Function getdata(ByVal sType As String, ByVal sConnStr As String, ByVal sQuery As String) As DataTable
        Dim factory As DbProviderFactory = DbProviderFactories.GetFactory(sType)
        Dim dt As New DataTable
        Using conn As DbConnection = factory.CreateConnection()
            conn.ConnectionString = sConnStr
            Using da As DbDataAdapter = factory.CreateDataAdapter()
                da.SelectCommand = conn.CreateCommand()
                da.SelectCommand.CommandText = sQuery
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Returns the rows of sQuery behind a first column rowid that numbers them from 1.
    ''' </summary>
    Public Function getdataseq(ByVal sType As String, ByVal sConnStr As String, ByVal sQuery As String) As DataTable
        Dim dt As DataTable = getdata(sType, sConnStr, sQuery)
        Dim i As Integer
        dt.Columns.Add("rowid", GetType(Integer)).SetOrdinal(0)
        For i = 0 To dt.Rows.Count - 1
            dt.Rows(i).Item("rowid") = i + 1
        Next i
        Return dt
    End Function
End Module
