''' <summary>
''' The item and customer lookups.
''' </summary>
Public Class LookupTests
    ''' <summary>
    ''' Selects the row first, because HelpFrm's Enter handling reads CurrentRow. xdotool then sends
    ''' a real key, so it passes through the form's command-key processing.
    ''' </summary>
    Private Shared Function Pick(ByVal iRow As Integer) As Action(Of Form)
        Return Sub(f)
                   Dim grid As DataGridView = DirectCast(f, HelpFrm).DataGridView1
                   grid.CurrentCell = grid.Rows(iRow).Cells(0)
                   Press(f, "Return")
               End Sub
    End Function

    ''' <summary>
    ''' Aims a real double-click 5 pixels inside column 0 of row iRow. HelpFrm's CellDoubleClick
    ''' handler then gets a valid row index and picks that row.
    ''' </summary>
    Private Shared Function DoubleClick(ByVal iRow As Integer) As Action(Of Form)
        Return Sub(f)
                   Dim grid As DataGridView = DirectCast(f, HelpFrm).DataGridView1
                   Dim p As Drawing.Point = grid.PointToScreen(grid.GetCellDisplayRectangle(0, iRow, False).Location)
                   Xdotool("mousemove --sync " & p.X + 5 & " " & p.Y + 5 & " click --repeat 2 1")
               End Sub
    End Function

    <Fact>
    Public Sub ItemLookup_ByButtonAndF2_FillsItemCodeForShow()
        Session()
        Dim frm As OECustSmry = Open()
        ' The item list is ordered by code, so row 1 is 12. ModalLeftOpen false means the pick
        ' closed HelpFrm before WithModal had to. With item 12 the rows are C1 4 40 and C2 5 50.
        Assert.Equal("HelpFrm", WithModal(Sub() frm.h_itemcdfm.PerformClick(), Pick(1)))
        Assert.False(ModalLeftOpen)
        Assert.Equal("12", frm.itemcdfm.Text)
        Assert.Equal("C1 4 40;C2 5 50;", Show(frm))
        frm.itemcdfm.Focus()
        ' The real F2 arrives asynchronously, so the action pumps messages for about a second.
        ' That lets the dialog open while WithModal's timer is still running.
        WithModal(Sub()
                      Press(frm, "F2")
                      For i As Integer = 1 To 20
                          Application.DoEvents()
                          Threading.Thread.Sleep(50)
                      Next
                  End Sub, Pick(0))
        Assert.Equal("11", frm.itemcdfm.Text)
    End Sub

    <Fact>
    Public Sub ItemLookup_EscKeepsTypedText()
        Session()
        Dim frm As OECustSmry = Open()
        frm.itemcdfm.Text = "77"
        ' Escape closes HelpFrm without setting sRetValue, so the box keeps the typed 77.
        WithModal(Sub() frm.h_itemcdfm.PerformClick(), Sub(f) Press(f, "Escape"))
        Assert.False(ModalLeftOpen)
        Assert.Equal("77", frm.itemcdfm.Text)
    End Sub

    <Fact>
    Public Sub CustomerLookup_FillsCustomerCodeAndDisablesPrint()
        Session()
        Dim frm As OECustSmry = Open()
        Show(frm)
        ' A double-click picks as Enter does.
        Assert.Equal("HelpFrm", WithModal(Sub() frm.h_acctcdfm.PerformClick(), DoubleClick(1)))
        Assert.Equal("C2", frm.acctcdfm.Text)
        ' Print was enabled by Show; after the customer code is set it is disabled.
        Assert.False(frm.cmdPrnt.Enabled)
    End Sub
End Class
