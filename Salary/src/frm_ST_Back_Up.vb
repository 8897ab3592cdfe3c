' Lets the user back up the current database to a file. On load, L_Data enables or disables the
' save button, path box and browse button, depending on whether this machine is the server,
' whether client backup is allowed and whether encrypted backup is on. It then fills txtDir with
' the backup directory plus a name built by Name_Dore_Back. CmdSelect lets the user pick another
' path through the shared SaveFileDialog. CmdSave passes the stored database name and the txtDir
' path to the encrypted or the plain backup routine.
Imports RALVELIN_DataBase
Imports System.Windows.Forms
Imports RALVELIN.Public
Imports RALVELIN.Error
Imports RALVELIN.Error.RALVELIN_Error

Public Class frm_ST_Back_Up
    Dim Dore_List() As String
    Dim CMD As New SaveFileDialog
    ''' <summary>
    ''' Set by L_Data before Name_Dore_Back or CmdSave read it, so L_Data must run first.
    ''' </summary>
    Dim Back_Db_Name As String

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "پشتيبانگيري از اطلاعات"
        L_Data()
    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        '====================================
        E_Public.Mdl_Wait(Me, "در حال پشتيبانگيري...")
        ' Save stays disabled when L_Data found that backup cannot run on this machine.
        If CmdSave.Enabled = False Then Exit Sub
        ' With encryption on, the backup goes through MDL_Back_Data; otherwise it goes through
        ' E_Back.Back_Data.
        If E_Back.Back_UP_Enc Then MDL_Back_Data(Back_Db_Name, txtDir.Text) Else E_Back.Back_Data(Me, Back_Db_Name, txtDir.Text, True)
        '====================================
        E_Public.Mdl_Wait_Remove(Me)
    End Sub
    '------------------------------------------
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtDir.KeyPress
        ' Only Enter (character 13) moves focus on to the save button.
        If e.KeyChar <> Chr(13) Then Exit Sub
        Select Case sender.name
            Case txtDir.Name
                Focus_(CmdSave)
        End Select
    End Sub
    '-----------------------------------------------------------------------------------
    Private Sub L_Data()
        CmdSave.Enabled = True
        ' On a client machine where client backup is not allowed, the whole backup is blocked.
        If E_Back.Back_Client = False And E_Data.IS_Server = False Then
            E_Error.MDL_MsgBox("پشتيبانگيري رمزنگاري شده فقط در سيستم سرور قابل اجرا مي باشد", Noe_Msgbox.Msgbox_Exclamation, "", Nothing)
            CmdSave.Enabled = False
            Exit Sub
        End If
        ' Clients may still back up, but only to the path configured for the server.
        If E_Data.IS_Server = False Then
            CmdSelect.Enabled = False
            txtDir.Enabled = False
            If E_Back.Back_UP_Enc = True Then
                E_Error.MDL_MsgBox("پشتيبانگيري رمزنگاري شده فقط در سيستم سرور قابل اجرا مي باشد", Noe_Msgbox.Msgbox_Exclamation, "", Nothing)
                CmdSave.Enabled = False
            Else
                E_Error.MDL_MsgBox("مسير پشتيبانگيري فقط در سرور قابل تغيير است" & vbCrLf & _
                           "در صورت صحيح بودن مسير در سرور،  فايل پشتيبان در سرور ذخيره مي شود", 0, "", Nothing)
            End If
        End If
        CMD.InitialDirectory = E_Back.Back_UP_Dir

        Dim Dir_ As String = Nothing
        Back_Db_Name = E_Data.db_Name
        Dir_ = CMD.InitialDirectory
        If E_Back.Back_UP_Sub = True And CMD.InitialDirectory = E_Back.Back_UP_Dir Then Dir_ = E_Back.Back_UP_Dir
        txtDir.Text = Dir_ & Name_Dore_Back()
    End Sub
    Private Function Name_Dore_Back() As String
        Dim Txt_ = ".BAK"
        If E_Back.Back_UP_Enc = True Then Txt_ = ".EBF"
        ' Slashes are replaced because they cannot appear in file names, e.g. database "S/1" at
        ' 9:05 gives "S_1(date_9-5)".
        Return Replace(Back_Db_Name, "/", "_") & "(" & Replace(MeDate, "/", "-") & "_" & Now.Hour & "-" & Now.Minute & ")"
    End Function
    Private Sub CmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        ' Any error jumps to L0 and leaves the sub.
        On Error GoTo L0
        Dim Name_ = Name_Dore_Back()
        CMD.CreatePrompt = False
        CMD.CheckFileExists = False
        CMD.CheckPathExists = True
        CMD.OverwritePrompt = True

        CMD.FileName = E_Back.Back_UP_Dir & Name_
        CMD.Filter = "Ralrono BackUp File|*.*"
        CMD.Title = "پشتيبانگيري از اطلاعات"
        ' Switches the input language to English (1033) while the dialog is open, then back to
        ' Persian (1065) after it closes.
        E_Public.Mdl_Chang_Lang(1033)
        Dim Result As DialogResult = CMD.ShowDialog()
        If Result = Windows.Forms.DialogResult.OK Then
            txtDir.Text = CMD.FileName
        End If
        E_Public.Mdl_Chang_Lang(1065)
L0:
    End Sub
    '=======================================
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MDL_Form_Load(Me, frm_ST_Back_UP_Setting, Nothing, Nothing, True, True)
    End Sub
    '=======================================
End Class
