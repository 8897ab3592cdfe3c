''' <summary>
''' A lookup dialog that lists a table's rows in a grid, filters them by a text search, and lets the
''' user pick, add, edit or delete one. The caller fills the public fields (table, ID column, name
''' column, select list, extra filter, caption) before showing it, and each search-text change
''' builds a query from them and reloads the grid through SMA. Grid column 1 holds the row's code:
''' selecting stores it in Code_Select and returns DialogResult.Yes. New and edit pass the same
''' fields to frm_New_Select and reload the grid after a Yes result. Keys typed in the grid are
''' forwarded to the search box, so the user can filter without leaving the grid.
''' </summary>
Public Class frm_Select

    Public Name_Fild As String, Name_ID As String, Me_Caption As String, Name_Name As String, MeName As String, x_SQL_Filter As String
    Public SQL_Select As String

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Hides the error tooltip on TextBox1, then disables the timer so it fires once per start.
    ''' </summary>
    Private Sub timTool_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTool.Tick
        ToltError.Hide(TextBox1)
        timTool.Enabled = False
    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
        Me.Text = Replace(Me_Caption, ":", "")
        ' The box is empty on load, so the pattern is '%%' and the grid starts with every row that
        ' passes x_SQL_Filter.
        Call TextBox_TextChanged(TextBox1, Nothing)
        SendKeys.Send("{DOWN}")
        SendKeys.Send("{UP}")
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If e.KeyChar <> Chr(13) Then Exit Sub
        DGW.Focus()
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        Call Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        Call Mdl_LostFocus(sender, True)
    End Sub

    Private Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' x_SQL_Filter is appended straight after the LIKE clause, so it must be empty or begin
        ' with a connector such as "And". Single quotes in the search text are doubled, e.g.
        ' O'Neil becomes Like '%O''Neil%'.
        Call SMA("Select ROW_NUMBER() OVER(ORDER BY " & Name_ID & ") as 'radif', " & SQL_Select & " From " & Name_Fild & " Where " & Name_Name & " Like '%" & Replace(TextBox1.Text, "'", "''") & "%' " & x_SQL_Filter & " Order By " & Name_ID)
    End Sub

    Public Sub SMA(ByVal Sql_str As String)
        ' If the load reports failure, the column layout below is skipped.
        If Not Mdl_DB_SMA(Me, DGW, Sql_str, -1, -1) Then Exit Sub
        With DGW
            .Columns(0).HeaderText = "رديف"
            ' Widths are 10%, 20% and 60% of the grid, e.g. a 500-pixel grid gives 50, 100 and
            ' 300.
            .Columns(0).Width = .Width * 0.1
            .Columns(1).Width = .Width * 0.2
            .Columns(2).Width = .Width * 0.6
        End With
    End Sub

    Public Sub CmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        If DGW.Rows.Count < 1 Then Exit Sub
        If DGW.CurrentRow.Cells(1).Value = Nothing Then Exit Sub
        Code_Select = Val(DGW.CurrentRow.Cells(1).Value)
        Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub

    Private Sub DGW_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGW.KeyDown
        ' Clearing the box raises TextChanged, which reloads the unfiltered list.
        If e.KeyCode = Keys.Delete Then TextBox1.Clear()
        If e.KeyCode = Keys.Enter Then
            ' Ctrl+Enter always selects. Plain Enter selects only when the select button is
            ' visible, otherwise it opens the edit dialog.
            If e.Control Then
                Call CmdSelect_Click(CmdSelect, Nothing)
            Else
                If CmdSelect.Visible Then
                    Call CmdSelect_Click(CmdSelect, Nothing)
                Else
                    Call CmdEdit_Click(CmdEdit, Nothing)
                End If
            End If
        End If
    End Sub

    Private Sub DGW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGW.KeyPress
        ' Backspace drops the last search character, and letters or digits are appended; each
        ' change re-runs the query.
        If e.KeyChar = Chr(8) AndAlso Len(TextBox1.Text) > 0 Then TextBox1.Text = Mid(TextBox1.Text, 1, Len(TextBox1.Text) - 1)
        If Char.IsLetterOrDigit(e.KeyChar) Then TextBox1.Text &= e.KeyChar.ToString
    End Sub

    Public Sub CmdNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        Dim New_Sel As Object = New frm_New_Select
        New_Sel.Name_Fild = Name_Fild
        New_Sel.Name_ID = Name_ID
        New_Sel.Name_Name = Name_Name
        New_Sel.me_Caption = Me_Caption
        New_Sel.MeName = MeName
        ' A Nothing Code_Data marks a new record, while CmdEdit_Click passes the current row's
        ' code.
        New_Sel.Code_Data = Nothing
        If New_Sel.ShowDialog = Windows.Forms.DialogResult.Yes Then
            Call TextBox_TextChanged(TextBox1, Nothing)
        End If
        New_Sel.Dispose()
    End Sub

    Public Sub CmdEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        If DGW.RowCount = 0 Then Exit Sub
        Dim New_Sel As Object = New frm_New_Select
        New_Sel.Name_Fild = Name_Fild
        New_Sel.Name_ID = Name_ID
        New_Sel.Name_Name = Name_Name
        New_Sel.me_Caption = Me_Caption
        New_Sel.MeName = MeName
        New_Sel.Code_Data = Val(DGW.CurrentRow.Cells(1).Value)
        If New_Sel.ShowDialog = Windows.Forms.DialogResult.Yes Then
            Call TextBox_TextChanged(TextBox1, Nothing)
        End If
        New_Sel.Dispose()
    End Sub

    Public Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If DGW.RowCount = 0 Then Exit Sub
        ' The refresh runs only when the delete helper returns True.
        If Mdl_MsgBox_Delete(Me, Name_Fild, Name_ID, Val(DGW.CurrentRow.Cells(1).Value), "", "", True) Then
            Call TextBox_TextChanged(TextBox1, Nothing)
        End If
    End Sub
End Class
