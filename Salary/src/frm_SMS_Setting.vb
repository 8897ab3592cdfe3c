' Shows the one stored row of SMS settings in check boxes, text boxes and combo boxes when the
' form loads, and writes every control back with a single UPDATE when Save is pressed. L_data maps
' table columns to controls and S_Data maps the same controls back to the same columns, so any
' change to one mapping must be matched in the other, including the one-based port offset.
' Pressing Enter moves focus through a fixed chain of controls that ends on the Save button.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports System.Environment
Imports System.Object
Public Class frm_SMS_Setting
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Applies the shared graphic setup first, then fills the controls from the database.
    ''' </summary>
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '-------------------------------------------------------------------------------
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
        '-------------------------------------------------------------------------------
        Call L_data()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '-------------------------------------------------------------------------------
        Call Mdl_FrmClosing(Me, Nothing)
        '-------------------------------------------------------------------------------
    End Sub

    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        '-------------------------------------------------------------------------------
        Me.Close()
        '-------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Sets DialogResult only when S_Data reports success; a failed save leaves the form open with
    ''' the user's edits intact.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        '-------------------------------------------------------------------------------
        If S_Data() = True Then
            ' A form opened with ShowDialog closes on this assignment, and the caller gets Yes as
            ' the sign that the settings were written.
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
        '-------------------------------------------------------------------------------
    End Sub

    Sub L_data()
        On Error GoTo L0
        '================================================================================
        Dim ds As New DataSet
        ' If the query helper reports failure, the sub returns and the controls keep their
        ' designer defaults.
        If MDL_DB_Open_Data(Me, ds, "Select * from SMS_Setting ", Nothing, "DB") = False Then Exit Sub
        '================================================================================
        Dim dt As DataTable = ds.Tables("DB")
        ' With an empty table nothing is loaded; only the first row is read and any further rows
        ' are ignored.
        If dt.Rows.Count = 0 Then Exit Sub
        '================================================================================
        CH_Del_New.Checked = dt.Rows(0)("AutoDeleteNewSMS")
        CH_Del_Report.Checked = dt.Rows(0)("AutoDeleteAllReport")
        Ch_Delivery.Checked = dt.Rows(0)("RequestDeliveryReport")
        txtError.Text = dt.Rows(0)("M_Error").ToString
        txtPinCode.Text = dt.Rows(0)("PINCode").ToString
        txtSpace.Text = dt.Rows(0)("SendInterval").ToString
        txtTime.Text = dt.Rows(0)("SendTimeout").ToString
        txtTray.Text = dt.Rows(0)("RetryTimes").ToString
        txtSpeed.Text = dt.Rows(0)("Parameter").ToString
        ' Combo boxes store their position rather than their text, so a stored value outside the
        ' item range raises an error and stops loading the remaining controls.
        CM_Noe.SelectedIndex = dt.Rows(0)("CM_ConnectionMode")
        CM_Protokol.SelectedIndex = dt.Rows(0)("CM_Protocol")
        ' CM_Port is stored one-based: a stored 3 selects index 2, the third item, and a stored 0
        ' gives -1, which clears the selection.
        CM_Port.SelectedIndex = dt.Rows(0)("CM_Port") - 1
        CM_Time.SelectedIndex = dt.Rows(0)("CM_SMSValidity")
        '--------------------------------------------------------------------------------
        dt = Nothing : ds = Nothing
        Exit Sub
