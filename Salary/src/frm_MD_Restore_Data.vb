''' <summary>
''' Replaces the open database with a backup file the user picks. CmdSelect fills txtDir from a file
''' dialog starting in Back_UP_Dir. CmdSave checks that the file exists, asks for confirmation and
''' unzips an .EBF file. It then sends a single batch on the program's shared connection and reports
''' the result. The user is asked to restart the program afterwards.
''' </summary>
Public Class frm_MD_Restore_Data

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub

    Private Sub CmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Dim CMD As New OpenFileDialog
        CMD.InitialDirectory = Back_UP_Dir
        ' Plain .BAK files are restored as they are; .EBF files are unzipped first.
        CMD.Filter = "BackUp File|*.BAK;*.EBF|All|*.*"
        CMD.Title = Me.Text
        If CMD.ShowDialog() = Windows.Forms.DialogResult.OK Then txtDir.Text = CMD.FileName
    End Sub

    ''' <summary>
    ''' Restores a backup of frm_ST_Back_Up over the open database: an encrypted .EBF is first
    ''' unzipped with the backup password, the other sessions are closed by PR_KillUser, and the
    ''' connection waits in master during RESTORE DATABASE.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Not IO.File.Exists(txtDir.Text) Then
            E_Error.EmptyError(txtDir, "فایل پشتیبان", "")
            Exit Sub
        End If
        If E_Error.MDL_MsgBox("اطلاعات فعلی با اطلاعات فایل پشتیبان جایگزین شود؟", Noe_Msgbox.Msg_Yes_No) <> MsgBoxResult.Yes Then Exit Sub
        Dim Back_File As String = txtDir.Text
        If UCase(IO.Path.GetExtension(Back_File)) = ".EBF" Then
            Back_File = Mdl_UnZip(IO.Path.GetDirectoryName(Back_File), IO.Path.GetFileName(Back_File), Back_UP_Pass, False)
            ' When Mdl_UnZip returns Nothing the restore is abandoned.
            If Back_File Is Nothing Then Exit Sub
        End If
        ' The name is bracket-quoted with any ']' doubled, e.g. "Pay]Db" becomes "[Pay]]Db]".
        Dim Db As String = "[" & Replace(E_Data.db_Name, "]", "]]") & "]"
        ' PR_KillUser is reached through the database's own dbo schema because the batch is
        ' already running in master.
        Dim Cmd As New SqlClient.SqlCommand("Use master" & vbCrLf & "Exec " & Db & ".dbo.PR_KillUser @Db" & vbCrLf & _
            "Restore Database " & Db & " From Disk = @File With Replace" & vbCrLf & "Use " & Db, E_Data.Con)
        Cmd.Parameters.AddWithValue("@Db", E_Data.db_Name)
        Cmd.Parameters.AddWithValue("@File", Back_File)
        ' 0 removes the command timeout, so a long restore is not cut off.
        Cmd.CommandTimeout = 0
        Mdl_Wait(Me, "در حال بازیابی اطلاعات...")
        Try
            Cmd.ExecuteNonQuery()
            ' The wait message is removed before any message box, on both the success and the
            ' failure path.
            Mdl_Wait_Remove(Me)
            E_Error.MDL_MsgBox("بازیابی اطلاعات با موفقیت انجام شد" & vbCrLf & "لطفا برنامه را دوباره اجرا کنید", 0, "", 0)
        Catch ex As Exception
            Mdl_Wait_Remove(Me)
            E_Error.Error_Box(ex, Me, True, "", Nothing)
            ' A failed restore must not leave the program's connection in master.
            Cmd.CommandText = "Use " & Db
            Try
                Cmd.ExecuteNonQuery()
            Catch
            End Try
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
