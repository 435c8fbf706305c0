<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Sets the session as the example host does, over a SQLite file made from src/schema.sql and
''' the tests' rows, and opens the screen. Dates are days before today.
''' </summary>
Public Module Fixture
    Public Const Rows As String = "
insert into glbranches values (1, 'Main'), (2, 'North'), (3, 'South');
insert into glsalesunits values (1, 'A', 'Unit A'), (2, 'B', 'Unit B');
insert into glaccts values (1, 'C1', 'Cust One'), (1, 'C2', 'Cust Two'), (2, 'C3', 'Cust Three');
insert into icitems values (11, 'Item A'), (12, 'Item B');
insert into glmast2026 values (1, 'SLS', 1, 'C1', 'Party1', 1), (1, 'SRT', 2, 'C1', 'Party1', 1),
 (1, 'CSL', 3, 'C2', 'Party2', 2), (1, 'PUR', 4, 'C2', 'Party2', 2), (2, 'SLS', 5, 'C3', 'Party3', 2);
insert into ictran2026 values
 (1, 'SLS', 1, datetime('now', 'localtime', 'start of day', '-10 days', '+10 hours'), 11, 10, 100, null, 5, 105, -1, 0),
 (1, 'SLS', 1, datetime('now', 'localtime', 'start of day', '-10 days', '+23 hours'), 12, 4, 40, 2, 2, 40, -1, null),
 (1, 'SRT', 2, datetime('now', 'localtime', 'start of day', '-9 days'), 11, -3, 30, 0, 1.5, 31.5, 1, 0),
 (1, 'CSL', 3, datetime('now', 'localtime', 'start of day', '-8 days'), 12, 5, 50, 0, 0, 50, -1, 0),
 (1, 'CSL', 3, datetime('now', 'localtime', 'start of day', '-8 days'), 12, 7, 70, 0, 0, 70, -1, 1),
 (1, 'PUR', 4, datetime('now', 'localtime', 'start of day', '-8 days'), 11, 100, 1000, 0, 0, 1000, 1, 0),
 (2, 'SLS', 5, datetime('now', 'localtime', 'start of day', '-10 days'), 11, 6, 60, 0, 0, 60, -1, 0);"

    Public Function Session(Optional ByVal sAccess As String = "1111111") As String
        Dim folder As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetRandomFileName())
        System.IO.Directory.CreateDirectory(folder & "/parameters")
        Dim dbfile As String = folder & "/test.db"
        Using conn As DbConnection = DbProviderFactories.GetFactory("Mono.Data.Sqlite").CreateConnection()
            conn.ConnectionString = "Data Source=" & dbfile
            conn.Open()
            Using cmd As DbCommand = conn.CreateCommand()
                cmd.CommandText = System.IO.File.ReadAllText(AppDomain.CurrentDomain.BaseDirectory & "/schema.sql") & Rows
                cmd.ExecuteNonQuery()
            End Using
        End Using
        DBFunctions.dsnCompType = "SqlStandIn"
        DBFunctions.dsnCompStr = "Data Source=" & dbfile
        DLLModule.sMenudesc = "Customer wise Sales Summary"
        DLLModule.sCompName = "Test Co"
        DLLModule.scompnameprint = "Test Co Printed"
        DLLModule.sUserId = "tester"
        DLLModule.sComponentPath = AppDomain.CurrentDomain.BaseDirectory
        DLLModule.sStartupPath = folder
        DLLModule.sAccess = sAccess
        DLLModule.sBranCode = "1"
        DLLModule.sYearTag = "2026"
        DLLModule.sReportLimitDays = 365
        DLLModule.mdatefm = Today
        DLLModule.mdateto = Today
        DLLModule.dtbranches = DBFunctions.getdata(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, "select brancode,brandesc from glbranches order by brancode")
        Return folder
    End Function

    ''' <summary>Opens the screen over the test period, 10 to 8 days before today.</summary>
    Public Function Open() As OECustSmry
        Dim frm As New OECustSmry
        frm.Show()
        frm.datefm.Value = Today.AddDays(-10)
        frm.dateto.Value = Today.AddDays(-8)
        Return frm
    End Function

    ''' <summary>
    ''' Shows and returns the grid's rows as "CustomerId Qty NetAmnt;", or the message box that
    ''' Show opened instead.
    ''' </summary>
    Public Function Show(ByVal frm As OECustSmry) As String
        Dim s As String = WithModal(Sub() frm.cmdShowReport.PerformClick())
        For Each r As DataGridViewRow In frm.DataGridView1.Rows
            s = s & r.Cells("CustomerId").Value & " " & r.Cells("Qty").Value & " " & r.Cells("NetAmnt").Value & ";"
        Next
        Return s
    End Function

    Public ModalLeftOpen As Boolean

    ''' <summary>
    ''' Runs act while a timer waits for a modal form and runs each step on it, one a tick; then
    ''' closes it if it is still open (ModalLeftOpen). Returns the modal form's type name, or ""
    ''' when none opened.
    ''' </summary>
    Public Function WithModal(ByVal act As Action, ByVal ParamArray steps() As Action(Of Form)) As String
        Dim seen As String = ""
        Dim i As Integer = 0
        Dim t As New Timer With {.Interval = 300}
        ModalLeftOpen = False
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(m) m.Modal)
                               If f Is Nothing Then Return
                               seen = f.GetType.Name
                               i += 1
                               If i <= steps.Length Then
                                   steps(i - 1)(f)
                               Else
                                   t.Stop()
                                   ModalLeftOpen = True
                                   f.Close()
                               End If
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
        End Try
        Return seen
    End Function

    ''' <summary>Gives the form the X input focus, as a click on it does, and presses sKey.</summary>
    Public Sub Press(ByVal frm As Form, ByVal sKey As String)
        Xdotool("windowfocus --sync " & frm.Handle.ToInt64 & " key " & sKey)
    End Sub

    ''' <summary>Sends real X input events, as a person's keyboard and mouse do.</summary>
    Public Sub Xdotool(ByVal sArgs As String)
        Process.Start(New ProcessStartInfo("xdotool", sArgs) With {.UseShellExecute = False}).WaitForExit()
    End Sub
End Module
