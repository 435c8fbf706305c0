''' <summary>
''' Example host: does the ERP menu program's part for this screen and no more. It sets the
''' session values, points DBFunctions at the SQL Server stand-in over the SQLite file given as
''' its argument, and opens OECustSmry.
''' </summary>
Module Program
    <STAThread>
    Sub Main(ByVal args() As String)
        DBFunctions.dsnCompType = "SqlStandIn"
        DBFunctions.dsnCompStr = "Data Source=" & args(0)

        DLLModule.sMenudesc = "Customer wise Sales Summary"
        DLLModule.sCompName = "Demo Company"
        DLLModule.scompnameprint = "Demo Company"
        DLLModule.sUserId = "demo"
        DLLModule.sComponentPath = Application.StartupPath
        DLLModule.sStartupPath = Application.StartupPath
        System.IO.Directory.CreateDirectory(Application.StartupPath & "/parameters")
        DLLModule.sFormpara = ""
        DLLModule.sAccess = "1111111"
        DLLModule.sBranCode = "1"
        DLLModule.sYearTag = "2026"
        DLLModule.sReportLimitDays = 365
        DLLModule.dtbranches = DBFunctions.getdata(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, "select brancode,brandesc from glbranches order by brancode")

        Application.Run(New OECustSmry)
    End Sub
End Module
