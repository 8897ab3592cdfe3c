''' <summary>
''' Edits one ST_Taghvim calendar entry, keyed by ID_STG, through a dialog. On load, a TableCode
''' above zero pulls the row into the controls via L_data and sets EditMode. CmdSave_Click then
''' checks the text and looks for a duplicate date. S_Data then writes the row, choosing Update or
''' Insert by EditMode. Dates are shown with a fixed year of 1999 but stored without it, so the year
''' is added on load and removed on save. Enter moves focus through the fields in a fixed order.
''' </summary>
Public Class frm_ST_Taghvim
    Public TableCode As Long
    Public TableName As String
    Private EditMode As Boolean = False

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    ''' <summary>
    ''' One-shot timer: it hides the tooltip on cmb_Noe and then turns itself off until enabled
    ''' again.
    ''' </summary>
    Private Sub timTool_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timTool.Tick
        ToltError.Hide(cmb_Noe)
        timTool.Enabled = False
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        cmb_Noe.SelectedIndex = 0
        cmb_Tatil.SelectedIndex = 0
        ' A new entry gets year 1999 plus the part of MeDate from its fifth character on.
        If TableName = "" Then TableName = "1999" & Mid(MeDate, 5)
        Z_Date1.z_Text = TableName
        ' Only a positive code loads a stored row; otherwise the form stays in insert mode.
        If TableCode > 0 Then L_data()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If txtMatn.Text = "" Then
            E_Error.EmptyError(txtMatn, Label4.Text, "")
            Exit Sub
        End If
        ' Looks for another row of the same type with the same month/day. For a new entry
        ' Val(TableCode) is 0, so every stored row is compared. A non-empty result is treated as a
        ' duplicate.
        Dim Err As String = MDL_DB_Find_Data(Me, "Select Matn From ST_Taghvim Where ID_STG <> " & Val(TableCode) & " AND Noe_STG =" & cmb_Noe.SelectedIndex & " And Date_STG ='" & Mid(Z_Date1.z_Text, 6) & "'")
        If Err <> "" Then
            E_Error.MDL_MsgBox("اين تاريخ قبلا ذخيره شده است" & vbCrLf & Err, 0, "", 0)
            Exit Sub
        End If

        S_Data()
        cmb_Noe.Focus()
    End Sub

    Public Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        If Not Mdl_DB_Open_Data(Me, DS, "Select * from ST_Taghvim Where ID_STG = " & TableCode, Nothing, "DB") Then
            Exit Sub
        End If

        Dim dt As DataTable = DS.Tables("DB")
        If dt.Rows.Count = 0 Then
            Exit Sub
        End If

        ' Set before the fields are filled so that a later save updates this ID instead of
        ' inserting.
        EditMode = True
        cmb_Noe.SelectedIndex = dt.Rows(0).Item("Noe_STG")
        ' Date_STG holds only month/day, so the display year is put back in front.
        Z_Date1.z_Text = "1999/" & dt.Rows(0).Item("Date_STG").ToString
        cmb_Tatil.SelectedIndex = dt.Rows(0).Item("Noe_Tatil")
        txtMatn.Text = dt.Rows(0).Item("Matn").ToString

        dt = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Sql_order As String = ""
        If EditMode Then
            Sql_order = " Update ST_Taghvim Set "
            Sql_order &= " Noe_STG = " & Val(cmb_Noe.SelectedIndex)
            ' Mid from position 6 drops the five-character "1999/" prefix; for "1999/03/15" it
            ' stores "03/15".
            Sql_order &= ",Date_STG = '" & Mid(Z_Date1.z_Text, 6) & "'"
            Sql_order &= ",Noe_Tatil = " & Val(cmb_Tatil.SelectedIndex)
            ' Single quotes in the text are doubled so they stay inside the SQL string literal.
            Sql_order &= ",Matn = '" & Replace(txtMatn.Text.Trim, "'", "''") & "'"
            Sql_order &= ",Name_Noe_STG = '" & cmb_Noe.Text & "'"
            Sql_order &= ",Name_Noe_Tatil = '" & cmb_Tatil.Text & "'"
            Sql_order &= " Where ID_STG =" & TableCode
        Else
            Sql_order = "Insert into ST_Taghvim(Noe_STG,Date_STG,Noe_Tatil,Matn,Name_Noe_STG,Name_Noe_Tatil) values(" & Val(cmb_Noe.SelectedIndex)
            Sql_order &= ",'" & Mid(Z_Date1.z_Text, 6) & "' "
            Sql_order &= "," & Val(cmb_Tatil.SelectedIndex) & " "
            Sql_order &= ",'" & Replace(txtMatn.Text.Trim, "'", "''") & "' "
            Sql_order &= ",'" & cmb_Noe.Text & "' "
            Sql_order &= ",'" & cmb_Tatil.Text & "' "
            Sql_order &= ")"
        End If
        If Mdl_DB_Sql_Command(Me, Sql_order, True, "") = False Then
            Exit Function
        End If
        ' Yes tells the caller that the row was written.
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtMatn.KeyPress, cmb_Noe.KeyPress, Z_Date1.Z_KeyLost, cmb_Tatil.KeyPress

        ' Enter moves cmb_Noe to Z_Date1 to cmb_Tatil to txtMatn; txtMatn has no case, so Enter
        ' there does nothing.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.Name
            Case cmb_Noe.Name : Z_Date1.Focus()
            Case Z_Date1.Name : cmb_Tatil.Focus()
            Case cmb_Tatil.Name : txtMatn.Focus()
        End Select


    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub


End Class
