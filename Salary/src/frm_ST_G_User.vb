''' <summary>
''' Builds and shows a user-operations report from optional filters. Each of five checkboxes enables
''' either a pair of from/to inputs (user codes, operation codes, dates, times) or a type combo, and
''' Enter moves focus through whichever inputs are enabled. On the report command, the checked
''' filters become AND clauses added to a base query on User_Opr. That query is saved as a view
''' under a temporary name, passed to a preview form, and afterwards a Del_Filde command is run with
''' the same name. Load sets the combo and date defaults that the report reads.
''' </summary>
Public Class frm_ST_G_User
#Region "Var"
    Public TableCode As Long
    Public TableName As String
#End Region

#Region "Close Form"
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub
#End Region

#Region "Timer for Help & Error"
    ''' <summary>
    ''' Hides the error tooltip on TxTCode1 and then stops the timer, so each enabling of the timer
    ''' gives one tick.
    ''' </summary>
    Private Sub timTool_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTool.Tick
        ToltError.Hide(TxTCode1)
        timTool.Enabled = False
    End Sub
#End Region

#Region "Form Load"
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdlsGraphic.Mdl_GraphicLoad(Me, Me.Name, 0)
        ' By default the first report type is selected and both dates are set to MeDate, so the
        ' date range covers one day.
        CMB_Report.SelectedIndex = 0 : Z_Date1.z_Text = MdlsPoblic.MeDate : Z_Date2.z_Text = MdlsPoblic.MeDate

    End Sub
#End Region

#Region "TextBox KeyPress"
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MaskedTextBox2.KeyPress, MaskedTextBox1.KeyPress, CMB_Report.KeyPress, TxTCode2.KeyPress, TxTCode1.KeyPress, Z_SH2.Z_KeyLost, Z_SH1.Z_KeyLost, Z_Date2.Z_KeyLost, Z_Date1.Z_KeyLost
        ' The code boxes pass each keystroke through MDL_Num_Adad before the Enter check below.
        If (sender.name = TxTCode1.Name OrElse sender.name = TxTCode2.Name) Then MouseKeybord.MDL_Num_Adad(e, "")
        ' Enter moves focus from a range's start box to its end box, and from the end box to the
        ' next checkbox, in the order user, code, date, time, type, then the report button.
        If e.KeyChar = ChrW(13) Then
            Select Case sender.Name
                Case Z_SH1.Name : Z_SH2.Focus()
                Case Z_SH2.Name : CHB_Delete.Focus()
                Case TxTCode1.Name : TxTCode2.Focus()
                Case TxTCode2.Name : CHB_Date.Focus()
                Case Z_Date1.Name : Z_Date2.Focus()
                Case Z_Date2.Name : CHB_Saat.Focus()
                Case MaskedTextBox1.Name : MaskedTextBox2.Focus()
                Case MaskedTextBox2.Name : CHB_Noe.Focus()
                Case CMB_Report.Name : CmdReport.Focus()
            End Select
        End If
    End Sub
#End Region

#Region "Gotfocus , lostfocus"
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxTCode2.GotFocus, TxTCode1.GotFocus
        MdlsGraphic.Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxTCode2.LostFocus, TxTCode1.LostFocus
        MdlsGraphic.Mdl_LostFocus(sender, True)
    End Sub
#End Region

