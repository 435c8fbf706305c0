''' <summary>
''' Session values of the menu program. It sets them before it creates a screen; the screen
''' writes sbranlist and the last dates.
''' </summary>
Public Module DLLModule
    Public sMenudesc As String = ""
    Public sCompName As String = ""
    Public sUserId As String = ""
    Public scompnameprint As String = ""
    Public sComponentPath As String = ""
    Public sStartupPath As String = ""
    Public sFormpara As String = ""
    ' One "1"/"0" per right: 1 create, 2 modify, 3 delete, 4 print, 6 Excel export, 7 email
    Public sAccess As String = ""
    ' brancode, brandesc
    Public dtbranches As DataTable
    Public sBranCode As String = ""
    ' Suffix of the year tables ictran and glmast
    Public sYearTag As String = ""
    ' Days back a report may start; 0 is no limit
    Public sReportLimitDays As Integer = 0
    Public sbranlist As String = ""
    Public mdatefm As Date = Today
    Public mdateto As Date = Today
    ' Style-112 text that the queries compare with
    Public sdtqueryiso As String = "yyyyMMdd"
    Public sDtFormatMMM As String = "dd/MMM/yyyy"
    ' Dates in the parameters files
    Public sDtQuery As String = "yyyy-MM-dd"
End Module
