''' <summary>
''' The search window that HelpModule.HelpShow opens. It lists the rows of sHelpRSet, narrows them
''' to those whose column sHelpColName holds the typed text, and on Enter or a double-click sets
''' sHelpSele and sHelpText from the current row. Esc or closing the window picks nothing.
''' </summary>
Public Class FindWind
    Dim dvHelpData As DataView

    Private Sub FindWind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim colWidths() As String
        Dim counter As Integer
        Me.Text = sHelpCapt
        dvHelpData = getdata(dsnCompType, dsnCompStr, sHelpRSet).DefaultView
        GridFind.DataSource = dvHelpData
        ' The widths are percentages of the grid's width, taken in the order of the columns.
        colWidths = Split(sHelpColWidth, ",")
        For counter = 0 To Math.Min(colWidths.Length, GridFind.Columns.Count) - 1
            If Val(colWidths(counter)) > 0 Then
                GridFind.Columns(counter).Width = GridFind.Width * Val(colWidths(counter)) / 100
            End If
        Next
        ' The row holding the caller's current value is made current when there is one.
        For counter = 0 To GridFind.Rows.Count - 1
            If sHelpCol < GridFind.Columns.Count AndAlso Trim(GridFind.Rows(counter).Cells(sHelpCol).Value & "") = Trim(sHelpCurrValu & "") Then
                GridFind.CurrentCell = GridFind.Rows(counter).Cells(sHelpCol)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The typed text is matched by a RowFilter, not by SQL. Quotes are doubled and the wildcard
    ''' characters are bracketed, so they match themselves.
    ''' </summary>
    Private Sub FindStr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindStr.TextChanged
        Dim findText As New System.Text.StringBuilder
        For Each findChar As Char In FindStr.Text
            Select Case findChar
                Case "'"c
                    findText.Append("''")
                Case "*"c, "%"c, "["c, "]"c
                    findText.Append("[" & findChar & "]")
                Case Else
                    findText.Append(findChar)
            End Select
        Next
        dvHelpData.RowFilter = "Convert([" & sHelpColName & "], 'System.String') like '%" & findText.ToString() & "%'"
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.Enter
                PickRow()
                Return True
            Case Keys.Escape
                Me.Close()
                Return True
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    Private Sub GridFind_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridFind.CellDoubleClick
        If e.RowIndex >= 0 Then
            PickRow()
        End If
    End Sub

    ''' <summary>
    ''' The value comes from column sHelpRetuCol when HelpShow was given one, else from column
    ''' sHelpCol.
    ''' </summary>
    Private Sub PickRow()
        If GridFind.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim pickedRow As DataRowView = GridFind.CurrentRow.DataBoundItem
        sHelpSele = True
        If Len(Trim(sHelpRetuCol)) > 0 Then
            sHelpText = pickedRow.Item(sHelpRetuCol) & ""
        Else
            sHelpText = pickedRow.Item(sHelpCol) & ""
        End If
        Me.Close()
    End Sub
End Class
