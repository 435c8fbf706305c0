''' <summary>
''' Shows a per-customer sales summary for a date range, filtered by checked branches and sales
''' units and optionally by one item code and one account. On load the form reads access flags and
''' the last used dates from the shared module and parameter files, then fills the branch and
''' sales-unit checklists. The show button saves the dates back, builds a grouped SQL query, binds
''' the result to the grid and fills the quantity and amount total boxes. Print and Excel export
''' both call ConvertToHtmlFile, which rebuilds the report from the grid's visible columns plus a
''' totals row read from those two boxes, so both depend on the show step having run first.
''' </summary>
Public Class OECustSmry

#Region " Windows Form Designer generated code "
    Dim ActiInit As Int32
    Private misErrors As Integer
    ''' <summary>
    ''' Rebuilt from scratch on every show click; holds only the last query text.
    ''' </summary>
    Dim mQuery As String
    Dim mErrMessage As String
    ''' <summary>
    ''' Access flags taken from DLLModule.sAccess on load; only the print and export flags change
    ''' what is shown here.
    ''' </summary>
    Dim AlowAdd As Boolean
    Dim AlowEdt As Boolean
    Dim AlowDel As Boolean
    Dim AlowPrnt As Boolean
    ''' <summary>
    ''' Result of the last query; the grid is bound to its DefaultView and the totals are computed
    ''' from it.
    ''' </summary>
    Dim dtTable As DataTable
    Dim AlowExport As Boolean
    Dim AlowEmail As Boolean
    Public Sub New()
        MyBase.New()
        ActiInit = 0
        InitializeComponent()
    End Sub
