''' <summary>
''' Print and Export to Excel.
''' </summary>
Public Class PrintTests
    ''' <summary>
    ''' Calls the screen's private ConvertToHtmlFile by reflection, and the returned object is
    ''' converted to a string. The export test compares the saved file with this same text.
    ''' </summary>
    Private Shared Function Report(ByVal frm As OECustSmry) As String
        Return frm.GetType.GetMethod("ConvertToHtmlFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
    End Function

    <Fact>
    Public Sub Print_ShowsReportDialog()
        Session()
        Dim frm As OECustSmry = Open()
        Show(frm)
        ' With no steps, WithModal closes the first modal form it sees, here the report window.
        Assert.Equal("ShowHTMLRpt", WithModal(Sub() frm.cmdPrnt.PerformClick()))
    End Sub

    <Fact>
    Public Sub Report_HoldsCompanyPeriodRowsAndTotalsUnderQtyAndNetAmnt()
        Session()
        Dim frm As OECustSmry = Open()
        Show(frm)
        Dim html As String = Report(frm)
        Assert.Contains("<h1>Test Co Printed</center>", html)
        Assert.Contains("For the Period : " & Format(Today.AddDays(-10), "dd/MMM/yyyy") & " - " & Format(Today.AddDays(-8), "dd/MMM/yyyy"), html)
        ' These are the cells of both rows: rowid, code, name and party, then quantity 11 and net
        ' 113.5 for C1, and 5 and 50 for C2.
        For Each row As String In {">1<", ">C1<", ">Cust One<", ">Party1<", ">11<", ">113.5<", ">2<", ">C2<", ">Cust Two<", ">Party2<", ">5<", ">50<"}
            Assert.Contains(row, html)
        Next
        ' The last "<tr" piece is the totals row. Split on "<td" it gives 10 pieces, one before
        ' the first cell, so pieces 5 and 9 are the fifth and ninth cells: 16 is 11+5 and 163.5 is
        ' 113.5+50.
        Dim rows() As String = Split(html, "<tr")
        Dim totals() As String = Split(rows(rows.Length - 1), "<td")
        Assert.Equal(10, totals.Length)
        Assert.Contains(">16<", totals(5))
        Assert.Contains(">163.5<", totals(9))
    End Sub

    <Fact>
    Public Sub PrintAndExport_RefuseEmptyGrid()
        Session()
        Dim frm As OECustSmry = Open()
        ' No Show has run, so the grid is empty and both commands open a message box instead.
        Assert.Equal("MessageBoxForm", WithModal(Sub() frm.cmdPrnt.PerformClick()))
        Assert.Equal("MessageBoxForm", WithModal(Sub() frm.ExportToExcelToolStripMenuItem.PerformClick()))
    End Sub

    <Fact>
    Public Sub Export_WritesReportToChosenFile()
        Dim file As String = Session() & "/summary.xls"
        Dim frm As OECustSmry = Open()
        Show(frm)
        Assert.Equal("DialogForm", WithModal(Sub() frm.ExportToExcelToolStripMenuItem.PerformClick(),
                                             Sub(f)
                                                 ' The empty combo box of the save dialog takes the
                                                 ' file name; Save then writes the file the test
                                                 ' reads back.
                                                 f.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = file
                                                 f.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                                             End Sub))
        Assert.Equal(Report(frm), System.IO.File.ReadAllText(file))
    End Sub

    <Fact>
    Public Sub Export_HiddenWithoutRight()
        ' The sixth right, Excel export, is off. Each form reads sAccess when it loads, so the
        ' second form shows the menu item again.
        Session("1111101")
        Assert.False(Open().ExportToExcelToolStripMenuItem.Available)
        DLLModule.sAccess = "1111111"
        Assert.True(Open().ExportToExcelToolStripMenuItem.Available)
    End Sub
End Class
