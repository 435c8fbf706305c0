''' <summary>
''' Open, Show, branch and sales-unit buttons, Enter, Close; then the rules of Show.
''' </summary>
Public Class ShowTests
    <Fact>
    Public Sub Load_SetsTitleRightsDatesBranchesAndSalesUnits()
        ' The fourth right, print, is off. The parameters files hold dates as yyyy-MM-dd, and the
        ' form reads them when frm.Show loads it.
        Dim folder As String = Session("1110111")
        System.IO.File.WriteAllText(folder & "/parameters/datefm.txt", Format(Today.AddDays(-20), "yyyy-MM-dd"))
        System.IO.File.WriteAllText(folder & "/parameters/dateto.txt", Format(Today.AddDays(-3), "yyyy-MM-dd"))
        Dim frm As New OECustSmry
        frm.Show()
        ' The title is the menu description @ company (user) followed by the release number.
        Assert.Equal("Customer wise Sales Summary @ Test Co (tester) Rel. 1.0.0.0", frm.Text)
        Assert.False(frm.cmdPrnt.Available)
        Assert.Equal(Today.AddDays(-20), frm.datefm.Value.Date)
        Assert.Equal(Today.AddDays(-3), frm.dateto.Value.Date)
        ' Only the session's branch 1 starts checked. Sales units are listed as id - code -
        ' description.
        Assert.Equal({"1 - Main"}, frm.BranchList.CheckedItems.Cast(Of String))
        Assert.Equal({"1 - A - Unit A", "2 - B - Unit B"}, frm.SUnitList.Items.Cast(Of String))
        DLLModule.sAccess = "1111111"
        ' Setting Visible to True loads the new form, so the restored print right is read again.
        Assert.True(New OECustSmry With {.Visible = True}.cmdPrnt.Available)
    End Sub

    <Fact>
    Public Sub Show_SavesDatesAndFillsGridTotalsAndPrint()
        Dim folder As String = Session()
        Dim frm As OECustSmry = Open()
        ' C1: sales 10 and 4 less a return of 3 stored as -3; C2: the cancelled line and the PUR
        ' voucher are left out.
        Assert.Equal("C1 11 113.5;C2 5 50;", Show(frm))
        ' rowid is the first column and numbers rows from 1, so the second row holds 2.
        Assert.Equal("rowid", frm.DataGridView1.Columns(0).Name)
        Assert.Equal(2, frm.DataGridView1.Rows(1).Cells(0).Value)
        ' The totals are 11+5=16 and 113.5+50=163.5. Show has also written the period back to the
        ' parameters files.
        Assert.Equal("16", frm.tqty.Text)
        Assert.Equal("163.5", frm.tamount.Text)
        Assert.True(frm.cmdPrnt.Enabled)
        Assert.Equal(Today.AddDays(-10), CDate(System.IO.File.ReadAllText(folder & "/parameters/datefm.txt")))
        Assert.Equal(Today.AddDays(-8), CDate(System.IO.File.ReadAllText(folder & "/parameters/dateto.txt")))
    End Sub

    <Fact>
    Public Sub Show_AppliesEachFilter()
        Session()
        Dim frm As OECustSmry = Open()
        ' With branch 2 alone, only C3's sale of 6 for 60 remains.
        frm.BranchList.SetItemChecked(0, False)
        frm.BranchList.SetItemChecked(1, True)
        Assert.Equal("C3 6 60;", Show(frm))
        frm.BranAll.PerformClick()
        Assert.Equal("C1 11 113.5;C2 5 50;C3 6 60;", Show(frm))
        frm.BranDefault.PerformClick()
        ' Unit B is the last value of the glmast2026 rows for vouchers 3, 4 and 5. In branch 1 the
        ' only sale among them is voucher 3, so the result is C2 5 50.
        frm.SUnitList.SetItemChecked(1, True)
        Assert.Equal("C2 5 50;", Show(frm))
        frm.SUnitNone.PerformClick()
        frm.itemcdfm.Text = "11"
        ' For item 11, C1's 10 less the return of 3 is 7, and 105 less 31.5 is 73.5. C2 has no
        ' item 11 sale.
        Assert.Equal("C1 7 73.5;", Show(frm))
        frm.itemcdfm.Text = ""
        frm.acctcdfm.Text = "C2"
        Assert.Equal("C2 5 50;", Show(frm))
        frm.acctcdfm.Text = ""
        ' The end day counts whole: the line at 23:00 is in.
        frm.dateto.Value = frm.datefm.Value
        ' With day -10 alone, C1's lines of 10 at 10:00 and 4 at 23:00 give 14, and 105+40 gives
        ' 145.
        Assert.Equal("C1 14 145;", Show(frm))
    End Sub

    <Fact>
    Public Sub Show_RefusesNoBranchAndEarlyStartWithoutQuery()
        Session()
        Dim frm As OECustSmry = Open()
        ' With no branch checked, a message box opens and no query runs, so DataSource stays
        ' Nothing.
        frm.BranchList.SetItemChecked(0, False)
        Assert.Equal("MessageBoxForm", Show(frm))
        Assert.Null(frm.DataGridView1.DataSource)
        frm.BranDefault.PerformClick()
        ' A start 10 days back is beyond the 5-day limit, so Show is refused and the start is
        ' moved to 4 days before today.
        DLLModule.sReportLimitDays = 5
        Assert.Equal("MessageBoxForm", Show(frm))
        Assert.Null(frm.DataGridView1.DataSource)
        Assert.Equal(Today.AddDays(-4), frm.datefm.Value.Date)
        ' The start it was reset to is accepted.
        Assert.Equal("", Show(frm))
        ' With start -4 after end -8, no line falls in the period. The empty result therefore
        ' means no message box and no rows, yet a query still ran.
        Assert.NotNull(frm.DataGridView1.DataSource)
    End Sub

    <Fact>
    Public Sub Show_EmptyResultClearsTotalsAndDisablesPrint()
        Session()
        Dim frm As OECustSmry = Open()
        Show(frm)
        ' Item 99 matches nothing, so the totals are cleared and Print is disabled.
        frm.itemcdfm.Text = "99"
        Assert.Equal("", Show(frm))
        Assert.Equal("", frm.tqty.Text)
        Assert.Equal("", frm.tamount.Text)
        Assert.False(frm.cmdPrnt.Enabled)
    End Sub

    <Fact>
    Public Sub Branches_SelectAllAndDefault()
        Session()
        Dim frm As OECustSmry = Open()
        ' All checks the three branches; Default goes back to branch 1 alone.
        frm.BranAll.PerformClick()
        Assert.Equal(3, frm.BranchList.CheckedItems.Count)
        frm.BranDefault.PerformClick()
        Assert.Equal({"1 - Main"}, frm.BranchList.CheckedItems.Cast(Of String))
    End Sub

    <Fact>
    Public Sub SalesUnits_SelectAllAndNone()
        Session()
        Dim frm As OECustSmry = Open()
        frm.SUnitALL.PerformClick()
        Assert.Equal(2, frm.SUnitList.CheckedItems.Count)
        frm.SUnitNone.PerformClick()
        Assert.Equal(0, frm.SUnitList.CheckedItems.Count)
    End Sub

    <Fact>
    Public Sub Enter_MovesToNextField()
        Session()
        ' The form runs under Application.Run instead of Open, so real key events go through the
        ' form's own message loop and the timer acts between them.
        Dim frm As New OECustSmry
        Dim seen As String = ""
        Dim i As Integer = 0
        Dim t As New Timer With {.Interval = 300}
        ' Tick 1 focuses the item code box and presses Enter. Tick 2 records where focus went and
        ' presses Enter again. Tick 3 records the next control and closes the form, which ends
        ' Application.Run.
        AddHandler t.Tick, Sub()
                               i += 1
                               Select Case i
                                   Case 1
                                       frm.itemcdfm.Focus()
                                       Press(frm, "Return")
                                   Case 2
                                       seen = frm.ActiveControl.Name
                                       Press(frm, "Return")
                                   Case 3
                                       seen = seen & " " & frm.ActiveControl.Name
                                       t.Stop()
                                       frm.Close()
                               End Select
                           End Sub
        t.Start()
        Application.Run(frm)
        Assert.Equal("datefm dateto", seen)
    End Sub

    <Fact>
    Public Sub Close_ButtonAndBothExitItems()
        Session()
        Dim frm As OECustSmry = Open()
        ' Each of the three commands closes the form, and closing a shown modeless form disposes
        ' it.
        frm.cmdExt.PerformClick()
        Assert.True(frm.IsDisposed)
        frm = Open()
        frm.ExitToolStripMenuItem.PerformClick()
        Assert.True(frm.IsDisposed)
        frm = Open()
        frm.ExitToolStripMenuItem2.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub
End Class
