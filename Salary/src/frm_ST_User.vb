Imports System.Data.SqlClient
Imports RALVELIN.Error.RALVELIN_Error
Imports RALVELIN.BaseClass.RALVELIN_BaseClassMethods
Imports RALVELIN.Public.RALVELIN_MeFunction
Imports RALVELIN.Public.RALVELIN_Dozandegi.RALVELIN_MeString
Imports RALVELIN.Data.RALVELIN_DataConnections
Imports RALVELIN.Data.RALVELIN_DataConnections.RALVELIN_DataAccessLayer
Imports RALVELIN.Data.RALVELIN_DataConnections.RALVELIN_SqlConnection

''' <summary>
''' Lets the operator create or edit a row in User_Setting, which holds a numeric code, a name, a
''' password, a level picked in cmbUser, a picture, and three pages of permission checkboxes built
''' at load time from the named entries of Short_z_Obj. When TableCode is positive, L_data reads
''' that row, decrypts the password, the level and the permission strings, and ticks the matching
''' boxes; otherwise the next free code is proposed. CmdSave validates the input, then S_Data
''' encrypts everything and runs an UPDATE when EditMode is set or an INSERT otherwise. Permissions
''' are kept as space-separated IDs taken from the checkbox names, so Load_CheckBox, Save_Check and
''' Load_Check must agree on the "C" prefix.
''' </summary>
Public Class frm_ST_User
    Public TableName As String
    ''' <summary>
    ''' Code of the user being edited; a positive value makes Load take the edit path, and it is
    ''' also the WHERE key of the UPDATE, so the code itself can be changed while editing.
    ''' </summary>
    Public TableCode As Long
    ''' <summary>
    ''' Set only when L_data actually finds a row, and S_Data uses it to choose between UPDATE and
    ''' INSERT.
    ''' </summary>
    Private EditMode As Boolean = False
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Private Sub timTool_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTool.Tick
        ' Hides the error tooltip on TextBox1 and then disables the timer, so each start of the
        ' timer gives a single tick.
        ToltError.Hide(TextBox1)
        timTool.Enabled = False
    End Sub
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        Mdl_Lelvel_Local(cmbUser, True)
        ' The default level, index 3, is set before L_data runs, so an edited user's stored level
        ' overrides it.
        cmbUser.SelectedIndex = 3
        ' Each call scans a fixed index range of Short_z_Obj into one tab page: 1–39, 170–199 and
        ' 200–220.
        Load_CheckBox(TP_Hesab, 1, 39)
        Load_CheckBox(TP_Modir, 170, 199)
        Load_CheckBox(TP_User, 200, 220)
        If TableCode > 0 Then
            L_data()
        Else
            TextBox1.Text = Mdl_DB_Max_Data(Me, "User_Setting", "Code_User", 1)
        End If
    End Sub
    ''' <summary>
    ''' j counts placed boxes: 0–9 go in the right column, 10–19 in the middle and 20–29 in the
    ''' left; e.g. j=12 gives Top = 15 + 2*28*1.2 = 82.2, stored as 82. From 30 on, no case matches
    ''' and the box keeps its default position. Every page is sized from TP_User's width.
    ''' </summary>
    Private Sub Load_CheckBox(ByVal xTp As Object, ByVal xMin As Integer, ByVal xMax As Integer, Optional ByVal j As Integer = 0)
        Dim Che As CheckBox
        For i = xMin To xMax
            ' Indexes with no name are skipped and do not advance j, so the boxes stay packed.
            If Short_z_Obj(i).zName <> Nothing Then
                Che = New CheckBox
                xTp.Controls.Add(Che)
                Che.Tag = Short_z_Obj(i).zName
                ' Save_Check strips this "C" again and Load_Check rebuilds it, so the name is the
                ' permission's storage key.
                Che.Name = "C" & Short_z_Obj(i).zID_Sc
                Che.Text = Short_z_Obj(i).zCaption
                Che.Height = 28
                Che.Width = (TP_User.Width - 40) / 3
                Che.Font = New Font(Che.Font.FontFamily, 10, FontStyle.Bold)
                Select Case j
                    Case Is < 10
                        Che.Top = 15 + (j * Che.Height * 1.2)
                        Che.Left = TP_User.Width - Che.Width - 10
                    Case Is < 20
                        Che.Top = 15 + ((j - 10) * Che.Height * 1.2)
                        Che.Left = TP_User.Width - (Che.Width * 2) - 20
                    Case Is < 30
                        Che.Top = 15 + ((j - 20) * Che.Height * 1.2)
                        Che.Left = TP_User.Width - (Che.Width * 3) - 30
                End Select
                j += 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Resets TableCode and EditMode as well as the inputs, so the next save inserts a new row; it
    ''' also removes the level list's items.
    ''' </summary>
    Public Sub Empty()
        TextBox1.Clear()
        TextBox2.Clear()
        txtPass.Clear()
        txtPass2.Clear()
        cmbUser.Items.Clear()
        PicBox.Image = Nothing
        TableCode = 0
        EditMode = False
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Close()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Checks run in order (code, name, password, confirmation), and the first failure reports
        ' the problem and stops the save.
        If TextBox1.Text = Nothing Then
            E_Error.EmptyError(TextBox1, Label1.Text, "")
            Exit Sub
        End If
        If TextBox2.Text = Nothing Then
            E_Error.EmptyError(TextBox2, Label2.Text, "")
            Exit Sub
        End If
        If txtPass.Text = Nothing Then
            E_Error.EmptyError(txtPass, Label5.Text, "")
            Exit Sub
        End If
        If txtPass.Text <> txtPass2.Text Then
            E_Error.MDL_MsgBox("كلمه عبور با تكرار آن يكسان نمي باشد")
            Focus_(txtPass)
            Exit Sub
        End If
        If S_Data() = True Then
            ' When the saved code is the logged-in user's own, Mdl_UserCheck is rerun with the new
            ' password before the form is cleared and returns Yes.
            If z_User.Code_User = Val(TextBox1.Text) Then
                Mdl_UserCheck(Me, Company_Code, Dore_Code, z_User.Code_User, txtPass.Text, False)
            End If
            Empty()
            DialogResult = Windows.Forms.DialogResult.Yes
        Else
            Focus_(TextBox1)
        End If
    End Sub
    Public Sub L_data()
        On Error GoTo L0
        Dim ds As New DataSet
        ' If the query fails or finds no row, the sub leaves quietly with EditMode still False, so
        ' a later save would INSERT.
        If Mdl_DB_Open_Data(Me, ds, "Select * from User_Setting Where Code_User = '" & TableCode & "'", Nothing, "DB") = False Then Exit Sub
        Dim Dt As DataTable = ds.Tables(0)
        If Dt.Rows.Count = 0 Then Exit Sub
        EditMode = True
        ' Code and name are read by column position, and the other fields by column name.
        TextBox1.Text = Dt.Rows(0).Item(0).ToString
        TextBox2.Text = Dt.Rows(0).Item(1).ToString
        txtPass.Text = Mdl_DecryptStr(Dt.Rows(0).Item("ID_S").ToString, Encript_Pass)
        txtPass2.Text = txtPass.Text
        ' The level is stored 1-based (S_Data writes SelectedIndex+1), so a stored 4 selects index
        ' 3.
        cmbUser.SelectedIndex = Val(Mdl_DecryptStr(Dt.Rows(0).Item("LVU").ToString, Encript_Level)) - 1
        PicBox.Image = MDL_Load_Image(ds.Tables(0).Rows(0).Item("PIC_User"))
        Load_Check(TP_Hesab, Mdl_DecryptStr(Dt.Rows(0).Item("EN_H").ToString, Encript_Level))
        Load_Check(TP_Modir, Mdl_DecryptStr(Dt.Rows(0).Item("EN_M").ToString, Encript_Level))
        Load_Check(TP_User, Mdl_DecryptStr(Dt.Rows(0).Item("PLW").ToString, Encript_Level))
        Dt = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    ''' <summary>
    ''' For each checked control, appends its name minus the first character plus a space; C12 and
    ''' C15 checked gives "12 15 ". Returns Nothing when none is checked. The calls are late-bound,
    ''' so every control on the page is treated as having Checked.
    ''' </summary>
    Private Function Save_Check(ByVal xTP As Object)
        Save_Check = Nothing
        For i = 0 To xTP.Controls.Count - 1
            If xTP.Controls.Item(i).Checked = True Then
                Save_Check = Save_Check & Mid(xTP.Controls.Item(i).Name, 2) & " "
            End If
        Next
    End Function
    Private Sub Load_Check(ByVal xTP As Object, ByVal xSTR As String)
        ' The trailing space from Save_Check leaves a final empty item that builds just "C";
        ' Resume Next skips it and any ID with no matching box.
        On Error Resume Next
        Dim Get_Shortcut As String = Nothing
        Dim ll() As String = Split(xSTR, " ")
        For i = LBound(ll) To UBound(ll)
            xTP.Controls.Item("C" & ll(i)).Checked = True
        Next
    End Sub
    Private Function S_Data() As Boolean
        ' The level and the permission lists use Encript_Level, and the password uses
        ' Encript_Pass; L_data decrypts with the same keys.
        Dim LVU As String = Mdl_EncryptStr(cmbUser.SelectedIndex + 1, Encript_Level)
        Dim Eh As String = Mdl_EncryptStr(Save_Check(TP_Hesab), Encript_Level)
        Dim Ea As String
        Dim Ek As String
        Dim Em As String = Mdl_EncryptStr(Save_Check(TP_Modir), Encript_Level)
        Dim Pw As String = Mdl_EncryptStr(Save_Check(TP_User), Encript_Level)
        On Error GoTo L0
        Dim SQL_Com As String = Nothing
        Dim xSTR As String = Mdl_EncryptStr(txtPass.Text, Encript_Pass)
        If EditMode = True Then
            ' The name has its quotes doubled before being embedded in the SQL text.
            SQL_Com = "Update User_Setting Set Code_User = " & Val(TextBox1.Text) &
                    ",Name_User =" & "'" & TextBox2.Text.Trim.Replace("'", "''") & "'" &
                    ",Pass=" & "'" & Mdl_EncryptStr(MeDate, Now) & "'" &
                    ",ID_S =" & "'" & xSTR & "'" &
                    ",LVU =" & "'" & LVU & "'" &
                    ",En_H =" & "'" & Eh & "'" &
                    ",En_A =" & "'" & Ea & "'" &
                    ",En_K =" & "'" & Ek & "'" &
                    ",En_M =" & "'" & Em & "'" &
                    ",PLW =" & "'" & Pw & "'" &
                    " Where Code_User = " & TableCode
        Else
            ' The VALUES list is positional: code, name, Pass, ID_S, En_H, En_A, En_K, PLW, LVU,
            ' Null, En_M, so it depends on the table's column order.
            SQL_Com = "Insert into User_Setting values(" & Val(TextBox1.Text) &
                   "," & "'" & TextBox2.Text.Trim.Replace("'", "''") & "'" &
                   "," & "'" & Mdl_EncryptStr(MeDate, Now) & "'" &
                   "," & "'" & xSTR & "'" &
                   "," & "'" & Eh & "'" &
                   "," & "'" & Ea & "'" &
                   "," & "'" & Ek & "'" &
                   "," & "'" & Pw & "'" &
                   "," & "'" & LVU & "'" &
                   ",Null" &
                   "," & "'" & Em & "'" &
                   ")"
        End If
        ' The picture is written only after the row exists and is keyed by the new code; if the
        ' command fails, S_Data stays False and CmdSave refocuses TextBox1.
        If Mdl_DB_Sql_Command(Me, SQL_Com, True, "") = True Then
            If Not PicBox.Image Is Nothing Then
                MDL_SaveImage(Me, Val(TextBox1.Text), PicBox.Image, "User_Setting", "Code_User", "PIC_User")
            End If
            S_Data = True
        End If
        Exit Function
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        TextBox1.KeyPress, TextBox2.KeyPress, txtPass.KeyPress, txtPass2.KeyPress
        ' Only TextBox1 passes keys through MDL_Num_Adad; Enter then moves focus along the entry
        ' chain that ends at CmdSave.
        Select Case sender.Name
            Case TextBox1.Name : MDL_Num_Adad(e, "")
        End Select
        Select Case e.KeyChar
            Case Chr(Keys.Enter)
                Select Case sender.Name
                    Case TextBox1.Name : Focus_(TextBox2)
                    Case TextBox2.Name : Focus_(cmbUser)
                    Case cmbUser.Name : Focus_(txtPass)
                    Case txtPass.Name : Focus_(txtPass2)
                    Case txtPass2.Name : Focus_(CmdSave)
                End Select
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
    Private Sub PicBox_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicBox.DoubleClick
        ' The chosen file is only shown in PicBox here; it is stored when S_Data sees a non-empty
        ' PicBox.Image.
        Dim PicOpen As New OpenFileDialog
        PicOpen.Filter = "Image Files(*.BMP;*.JPG;*.GIF;*.ICO)|*.BMP;*.JPG;*.GIF;*.ICO"
        PicOpen.FilterIndex = 1
        PicOpen.RestoreDirectory = True
        If PicOpen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PicBox.ImageLocation = PicOpen.FileName
        End If
    End Sub
End Class
