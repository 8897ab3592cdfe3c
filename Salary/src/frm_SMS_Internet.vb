''' <summary>
''' Edits the SMS_I_Setting table through three check boxes, a timer text box and the Z_SH1 control.
''' On load, L_data copies the first row into those controls. On save, S_Data writes them back with
''' a single UPDATE that has no WHERE clause, so every row of the table receives the same values.
''' Pressing Enter moves focus along a fixed chain that ends at the save button. Only a save with no
''' error sets DialogResult to Yes.
''' </summary>
Public Class frm_SMS_Internet
    Public TableCode As Int64
    Public TableName As String

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
        L_data()
    End Sub

    Private Sub frmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If S_Data() = True Then
            ' Setting DialogResult to a value other than None closes a form shown modally, so the
            ' form stays open when S_Data returns False.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim Ds1 As New DataSet
        ' A failed query ends the load silently, and the result table is read under the name "DB".
        If Mdl_DB_Open_Data(Me, Ds1, "Select * from SMS_I_Setting ", , "DB") = False Then Exit Sub
        With Ds1.Tables("DB")
            ' An empty table leaves every control at its designer default.
            If .Rows.Count = 0 Then Exit Sub
            ' When this changes the check box, CH_TIME_CheckedChanged also runs and enables or
            ' disables txtTime to match.
            CH_TIME.Checked = .Rows(0).Item("IS_Timer")
            txtTime.Text = .Rows(0).Item("Timer").ToString()
            CH_SEND.Checked = .Rows(0).Item("IS_I_Def")
            CH_GSM.Checked = .Rows(0).Item("IS_I_GSM")
            Z_SH1.z_ID = MDL_Null_Load(.Rows(0).Item("Code_IPn"))
        End With
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True)
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SQL As String = ""
        SQL = " Update SMS_I_Setting Set "
        ' Check boxes are stored as 1 or 0, and Val reads only the leading digits, so "12abc"
        ' saves 12 and empty text saves 0.
        SQL &= "IS_Timer=" & IIf(CH_TIME.Checked = True, 1, 0)
        SQL &= ",Timer=" & Val(txtTime.Text)
        SQL &= ",IS_I_Def=" & IIf(CH_SEND.Checked = True, 1, 0)
        SQL &= ",IS_I_GSM=" & IIf(CH_GSM.Checked = True, 1, 0)
        SQL &= ",Code_IPn=" & MDL_Null_Save(Val(Z_SH1.z_ID))
        If Mdl_DB_Sql_Command(Me, SQL, True) = False Then Exit Function
Fin:
        ' Execution reaches L0 only on an error. That path ends without a Return, as does the
        ' failed-command exit above, so the function returns False.
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True)
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTime.KeyPress, CH_TIME.KeyPress, CH_SEND.KeyPress, CH_GSM.KeyPress, Z_SH1.Z_KeyLost
        ' Only Enter is handled, and any other key passes through unchanged.
        If e.KeyChar = Chr(Keys.Enter) Then
            With sender
                If .name = CH_TIME.Name Then
                    MouseKeybord.Focus_(txtTime)
                ElseIf .name = txtTime.Name Then
                    MouseKeybord.Focus_(CH_SEND)
                ElseIf .name = CH_SEND.Name Then
                    MouseKeybord.Focus_(CH_GSM)
                ElseIf .name = CH_GSM.Name Then
                    MouseKeybord.Focus_(Z_SH1)
                ElseIf .name = Z_SH1.Name Then
                    MouseKeybord.Focus_(CmdSave)
                End If
            End With
        End If
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
txtTime.GotFocus

        Call Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
txtTime.LostFocus

        Call Mdl_LostFocus(sender, True)
    End Sub

    Private Sub CH_TIME_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CH_TIME.CheckedChanged
        ' The timer value can be edited only while the timer check box is ticked.
        txtTime.Enabled = CH_TIME.Checked
    End Sub
End Class