#Region "CheckBox_CheckedChanged"
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CHB_Noe.CheckedChanged, CHB_Saat.CheckedChanged, CHB_Date.CheckedChanged, CHB_Delete.CheckedChanged, CHB_USER.CheckedChanged
        ' Each checkbox enables only its own inputs and labels. The report reads Checked, not
        ' Enabled, so any value left in a disabled input is ignored.
        Select Case sender.name
            Case CHB_USER.Name
                Z_SH1.Enabled = sender.Checked
                Z_SH2.Enabled = sender.Checked
                lblAz1.Enabled = sender.Checked
                lblTa1.Enabled = sender.Checked

            Case CHB_Delete.Name
                TxTCode1.Enabled = sender.Checked
                TxTCode2.Enabled = sender.Checked
                lblAzP.Enabled = sender.Checked
                lblTaP.Enabled = sender.Checked

            Case CHB_Date.Name
                Z_Date1.Enabled = sender.Checked
                Z_Date2.Enabled = sender.Checked
                lblAz2.Enabled = sender.Checked
                lblTa2.Enabled = sender.Checked

            Case CHB_Saat.Name
                MaskedTextBox1.Enabled = sender.Checked
                MaskedTextBox2.Enabled = sender.Checked
                lblAz3.Enabled = sender.Checked
                lblTa3.Enabled = sender.Checked

            Case CHB_Noe.Name
                CMB_Report.Enabled = sender.Checked

        End Select
    End Sub

    Private Sub CheckBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CHB_Noe.KeyPress, CHB_Saat.KeyPress, CHB_Date.KeyPress, CHB_Delete.KeyPress, CHB_USER.KeyPress
        ' Enter on a checkbox goes into its first input when that input is enabled, and otherwise
        ' skips to the next checkbox. The last checkbox falls through to CmdReport.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Select Case sender.Name
                Case CHB_USER.Name
                    If Z_SH1.Enabled = True Then : Z_SH1.Focus() : Else : CHB_Delete.Focus() : End If
                Case CHB_Delete.Name
                    If TxTCode1.Enabled = True Then : TxTCode1.Focus() : Else : CHB_Date.Focus() : End If
                Case CHB_Date.Name
                    If Z_Date1.Enabled = True Then : Z_Date1.Focus() : Else : CHB_Saat.Focus() : End If
                Case CHB_Saat.Name
                    If MaskedTextBox1.Enabled = True Then : MaskedTextBox1.Focus() : Else : CHB_Noe.Focus() : End If
                Case CHB_Noe.Name
                    If CMB_Report.Enabled = True Then : CMB_Report.Focus() : Else : CmdReport.Focus() : End If
            End Select
        End If
    End Sub
#End Region

#Region "CmdReport_Click"
    Public Sub CmdReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdReport.Click
        ' Every filter starts with " AND " so it can follow the base WHERE Code_User > 0. For
        ' example, users 3 to 7 plus type 2 gives " AND User_Opr.Code_User Between 3 AND 7  AND
        ' User_Opr.Noe_SU = 2".
        Dim sql As String = ""
        ' Val turns non-numeric text into 0, so only numbers reach the SQL for the code ranges.
        If CHB_USER.Checked Then sql += " AND User_Opr.Code_User Between " & Val(Z_SH1.z_ID) & _
            " AND " & Val(Z_SH2.z_ID) & " "
        If CHB_Delete.Checked Then sql += " AND User_Opr.Code_SU Between " & Val(TxTCode1.Text) & _
            " AND " & Val(TxTCode2.Text) & " "
        ' The dates are quoted as strings, with any single quote doubled.
        If CHB_Date.Checked Then sql += " AND DTF Between '" & Replace(Z_Date1.z_Text, "'", "''") & "' AND '" & Replace(Z_Date2.z_Text, "'", "''") & "' "
        ' Style 14 formats the time as hh:mi:ss:mmm, and varchar(5) keeps only hh:mi, which is
        ' compared as a string with the masked text.
        If CHB_Saat.Checked Then sql += " AND CONVERT(varchar(5), Time_SU, 14) Between '" & MaskedTextBox1.Text & _
            "' AND '" & MaskedTextBox2.Text & "' "
        ' The combo's index is used directly as the Noe_SU value, so the item order must match the
        ' stored codes.
        If CHB_Noe.Checked Then sql += " AND User_Opr.Noe_SU = " & CMB_Report.SelectedIndex

        Dim Name_Table As String = Mdls_Zaldelor.Mdl_TMP_Name("ST_Rpt_", False)
        ' The view is created only when the call comes from the button. Any other sender reuses
        ' the name without creating anything.
        If sender.name = CmdReport.Name Then
            ' If creating the view fails, the method exits before the preview opens.
            If Not MdlsDataBank.Mdl_DB_Sql_Command(Me, " Create View " & Name_Table & " AS SELECT * " & "From User_Opr Where Code_User > 0 " & (sql), True, "") Then
                Exit Sub
            End If
        End If
        Call Mdls_Zaldelor.MDL_Form_Load(Me, New frm_Prv(frm_Prv.Zen_Noe_Prv.zn_P_Users, "گزارش كاربران", Name_Table, Nothing), Nothing, Nothing, False, True)
        ' Runs after MDL_Form_Load returns, using the same temporary name.
        Call MdlsDataBank.Mdl_DB_Sql_Command(Me, " Del_Filde " & Name_Table, True, "")
    End Sub
#End Region

End Class
