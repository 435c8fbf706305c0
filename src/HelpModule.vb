''' <summary>
''' Pick lists of the screens' code boxes.
''' </summary>
Public Module HelpModule
    ''' <summary>
    ''' Lists the rows of sHelpCode ("itemcode" items, "acctcode" customer accounts), restricted
    ''' by sCondition when it is not empty, and returns sRetColumn of the row picked, or
    ''' sCurValue when none is.
    ''' </summary>
    Public Function HelpShow(ByVal sHelpCode As String, ByVal sFormName As String, ByVal sCurValue As String, ByVal sRetColumn As String, ByVal sCondition As String) As String
        Dim mQuery As String = ""
        Select Case sHelpCode
            Case "itemcode"
                mQuery = "select itemcode,itemdesc from icitems "
            Case "acctcode"
                mQuery = "select acctcode,acctdesc from glaccts "
        End Select
        If Len(Trim(sCondition)) <> 0 Then
            mQuery = mQuery + "where " & sCondition & " "
        End If
        mQuery = mQuery + "order by 1"

        Dim frm As New HelpFrm
        With frm
            .Text = sHelpCode
            .sRetColumn = sRetColumn
            .sRetValue = sCurValue
            .DataGridView1.DataSource = DBFunctions.getdata(DBFunctions.dsnCompType, DBFunctions.dsnCompStr, mQuery)
            .ShowDialog()
            HelpShow = .sRetValue
            .Dispose()
        End With
    End Function
End Module
