''' <summary>
''' Edits one user's settings row: the number, name, password and picture for the user code passed
''' to the constructor. On load, the row is read and the password is decrypted into both password
''' boxes. Save checks that the password is present and matches its confirmation, then writes the
''' row with the password encrypted. The picture is stored in a separate step after the row update
''' succeeds. The form returns DialogResult.Yes only when that save works.
''' </summary>
Public Class frm_ST_Pass
    ''' <summary>
    ''' Key of the row being edited; the update's Where clause uses this value, not what is typed in
    ''' TextBox1.
    ''' </summary>
    Dim Code_User As Long
    Dim EditMode As Boolean = False

#Region "Forn Events"

    Private Sub frmClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    Private Sub timTool_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTool.Tick
        ' One-shot timer; it hides the tooltip on TextBox1 and then disables itself.
        ToltError.Hide(TextBox1)
        timTool.Enabled = False
    End Sub

#End Region

    Sub New(ByVal Code_User As Long)
        ' Set before InitializeComponent, so the value is ready when Load runs.
        Me.Code_User = Code_User
        Call InitializeComponent()
    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
        ' A code of zero or below closes the form without reading any data.
        If Code_User > 0 Then
            Call L_data()
        Else
            Me.Close()
        End If
    End Sub

    Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The empty check runs before the match check, so a blank password gets the empty-field
        ' error, not the mismatch message.
        If txtPass.Text = Nothing Then
            E_Error.EmptyError(txtPass, Label5.Text, "")
            Exit Sub
        End If

        If txtPass.Text <> txtPass2.Text Then
            Call E_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد", Nothing, "", Nothing)
            MouseKeybord.Focus_(txtPass)
            Exit Sub

        End If
        ' When the save fails, DialogResult stays unset and the form stays open.
        If S_Data() Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Sub L_data()
        On Error GoTo L0
        Dim DataSet1 As New DataSet
        Dim DataTable1 As DataTable
        If Not Mdl_DB_Open_Data(Me, DataSet1, "Select * from User_Setting Where Code_User = '" & Code_User & "'", Nothing, "DB") Then
            Exit Sub
        End If
        DataTable1 = DataSet1.Tables(0)

        ' With no matching row, the fields stay blank and EditMode stays False.
        If DataTable1.Rows.Count = 0 Then
            Exit Sub
        End If
        EditMode = True
        ' The user code and name are read from columns 0 and 1 by position.
        TextBox1.Text = DataTable1.Rows(0).Item(0).ToString
        TextBox2.Text = DataTable1.Rows(0).Item(1).ToString
        ' The same Encript_Pass key is used by S_Data to encrypt, so the stored value round-trips.
        txtPass.Text = MdlsLock.Mdl_DecryptStr(DataTable1.Rows(0).Item("ID_S").ToString, MdlsLock.Encript_Pass)
        ' The confirmation box is pre-filled, so saving without changing the password passes the
        ' match check.
        txtPass2.Text = txtPass.Text
        PicBox.Image = MDL_Load_Image(DataSet1.Tables(0).Rows(0).Item("PIC_User"))

        DataTable1 = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Sql As String = ""
        Dim Pass_Str As String

        Pass_Str = MdlsLock.Mdl_EncryptStr(txtPass.Text, MdlsLock.Encript_Pass)

        ' The Where clause uses the original Code_User, so a new number typed in TextBox1 replaces
        ' the row's key. Quotes in the name are doubled.
        Sql = "Update User_Setting Set Code_User = " & Val(TextBox1.Text) & ",Name_User ='" & TextBox2.Text.Trim.Replace("'", "''") & "',Pass='" & MdlsLock.Mdl_EncryptStr(MeDate, Now) & "',ID_S ='" & Pass_Str & "' Where Code_User = " & Code_User
        If Mdl_DB_Sql_Command(Me, Sql, True, "") Then
            If PicBox.Image IsNot Nothing Then
                ' The picture is keyed by the new code from TextBox1, which matches the row after
                ' the update above.
                Call MDL_SaveImage(Me, CInt(Val(TextBox1.Text)), PicBox.Image, "User_Setting", "Code_User", "PIC_User")
            End If
            Return True
        End If

        ' If the update fails, the function ends here and returns the default False.
        Exit Function
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

#Region "Mouse & KeyBoard"

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
  TextBox1.KeyPress, TextBox2.KeyPress, txtPass2.KeyPress, txtPass.KeyPress

        ' Enter moves focus along TextBox1, TextBox2, txtPass, txtPass2 and then CmdSave.
        Select Case sender.Name
            Case TextBox1.Name
                ' Keys in TextBox1 go through Mdl_Num_Adad before the Enter check.
                Mdl_Num_Adad(e, "")
                If e.KeyChar = Chr(13) Then
                    Focus_(TextBox2)
                End If
            Case TextBox2.Name
                If e.KeyChar = Chr(13) Then
                    Focus_(txtPass)
                End If
            Case txtPass.Name
                If e.KeyChar = Chr(13) Then
                    Focus_(txtPass2)
                End If
            Case txtPass2.Name
                If e.KeyChar = Chr(13) Then
                    Focus_(CmdSave)
                End If
        End Select
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
         TextBox1.GotFocus, TextBox2.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
         TextBox1.LostFocus, TextBox2.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub
    Private Sub PicBox_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicBox.DoubleClick
        Dim PopUp As New OpenFileDialog
        PopUp.Filter = "Image Files(*.BMP;*.JPG;*.GIF;*.ICO)|*.BMP;*.JPG;*.GIF;*.ICO"
        PopUp.FilterIndex = 1
        PopUp.RestoreDirectory = True
        If PopUp.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen file is only shown here; it is written to the database on the next
            ' successful save.
            PicBox.ImageLocation = PopUp.FileName()
        End If
    End Sub
#End Region

End Class