L0:     '-------------------------------------------------------------------------------
        ' Load errors are reported under a caption built from "L_Data_" and the form title.
        Call E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text)
        '-------------------------------------------------------------------------------
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        '================================================================================
        Dim Sql_Str As String = ""
        ' The UPDATE has no WHERE clause, so it writes the same values into every row of
        ' SMS_Setting.
        Sql_Str = " Update SMS_Setting Set "
        ' IIf turns each check box into 1 or 0 for the bit columns.
        Sql_Str &= "AutoDeleteNewSMS=" & IIf(CH_Del_New.Checked = True, 1, 0)
        Sql_Str &= ",AutoDeleteAllReport=" & IIf(CH_Del_Report.Checked = True, 1, 0)
        Sql_Str &= ",RequestDeliveryReport=" & IIf(Ch_Delivery.Checked = True, 1, 0)
        ' Val reads only the leading number, so "12abc" stores 12 and an empty box stores 0, and
        ' no text from these boxes reaches the SQL.
        Sql_Str &= ",M_Error=" & Val(txtError.Text)
        ' The PIN is the only quoted string; each single quote is doubled, so a'b is sent as
        ' 'a''b'.
        Sql_Str &= ",PINCode='" & Replace(txtPinCode.Text, "'", "''") & "'"
        Sql_Str &= ",SendInterval=" & Val(txtSpace.Text)
        Sql_Str &= ",SendTimeout=" & Val(txtTime.Text)
        Sql_Str &= ",RetryTimes=" & Val(txtTray.Text)
        Sql_Str &= ",Parameter=" & Val(txtSpeed.Text)
        ' With no item selected, SelectedIndex is -1, and that -1 is stored.
        Sql_Str &= ",CM_ConnectionMode=" & CM_Noe.SelectedIndex
        Sql_Str &= ",CM_Protocol=" & CM_Protokol.SelectedIndex
        ' The +1 undoes the -1 applied in L_data, so index 2 is saved as 3.
        Sql_Str &= ",CM_Port=" & CM_Port.SelectedIndex + 1
        Sql_Str &= ",CM_SMSValidity=" & CM_Time.SelectedIndex

        '--------------------------------------------------------------------------------
        If MDL_DB_Sql_Command(Me, Sql_Str, True) = False Then Return False
        '--------------------------------------------------------------------------------
        Return True
        '-------------------------------------------------------------------------------
L0:     '-------------------------------------------------------------------------------
        ' Returning False means CmdSave_Click leaves DialogResult unchanged.
        Call E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
        Return False
        '-------------------------------------------------------------------------------
    End Function

    ''' <summary>
    ''' Acts only on Enter (Chr 13). Focus runs txtTime, txtSpace, txtTray, txtError, the three
    ''' check boxes, the four combo boxes, txtSpeed, txtPinCode, then CmdSave. The sender is matched
    ''' by its Name through late binding.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CH_Del_New.KeyPress, Ch_Delivery.KeyPress, CM_Noe.KeyPress, CM_Port.KeyPress, CM_Protokol.KeyPress, CM_Time.KeyPress, CH_Del_Report.KeyPress, txtSpeed.KeyPress, txtPinCode.KeyPress, txtTime.KeyPress, txtTray.KeyPress, txtError.KeyPress, txtSpace.KeyPress
        '-------------------------------------------------------------------------------
        If e.KeyChar <> Chr(13) Then Exit Sub
        '-------------------------------------------------------------------------------
        Select Case sender.name
            Case txtTime.Name
                Call MouseKeybord.Focus_(txtSpace)
            Case txtSpace.Name
                Call MouseKeybord.Focus_(txtTray)
            Case txtTray.Name
                Call MouseKeybord.Focus_(txtError)
            Case txtError.Name
                Call MouseKeybord.Focus_(CH_Del_New)
            Case CH_Del_New.Name
                Call MouseKeybord.Focus_(CH_Del_Report)
            Case CH_Del_Report.Name
                Call MouseKeybord.Focus_(Ch_Delivery)
            Case Ch_Delivery.Name
                Call MouseKeybord.Focus_(CM_Noe)
            Case CM_Noe.Name
                Call MouseKeybord.Focus_(CM_Protokol)
            Case CM_Protokol.Name
                Call MouseKeybord.Focus_(CM_Port)
            Case CM_Port.Name
                Call MouseKeybord.Focus_(CM_Time)
            Case CM_Time.Name
                Call MouseKeybord.Focus_(txtSpeed)
            Case txtSpeed.Name
                Call MouseKeybord.Focus_(txtPinCode)
            Case txtPinCode.Name
                Call MouseKeybord.Focus_(CmdSave)
        End Select
        '-------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Covers only the five text boxes listed here and passes True to the shared helper;
    ''' TextBox_LostFocus below handles the same five boxes.
    ''' </summary>
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtError.GotFocus, txtPinCode.GotFocus, txtTime.GotFocus, txtSpeed.GotFocus, txtSpace.GotFocus
        '-------------------------------------------------------------------------------
        Call Mdl_GotFocus(sender, True)
        '-------------------------------------------------------------------------------
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtError.LostFocus, txtPinCode.LostFocus, txtTime.LostFocus, txtSpeed.LostFocus, txtSpace.LostFocus
        '-------------------------------------------------------------------------------
        Call Mdl_LostFocus(sender, True)
        '-------------------------------------------------------------------------------
    End Sub
End Class
