' Edits one row of SMS_I_Panel. On load it either fills the boxes from the row whose Code_IPn
' equals TableCode and switches to update mode, or asks the module helper for a new code. The save
' button checks the four boxes, then S_Data builds an UPDATE or INSERT string. The password is
' stored encrypted under a fixed key, while Pass_IPn gets a fresh NEWID(). Callers set TableCode
' before showing the form, and a value of zero or less means a new record.
Imports System.Data.SqlClient
Public Class frm_SMS_Panel
    Public TableCode As Long
    Public TableName As String
    ''' <summary>
    ''' Set only by L_data after a row is found, so a TableCode with no matching row still saves as
    ''' an insert.
    ''' </summary>
    Dim EditMode As Boolean = False
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        If TableCode > 0 Then
            L_data()
        Else
            Me.txtCode.Text = Mdl_DB_Max_Data(Me, "SMS_I_Panel", "Code_IPn", 1)
        End If
    End Sub
    Public Sub CmdSave_Click(sender As System.Object, e As System.EventArgs) Handles CmdSave.Click
        ' Val reads leading digits, so "12a" passes as 12 while a blank box or "abc" gives 0 and
        ' is rejected. The checks run in box order and stop at the first empty box.
        If Val(txtCode.Text) < 1 Then
            E_Error.EmptyError(txtCode, Label1.Text, "")
        ElseIf txtName.Text = "" Then
            E_Error.EmptyError(txtName, Label2.Text, "")
        ElseIf txtUser.Text = "" Then
            E_Error.EmptyError(txtUser, Label3.Text, "")
        ElseIf txtPass.Text = "" Then
            E_Error.EmptyError(txtPass, Label4.Text, "")
        Else
            S_Data()
            txtCode.Focus()
        End If
    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim DtView As New DataSet
        If Not Mdl_DB_Open_Data(Me, DtView, "Select * from SMS_I_Panel Where Code_IPn = " & TableCode, Nothing, "DB") Then Exit Sub
        With DtView.Tables("DB")
            If .Rows.Count = 0 Then
                Exit Sub
            End If
            EditMode = True
            txtCode.Text = .Rows(0).Item(0).ToString
            txtName.Text = .Rows(0).Item(1).ToString
            txtUser.Text = .Rows(0).Item(2).ToString
            ' Position 3 holds the NEWID() value written on save, so the encrypted password is
            ' read from position 4 and decrypted with the same key S_Data uses.
            txtPass.Text = Mdl_DecryptStr(.Rows(0).Item(4).ToString, "ENCRYPTION_KEY_PLACEHOLDER")
        End With
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim strComand As String = ""
        If EditMode = True Then
            strComand = " Update SMS_I_Panel Set "
            ' Code_IPn can change here because the row is matched by TableCode, the code it was
            ' loaded with.
            strComand = strComand + "Code_IPn = " & Val(txtCode.Text)
            strComand = strComand + ",Name_IPn = '" & txtName.Text.Trim.Replace("'", "''") & "'"
            strComand = strComand + ",User_IPn = '" & txtUser.Text.Trim.Replace("'", "''") & "'"
            strComand = strComand + ",Pass_IPn= " & "NEWID()"
            strComand = strComand + ",Gid_IPN  = '" & Mdl_EncryptStr(txtPass.Text.Trim, "ENCRYPTION_KEY_PLACEHOLDER").Replace("'", "''") & "'"
            strComand = strComand + ",BGN =  1"
            strComand = strComand + " Where Code_IPn =" & TableCode
        Else
            ' Values are given by position with no column list, so their order must match the
            ' table's columns and the indices read in L_data.
            strComand = "Insert into SMS_I_Panel values("
            strComand = strComand & Val(txtCode.Text)
            strComand = strComand + ",'" & txtName.Text.Trim.Replace("'", "''") & "'"
            strComand = strComand + ",'" & txtUser.Text.Trim.Replace("'", "''") & "'"
            strComand = strComand + ",NEWID()"
            strComand = strComand + ",'" & Mdl_EncryptStr(txtPass.Text.Trim, "ENCRYPTION_KEY_PLACEHOLDER").Replace("'", "''") & "'"
            strComand = strComand + ",1)"
        End If
        ' On failure the function leaves with its default False and the form stays open. On
        ' success, Return True leaves before the L0 handler is reached.
        If Not Mdl_DB_Sql_Command(Me, strComand, True, "") Then Exit Function
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
    ''' <summary>
    ''' Runs once to hide the error tooltip on txtCode, then disables itself until something enables
    ''' it again.
    ''' </summary>
    Private Sub timTool_Tick(sender As System.Object, e As System.EventArgs) Handles timTool.Tick
        ToltError.Hide(txtCode)
        timTool.Enabled = False
    End Sub
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCode.KeyPress, txtName.KeyPress, txtUser.KeyPress, txtPass.KeyPress
        Select Case sender.Name

            Case txtCode.Name
                MouseKeybord.MDL_Num_Adad(e, "")
        End Select
        ' Enter moves focus from code to name to user to password to the save button, the same
        ' order the save checks use.
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name

                Case txtCode.Name
                    txtName.Focus()
                Case txtName.Name
                    txtUser.Focus()
                Case txtUser.Name
                    txtPass.Focus()
                Case txtPass.Name
                    CmdSave.Focus()

            End Select

        End If
    End Sub
    Private Sub TextBox_GotFocus(sender As Object, e As EventArgs) Handles txtCode.GotFocus, txtName.GotFocus, txtUser.GotFocus, txtPass.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(sender As Object, e As EventArgs) Handles txtCode.LostFocus, txtName.LostFocus, txtUser.LostFocus, txtPass.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub
End Class
