''' <summary>
''' Pick list of HelpModule.HelpShow. Double-click or Enter on a row takes its sRetColumn
''' value; Esc or closing keeps sRetValue as it was.
''' </summary>
Public Class HelpFrm
    Public sRetColumn As String
    Public sRetValue As String

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Enter
                If DataGridView1.CurrentRow IsNot Nothing Then
                    PickRow(DataGridView1.CurrentRow.Index)
                End If
                Return True
            Case Keys.Escape
                Me.Close()
                Return True
        End Select
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If e.RowIndex >= 0 Then
            PickRow(e.RowIndex)
        End If
    End Sub

    Private Sub PickRow(ByVal iRow As Integer)
        sRetValue = DataGridView1.Rows(iRow).Cells(sRetColumn).Value.ToString
        Me.Close()
    End Sub
End Class