#End Region
    ''' <summary>
    ''' Turns Enter into Tab when the focused control is a TextBox, ComboBox or DateTimePicker,
    ''' returning True so the Enter itself is consumed; any other control or key goes to the base
    ''' handler unchanged.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Key          Value     Key            Value
        ' BACKSPACE    8     PAGE DOWN      34
        ' TAB          9     END            35
        ' ENTER        13    HOME           36
        ' ESC          27    left arrow     37
        ' PAGE UP      33    right arrow    39
        ' UP ARROW     38    DOWN ARROW     40
        Dim Key As Keys = msg.WParam.ToInt32
        Select Case Key
            Case Windows.Forms.Keys.Enter
                Dim ctlname As String
                Dim rtbox As String
                ' GetType.Name is the runtime class name without namespace, so a control class
                ' derived from TextBox under another name will not match and Enter behaves
                ' normally there.
                ctlname = Me.ActiveControl.GetType.Name.Trim.ToUpper
                rtbox = "TextBox".ToUpper
                If rtbox = ctlname Then
                    SendKeys.Send("{tab}")
                    Return True
                End If
                rtbox = "ComboBox".ToUpper
                If rtbox = ctlname Then
                    SendKeys.Send("{tab}")
                    Return True
                End If
                rtbox = "DateTimePicker".ToUpper
                If rtbox = ctlname Then
                    SendKeys.Send("{tab}")
                    Return True
                End If
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function


    ''' <summary>
    ''' Order matters: access flags and saved dates must be in place before the user can press show,
    ''' which reads the pickers and the module values.
    ''' </summary>
    Private Sub OECustSmry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim curversion As String = ""
        Dim curassembly As String
        curassembly = Me.GetType.Assembly.GetName().Name
        curassembly = curassembly & ".dll"
        ' The title's release number comes from the file version of this assembly's DLL in
        ' sComponentPath; if that file is missing the release part stays empty.
        If System.IO.File.Exists(DLLModule.sComponentPath & "\" & curassembly) Then
            Dim dllinfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(DLLModule.sComponentPath & "\" & curassembly)
            curversion = dllinfo.FileVersion.ToString
        End If

        Me.Text = DLLModule.sMenudesc & " @ " & DLLModule.sCompName & " (" & DLLModule.sUserId & ") Rel. " & curversion

        Dim iLt As Integer
        Dim iCt As Integer
        Dim dt As DataTable

        Me.Tag = DLLModule.sFormpara

        ' 1 Create 2 Modify 3 Delete 4 Print 5 Authorize
        ' 00000 - no Access 1 - access allowed
        AlowAdd = Mid(DLLModule.sAccess, 1, 1) = "1"
        ' Each character of sAccess is one flag, and Mid past the end returns an empty string, so
        ' a short value such as "1111" leaves export and email False; position 5 is not read here.
        AlowEdt = Mid(DLLModule.sAccess, 2, 1) = "1"
        AlowDel = Mid(DLLModule.sAccess, 3, 1) = "1"
        AlowPrnt = Mid(DLLModule.sAccess, 4, 1) = "1"
        ' 6 excel
        AlowExport = Mid(DLLModule.sAccess, 6, 1) = "1"

        ' 7 email
        AlowEmail = Mid(DLLModule.sAccess, 7, 1) = "1"

        ' Print is shown only with the print flag; whether it is enabled is decided again after
        ' each show run from the row count.
        cmdPrnt.Visible = AlowPrnt
        ExportToExcelToolStripMenuItem.Visible = AlowExport
        cmdPrnt.Enabled = True

        ' A missing or unreadable date file, or text that cannot convert to a date, is skipped and
        ' the module's previous date is kept.
        On Error Resume Next
        If System.IO.File.Exists(DLLModule.sStartupPath & "\parameters\datefm.txt") Then
            DLLModule.mdatefm = System.IO.File.ReadAllText(DLLModule.sStartupPath & "\parameters\datefm.txt")
        End If

        If System.IO.File.Exists(DLLModule.sStartupPath & "\parameters\dateto.txt") Then
            DLLModule.mdateto = System.IO.File.ReadAllText(DLLModule.sStartupPath & "\parameters\dateto.txt")
        End If


        ' Normal error handling comes back before the pickers are set, so a date outside a
        ' picker's allowed range raises here.
        On Error GoTo 0

        datefm.Value = DLLModule.mdatefm
        dateto.Value = DLLModule.mdateto

        BranchList.Enabled = True
        BranchList.Items.Clear()


        ' The list is cleared first, so item index iLt equals row index iLt and SetItemCheckState
        ' checks the item just added; only the user's own branch starts checked.
        dt = DLLModule.dtbranches

        For iLt = 0 To dt.Rows.Count - 1
            BranchList.Items.Add(dt.Rows(iLt).Item("brancode") & " - " & dt.Rows(iLt).Item("brandesc"))
            If dt.Rows(iLt).Item("brancode") = DLLModule.sBranCode Then
                BranchList.SetItemCheckState(iLt, CheckState.Checked)
            End If
        Next iLt

        BranchList.Visible = True
        BranAll.Visible = True
        BranDefault.Visible = True

        SUnitList.Enabled = True
        SUnitList.Items.Clear()
        ' Sales units are read fresh on every load and none start checked; each item's text is
        ' code, prefix and description joined by " - ".
        dt = DBFunctions.getdata(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, "select * from glsalesunits order by sunitcode")
        For iCt = 0 To dt.Rows.Count - 1
            SUnitList.Items.Add(dt.Rows(iCt).Item("sunitcode") & " - " & dt.Rows(iCt).Item("sunitprefix") & " - " & dt.Rows(iCt).Item("sunitdesc"))
        Next iCt
        SUnitList.Visible = True
        SUnitALL.Visible = True
        SUnitNone.Visible = True
    End Sub
    Private Sub h_itemcdfm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles h_itemcdfm.Click
        ' HelpShow's return value replaces the box text, with the current text passed in as the
        ' starting value.
        itemcdfm.Text = HelpModule.HelpShow("itemcode", Me.Name, itemcdfm.Text, "itemcode", "")
        itemcdfm.Focus()
    End Sub

    Private Sub itemcdfm_KeyDown(sender As Object, e As KeyEventArgs) Handles itemcdfm.KeyDown
        ' F2 in the box runs the same lookup as the help button.
        If e.KeyCode = Keys.F2 Then
            itemcdfm.Text = HelpModule.HelpShow("itemcode", Me.Name, itemcdfm.Text, "itemcode", "")
            itemcdfm.Focus()
        End If

    End Sub

    Private Sub h_acctcdfm_Click(sender As Object, e As EventArgs) Handles h_acctcdfm.Click
        ' Print stays disabled after an account is picked here until show runs again and finds
        ' rows.
        cmdPrnt.Enabled = False
        acctcdfm.Text = HelpModule.HelpShow("acctcode", Me.Name, acctcdfm.Text, "acctcode", "")
        acctcdfm.Focus()

    End Sub

    Private Sub acctcdfm_KeyDown(sender As Object, e As KeyEventArgs) Handles acctcdfm.KeyDown
        If e.KeyCode = Keys.F2 Then
            acctcdfm.Text = HelpModule.HelpShow("acctcode", Me.Name, acctcdfm.Text, "acctcode", "")
            acctcdfm.Focus()
        End If

    End Sub


    Private Sub cmdShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowReport.Click
        Dim sUnitSel As String
        Dim varsubitem As Object

        ' The pickers' values go to the module first so the saved files, the limit check and the
        ' query all use the same dates.
        DLLModule.mdatefm = datefm.Value
        DLLModule.mdateto = dateto.Value

        On Error Resume Next
        ' Write failures are ignored; these files are what the next load reads back.
        System.IO.File.WriteAllText(DLLModule.sStartupPath & "\parameters\datefm.txt", Format(DLLModule.mdatefm, DLLModule.sDtQuery))
        System.IO.File.WriteAllText(DLLModule.sStartupPath & "\parameters\dateto.txt", Format(DLLModule.mdateto, DLLModule.sDtQuery))
        On Error GoTo 0
        ' A limit of 0 means no limit on how far back the start date may go.
        If DLLModule.sReportLimitDays <> 0 Then
            Dim xDays As Int32 = 0
            ' Counts days inclusive from the start date to today: a start 10 days ago gives 10 + 1
            ' = 11, which with a limit of 10 is rejected and resets the start to today minus 9 and
            ' the end to 30 days after that.
            xDays = DateDiff(DateInterval.Day, DLLModule.mdatefm, Now)
            xDays = xDays + 1
            If xDays > DLLModule.sReportLimitDays Then
                DLLModule.mdatefm = Now.AddDays(DLLModule.sReportLimitDays * -1 + 1)
                DLLModule.mdateto = DLLModule.mdatefm.AddDays(30)
                MsgBox("Please dont use date beyond { " & Format(DLLModule.mdatefm, DLLModule.sDtFormatMMM) & " } ")
                datefm.Value = DLLModule.mdatefm
                dateto.Value = DLLModule.mdateto
                ' The query is not run; the user sees the corrected dates and must press show
                ' again.
                Exit Sub
            End If
        End If
        ' Builds a comma list from the first character of each checked item's text: checked "1 -
        ' X" and "2 - Y" give "1,2".
        DLLModule.sbranlist = ""
        For Each varsubitem In BranchList.CheckedItems
            If Len(Trim(DLLModule.sbranlist)) <> 0 Then
                DLLModule.sbranlist = DLLModule.sbranlist & ","
            End If
            DLLModule.sbranlist = DLLModule.sbranlist & Strings.Left(UCase(varsubitem.ToString), 1)
        Next
        ' At least one branch must be checked before any query runs.
        If Not Len(Trim(DLLModule.sbranlist)) > 0 Then
            MsgBox("Invalid Branch Selection!")
            Exit Sub
        End If


        ' sales unit selection
        sUnitSel = ""
        ' Built the same way as the branch list; with nothing checked no sales unit condition is
        ' added to the query.
        For Each varsubitem In SUnitList.CheckedItems
            If Len(Trim(sUnitSel)) <> 0 Then
                sUnitSel = sUnitSel & ","
            End If
            sUnitSel = sUnitSel & Strings.Left(UCase(varsubitem.ToString), 1)
        Next

        misErrors = 0
        If misErrors > 0 Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Each value is made positive with abs, signed by drcrsign, summed and then negated: a row
        ' of qty 5 with drcrsign -1 and one of qty 2 with drcrsign 1 give -(-5 + 2) = 3.
        mQuery = "select a.corrcode as CustomerId,d.acctdesc as PartyName,a.prtyname as CustomerName,"
        mQuery = mQuery + "sum(abs(b.qty)*b.drcrsign)*-1 as Qty,"
        mQuery = mQuery + "sum(abs(b.amount)*b.drcrsign)*-1 as Amount,"
        ' isnull makes a group whose values are all null sum to 0 instead of null.
        mQuery = mQuery + "sum(abs(isnull(b.discamnt,0))*b.drcrsign)*-1 as DiscAmnt,"
        mQuery = mQuery + "sum(abs(isnull(b.staxamnt,0))*b.drcrsign)*-1 as StaxAmnt,"
        mQuery = mQuery + "sum(abs(isnull(b.NetAmnt,0))*b.drcrsign)*-1 as NetAmnt "


        ' sYearTag selects the year's ictran and glmast tables; glaccts has no tag. Left joins
        ' keep item rows without a matching header, and those group under a null customer.
        mQuery = mQuery + "from ((ictran" & DLLModule.sYearTag & " b "
        mQuery = mQuery + "left join glmast" & DLLModule.sYearTag & " a on a.brancode=b.brancode and a.vochtype=b.vochtype and a.vochno=b.vochno) "
        mQuery = mQuery + "left join glaccts d on d.brancode=a.brancode and d.acctcode=a.corrcode) "
        ' Rows with iscancel null or not above 0 are kept; the rest are left out.
        mQuery = mQuery + "where (b.iscancel is null or b.iscancel<=0) "
        ' Style 112 turns vochdate into yyyymmdd text, so the between test is inclusive on both
        ' ends and ignores the time of day, provided sdtqueryiso gives the same eight-digit form.
        mQuery = mQuery + "and convert(varchar(8),b.vochdate,112) between '" & Format(DLLModule.mdatefm, DLLModule.sdtqueryiso) & "' and '" & Format(DLLModule.mdateto, DLLModule.sdtqueryiso) & "' "

        If Len(Trim(DLLModule.sbranlist)) > 0 Then
            mQuery = mQuery + "and b.brancode in(" & DLLModule.sbranlist & ") "
        End If

        If Len(Trim(sUnitSel)) > 0 Then
            ' This tests the left-joined header, so with sales units chosen, item rows that have
            ' no header are dropped.
            mQuery = mQuery + "and a.sunitcode in(" & sUnitSel & ") "
        End If
        mQuery = mQuery + "and b.vochtype in('CSL','CSR','SLS','SRT') "

        If Len(Trim(itemcdfm.Text)) <> 0 Then
            ' Val keeps only the leading number: "12ab" gives 12 and "abc" gives 0.
            mQuery = mQuery + "and b.itemcode=" & Val(itemcdfm.Text) & " "
        End If
        If Len(Trim(acctcdfm.Text)) <> 0 Then
            ' Single quotes are doubled so the account code stays one SQL string literal.
            mQuery = mQuery + "and a.corrcode='" & Replace(acctcdfm.Text, "'", "''") & "' "
        End If
        mQuery = mQuery + "group by a.corrcode,d.acctdesc,a.prtyname "
        ' Sorts by the first two selected columns, CustomerId then PartyName.
        mQuery = mQuery + "order by 1,2 "


        dtTable = DBFunctions.getdataseq(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, mQuery)
        ' The grid shows the DefaultView, so the grid's rows, not dtTable, are what the HTML
        ' builder walks.
        DataGridView1.DataSource = dtTable.DefaultView

        With DataGridView1
            .ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeColumns = True
            .ColumnHeadersVisible = True
            .DefaultCellStyle.WrapMode = DataGridViewTriState.True
            .AllowUserToResizeColumns = False
            .SelectionMode = DataGridViewSelectionMode.CellSelect
        End With

        With DataGridView1
            ' These names must match the query aliases. The grid may look them up by their exact
            ' name only.
            .Columns("rowid").Width = 35
            .Columns("CustomerId").Width = 75
            .Columns("PartyName").Width = 250
            .Columns("CustomerName").Width = 250

            .Columns("Qty").Width = 70
            ' Right alignment is also the marker ConvertToHtmlFile uses to right-align a column in
            ' the HTML.
            .Columns("Qty").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("Amount").Width = 80
            .Columns("Amount").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("DiscAmnt").Width = 80
            .Columns("DiscAmnt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("StaxAmnt").Width = 80
            .Columns("StaxAmnt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns("NetAmnt").Width = 80
            .Columns("NetAmnt").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        Me.Cursor = Cursors.Default

        ' An empty result has no sums, so the boxes stay empty.
        tqty.Text = ""
        ' Totals cover every row of dtTable regardless of any sort or filter on the view; tamount
        ' holds the NetAmnt sum, not Amount.
        tamount.Text = ""
        On Error Resume Next
        tqty.Text = dtTable.Compute("sum(qty)", "")
        tamount.Text = dtTable.Compute("sum(netamnt)", "")
        On Error GoTo 0

        Me.Cursor = Cursors.Default
        ' Print is enabled only when the query returned rows.
        If DataGridView1.RowCount > 0 Then
            cmdPrnt.Enabled = True
        Else
            cmdPrnt.Enabled = False
        End If
    End Sub

    Private Sub cmdPrvw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' destout = 1 preview
        ' destout = 2 printer
        Call RefrPrnt(1)
    End Sub
    Private Sub cmdPrnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrnt.Click
        ' destout = 1 preview
        ' destout = 2 printer
        Call RefrPrnt(2)
    End Sub
    ''' <summary>
    ''' Both destout 1 and 2 open the same HTML preview dialog; any other value does nothing after
    ''' the row check.
    ''' </summary>
    Private Sub RefrPrnt(ByVal destout As Integer)
        misErrors = 0
        If misErrors > 0 Then
            Exit Sub
        End If

        ' With no rows there is nothing to print, and the cursor is reset in case a wait cursor is
        ' still showing.
        If DataGridView1.Rows.Count <= 0 Then
            Me.Cursor = Cursors.Default
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        End If

        If destout = 1 Or destout = 2 Then
            Me.Cursor = Cursors.Default

            Dim prnfrm As New ShowHTMLRpt
            With prnfrm
                ' The HTML is built from the grid when the dialog opens; ShowDialog is modal, so
                ' the form waits until it closes.
                .WebBrowser1.DocumentText = ConvertToHtmlFile()
                .ShowDialog()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Needs a filled grid. Writes the HTML report to the chosen .xls file, which Excel opens.
    ''' </summary>
    Private Sub ExportToExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToExcelToolStripMenuItem.Click
        If DataGridView1.Rows.Count <= 0 Then
            MsgBox("Data not exist for selected criteria")
            Exit Sub
        End If
        ' Cancel in the dialog writes nothing; an existing file of the chosen name is overwritten.
        Dim sfd As New SaveFileDialog
        sfd.Filter = "Excel files (*.xls)|*.xls"
        If sfd.ShowDialog() = DialogResult.OK Then
            System.IO.File.WriteAllText(sfd.FileName, ConvertToHtmlFile())
        End If
    End Sub

    ''' <summary>
    ''' Puts the cursor back to default when the form is disposed.
    ''' </summary>
    Private Sub OECustSmry_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdExt.Click
        Me.Close()

    End Sub

    Private Sub ExitToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem2.Click
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()

    End Sub

    Private Sub BranAll_Click(sender As Object, e As EventArgs) Handles BranAll.Click
        Dim i As Int32
        ' ClearSelected removes only the highlight; the check marks are what the show step reads.
        BranchList.ClearSelected()

        For i = 0 To BranchList.Items.Count - 1
            BranchList.SetItemCheckState(i, CheckState.Checked)
        Next i
    End Sub

    Private Sub BranDefault_Click(sender As Object, e As EventArgs) Handles BranDefault.Click
        Dim i As Int32
        BranchList.ClearSelected()

        For i = 0 To BranchList.Items.Count - 1
            BranchList.SelectedItem = i
            ' Val of the item's first character is compared with the user's branch code: "1 -
            ' Main" gives 1, which is checked when sBranCode is 1, and every other item is
            ' unchecked.
            If Val(Strings.Left(UCase(BranchList.Items(i).ToString), 1)) = DLLModule.sBranCode Then
                BranchList.SetItemCheckState(i, CheckState.Checked)
            Else
                BranchList.SetItemCheckState(i, CheckState.Unchecked)
            End If

        Next i
    End Sub

    Private Sub DataGridView1_CellContentClick_1(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    'The function for converting the DataGrid data content to HTML string
    Private Function ConvertToHtmlFile() As String
        ' Walks the grid, not dtTable, so column order, header text and visibility come from the
        ' grid; hidden columns are skipped in the header and in every row alike.
        Dim sb As New System.Text.StringBuilder()
        sb.Append("<html xmlns='http://www.w3.org/1999/xhtml'>")
        sb.Append("<head>")
        sb.Append("<title>")
        sb.Append("</title>")
        sb.Append("<style>")
        sb.Append("p.ex1 {")
        sb.Append("padding-bottom: 25px;")
        sb.Append("}")
        sb.Append("</style>")
        sb.Append("</head>")
        sb.Append("<body>")
        sb.Append("<br />")

        ' Company name and the period from the pickers head the report above the table.
        sb.Append("<center><h1>" & DLLModule.scompnameprint & "</center></h1>")

        sb.Append("<center><h3>Customer wise Sales Summary</center></h3>")
        sb.Append("<center><h3>" & "For the Period : " & Format(datefm.Value, DLLModule.sDtFormatMMM) & " - " & Format(dateto.Value, DLLModule.sDtFormatMMM) & "</center></h3>")

        sb.Append("<br />")

        sb.Append("<p class='ex1'>")
        sb.Append("<table width='100%' align='center' border='1px' cellpadding='5' cellspacing='0' ")
        sb.Append("style='border: solid 1px blue; font-size: x-small;'>")
        'Adding the Headers
        sb.Append("<tr align='center' valign='top'>")
        ' One header cell per visible grid column, in grid order.
        For cCtr As Integer = 0 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(cCtr).Visible Then
                sb.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                sb.Append(DataGridView1.Columns(cCtr).HeaderText)
                sb.Append("</td>")
            End If
        Next
        sb.Append("</tr>")
        'Adding the rows
        For rCtr As Integer = 0 To DataGridView1.Rows.Count - 1
            sb.Append("<tr align='left' valign='top'>")
            For cCtr As Integer = 0 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(cCtr).Visible Then

                    ' A column whose name contains DATE is centred and formatted dd-MM-yyyy;
                    ' otherwise the column's right alignment in the grid decides left or right.
                    If DataGridView1.Columns(cCtr).Name.ToUpper.Contains("DATE") Then
                        sb.Append("<td align='center' valign='top' style='border: solid 1px blue;'>")
                        ' Null and blank cells get a non-breaking space so the cell still draws
                        ' its border.
                        If IsDBNull(DataGridView1.Rows(rCtr).Cells(cCtr).Value) Then
                            sb.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(rCtr).Cells(cCtr).Value)) <= 0 Then
                            sb.Append("&nbsp")
                        Else
                            sb.Append(Format(DataGridView1.Rows(rCtr).Cells(cCtr).Value, "dd-MM-yyyy"))
                        End If
                        sb.Append("</td>")
                    ElseIf DataGridView1.Columns(cCtr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight Then
                        sb.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(rCtr).Cells(cCtr).Value) Then
                            sb.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(rCtr).Cells(cCtr).Value)) <= 0 Then
                            sb.Append("&nbsp")
                        Else
                            sb.Append(DataGridView1.Rows(rCtr).Cells(cCtr).Value)
                        End If
                        sb.Append("</td>")
                    Else
                        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
                        If IsDBNull(DataGridView1.Rows(rCtr).Cells(cCtr).Value) Then
                            sb.Append("&nbsp")
                        ElseIf Len(Trim(DataGridView1.Rows(rCtr).Cells(cCtr).Value)) <= 0 Then
                            sb.Append("&nbsp")
                        Else
                            sb.Append(DataGridView1.Rows(rCtr).Cells(cCtr).Value)
                        End If
                        sb.Append("</td>")
                    End If
                End If
            Next
            sb.Append("</tr>")
        Next
        '****************************************************************
        sb.Append("<tr align='center' valign='top'>")
        ' The totals row has a fixed nine cells: three empty, "Total :" in the fourth, the
        ' quantity total in the fifth and the amount total in the ninth, which lines up under Qty
        ' and NetAmnt when the grid shows rowid followed by the eight query columns.
        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("Total : ")
        sb.Append("</td>")

        sb.Append("<td align='right' valign='top' style='border: solid 1px blue;'>")
        sb.Append(tqty.Text)
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")

        sb.Append("<td align='left' valign='top' style='border: solid 1px blue;'>")
        sb.Append("</td>")


        sb.Append("<td align='left' valign='top' style='border: solid 1px black;'>")
        sb.Append("</td>")


        sb.Append("<td align='right' valign='top' style='border: solid 1px black;'>")
        sb.Append(tamount.Text)
        sb.Append("</td>")

        sb.Append("</tr>")

        '****************************************************************

        sb.Append("</table>")
        sb.Append("</p>")

        sb.Append("</body>")
        sb.Append("</html>")
        Return sb.ToString()
    End Function

    Private Sub SUnitALL_Click(sender As Object, e As EventArgs) Handles SUnitALL.Click
        Dim i As Int32
        ' Checks every sales unit; ClearSelected only clears the highlight.
        SUnitList.ClearSelected()

        For i = 0 To SUnitList.Items.Count - 1
            SUnitList.SetItemCheckState(i, CheckState.Checked)
        Next i
    End Sub

    Private Sub SUnitNone_Click(sender As Object, e As EventArgs) Handles SUnitNone.Click
        Dim i As Int32
        SUnitList.ClearSelected()

        For i = 0 To SUnitList.Items.Count - 1
            ' Unchecking every sales unit removes the sales unit condition from the query, so all
            ' units are included on the next show.
            SUnitList.SetItemCheckState(i, CheckState.Unchecked)
        Next i

    End Sub
End Class
