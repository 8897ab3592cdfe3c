' Edits the backup settings held in the Setting table through a dialog form. Loading copies the
' first row into the directory box, four check boxes and the password pair, decrypting the stored
' password with the Encript_Back key. Saving validates the inputs, writes every field back in one
' Update statement that re-encrypts the password, calls MDL_Back_UP_Setting, and then sets a Yes
' dialog result. Pressing Enter moves focus through the fields in a fixed order that ends on the
' save button.
Imports RALVELIN.Public
Imports RALVELIN.Data
Imports RALVELIN.Error
Imports mCoreLib
Imports System.Windows.Forms
Imports Salary.MdlsLock


Public Class frm_ST_Back_UP_Setting
    Public TableName As String
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        Call L_data()
    End Sub
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If txt_Dir.Text = vbNullString Then
            E_Error.EmptyError(txt_Dir, "مسير پشتيبان گيري", "")
            Exit Sub
        End If
        ' The folder existence check applies only when IS_Server is true; otherwise any non-empty
        ' path passes. And does not short-circuit, so DirectoryExists runs either way.
        If IS_Server And My.Computer.FileSystem.DirectoryExists(txt_Dir.Text) = False Then
            E_Error.MDL_MsgBox("مسير پشتيبان گيري صحيح نمي باشد", 0, "", 0)
            Call Focus_(txt_Dir)
            Exit Sub
        End If
        ' The password pair is checked only while encryption is on, but S_Data writes Back_Pass
        ' whether or not it is.
        If Che_Enc.Checked = True Then
            If txtPass1.Text = vbNullString Then
                E_Error.EmptyError(txtPass1, "رمز عبور", "")
                Exit Sub
            ElseIf txtPass1.Text <> txtPass2.Text Then
                E_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد", 0, "", 0)
                Call Focus_(txtPass1)
                Exit Sub
            End If
        End If
        ' Setting DialogResult closes a form shown with ShowDialog and reports Yes to its caller.
        ' When S_Data returns False, the form stays open.
        If S_Data() = True Then Me.DialogResult = Windows.Forms.DialogResult.Yes
    End Sub
    Public Sub L_data()
        On Error GoTo L0
        Dim DtS As New DataSet
        ' A False result means the query failed. The controls then keep their designer values, as
        ' they also do when the table has no rows.
        If Mdl_DB_Open_Data(Me, DtS, "Select * from Setting ", Nothing, "DB") = False Then Exit Sub
        Dim dt As DataTable = DtS.Tables("DB")
        If dt.Rows.Count = 0 Then Exit Sub
        ' Only row 0 is read, so the table is treated as holding a single settings row.
        txt_Dir.Text = MDL_Null_Load(dt.Rows(0)("Back_Dir").ToString)
        Che_Auto.Checked = MDL_Null_Load(dt.Rows(0)("Back_Auto"))
        Che_Sub.Checked = MDL_Null_Load(dt.Rows(0)("Back_Sub"))
        Che_Client.Checked = MDL_Null_Load(dt.Rows(0)("Back_Client"))
        Che_Enc.Checked = MDL_Null_Load(dt.Rows(0)("Back_Enc"))
        ' The password is decrypted with the same Encript_Back key that S_Data encrypts with. The
        ' confirmation box gets the same text so that saving without changes passes the match
        ' check.
        txtPass1.Text = Mdl_DecryptStr(MDL_Null_Load(dt.Rows(0)("Back_Pass").ToString), Encript_Back)
        txtPass2.Text = txtPass1.Text
        dt = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Str_Up As String = ""
        Str_Up = " Update Setting Set "
        ' Single quotes are doubled so that a path containing an apostrophe stays one SQL string
        ' literal.
        Str_Up &= "Back_Dir = '" & Replace(txt_Dir.Text, "'", "''") & "'"
        ' CheckState is concatenated as its integer value: 0 for unchecked, 1 for checked.
        Str_Up &= ",Back_Auto = " & Che_Auto.CheckState
        Str_Up &= ",Back_Sub = " & Che_Sub.CheckState
        Str_Up &= ",Back_Client = " & Che_Client.CheckState
        Str_Up &= ",Back_Enc = " & Che_Enc.CheckState
        Str_Up &= ",Back_Pass ='" & Replace(Mdl_EncryptStr(txtPass1.Text, Encript_Back), "'", "''") & "'"
        ' The statement has no WHERE clause, so every row of Setting receives these values. On
        ' failure the function returns its default False.
        If Mdl_DB_Sql_Command(Me, Str_Up, True, "") = False Then Exit Function

        Call MDL_Back_UP_Setting()
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles Che_Client.KeyPress, Che_Auto.KeyPress, Che_Enc.KeyPress, Che_Sub.KeyPress, txt_Dir.KeyPress, txtPass1.KeyPress, txtPass2.KeyPress
        ' Only Enter is handled. The chain runs txt_Dir, Che_Auto, Che_Client, Che_Sub, Che_Enc,
        ' txtPass1, txtPass2 and then CmdSave.
        If e.KeyChar <> vbCr Then Exit Sub
        Select Case sender.name
            Case txt_Dir.Name
                Call Focus_(Che_Auto)
            Case Che_Auto.Name
                Call Focus_(Che_Client)
            Case Che_Client.Name
                Call Focus_(Che_Sub)
            Case Che_Sub.Name
                Call Focus_(Che_Enc)
            Case Che_Enc.Name
                Call Focus_(txtPass1)
            Case txtPass1.Name
                Call Focus_(txtPass2)
            Case txtPass2.Name
                Call Focus_(CmdSave)
        End Select
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Dir.GotFocus, txtPass2.GotFocus
        Call Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt_Dir.LostFocus, txtPass2.LostFocus
        Call Mdl_LostFocus(sender, True)
    End Sub

    Private Sub Che_Enc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Che_Enc.CheckedChanged
        ' This also fires when L_data changes Che_Enc, so the loaded flag decides whether the
        ' password boxes are editable.
        txtPass1.Enabled = Che_Enc.Checked
        txtPass2.Enabled = Che_Enc.Checked
    End Sub

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Dim DialogSelectPath As New FolderBrowserDialog()
        On Error GoTo L0
        ' The browser opens at the current path. Cancelling leaves txt_Dir unchanged.
        DialogSelectPath.SelectedPath = txt_Dir.Text
        If DialogSelectPath.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            txt_Dir.Text = DialogSelectPath.SelectedPath
        End If
        Exit Sub
L0:
    End Sub

End Class
