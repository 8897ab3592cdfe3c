Imports System.Data.SqlClient
Imports System
Public Class frm_ST_SQL
    Public TableCode As Object
    Public TableName As Object

#Region "Firm Action"

    Private Sub frm_ST_SQL_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Errors from the late-bound control lookups below are ignored, so a missing cmdSave does
        ' nothing.
        On Error Resume Next
        ' Only Ctrl+S reaches the save call; pressing the Control key on its own exits at once.
        If e.Control Or e.KeyCode = Keys.F12 Then
            If e.KeyCode = Keys.ControlKey Then
                Exit Sub
            End If
            Select Case e.KeyCode
                Case Keys.S
                    If sender.Controls("cmdSave").CanFocus = True Then
                        sender.Controls("cmdSave").Focus()
                        ' This late-bound call passes e as Nothing; CmdSave_Click does not read
                        ' it.
                        sender.cmdSave_Click(sender, Nothing)
                        Exit Sub
                    End If

            End Select
        End If

    End Sub

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The input language is English while this window is open and goes back to Farsi when it
        ' closes.
        Mdl_Chang_Lang(Zen_Noe_Lang.z_English)
    End Sub
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Mdl_Chang_Lang(Zen_Noe_Lang.z_Farsi)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
        Me.Dispose()
    End Sub

#End Region

    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        ' Blank or whitespace-only text runs nothing.
        If Not txt_SQL.Text.Trim = "" Then
            S_Data(txt_SQL.Text.Trim)
        End If
    End Sub
    Private Function S_Data(ByVal SQL_String As String) As Boolean
        On Error GoTo L0
        ' The first six characters are compared in upper case, so "select * from T" goes to the
        ' grid. Anything else, such as "WITH x AS (...) SELECT", is run through ExecuteNonQuery.
        If Mid(SQL_String, 1, 6).ToUpper = "SELECT" Then
            MSH.xCon = E_Data.Con
            ' The SELECT text is handed to MSH together with the shared connection.
            MSH.Initialize(SQL_String, False, "", "")
            Return True
        End If

        Dim cmd As New System.Data.SqlClient.SqlCommand
        cmd.CommandText = SQL_String
        cmd.Connection = E_Data.Con
        ' Non-SELECT commands run on the shared connection and show no rows.
        cmd.ExecuteNonQuery()
        E_Error.MDL_MsgBox("فرمان با موفقیت انجام شد")
        Return True
' Every failure is appended to txt_Error, which keeps growing for as long as the window is open.
' The function then returns its default, False.
L0:
        txt_Error.Text += Err.Description & vbCrLf
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text)
    End Function

    Private Sub cmdEnc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEnc.Click
        Dim bdl As New OpenFileDialog
        Dim EncFile_exp As String
        Dim EncSQL As String
        Dim str_dat() As String
        Dim SQLStr As String = ""
        Dim SQLCap As String = ""

        bdl.CheckFileExists = True
        bdl.CheckPathExists = True
        bdl.Filter = "Ralrono SQL Encrypt File(*.EENC)|*.EENC"
        bdl.Title = "فرامین رمزنگاری شده"

        Dim str1 As DialogResult = bdl.ShowDialog
        If str1 = Windows.Forms.DialogResult.OK Then
            Try
                FileOpen(100, bdl.FileName, OpenMode.Input)
                EncFile_exp = Nothing
                Do While Not EOF(100)
                    ' Lines are joined with no separator between them.
                    EncFile_exp = EncFile_exp & LineInput(100)
                Loop
                FileClose(100)
                ' Quotes are removed because Button1_Click writes the text with WriteLine, which
                ' wraps it in double quotes.
                EncFile_exp = EncFile_exp.Replace(Chr(34), "")
                ' The box shows the encrypted text, not the decrypted command.
                txt_SQL.Text = EncFile_exp
                EncSQL = Mdl_DecryptStr(EncFile_exp, "ENCRYPTION_KEY_PLACEHOLDER")
                ' The decrypted text holds the expiry date, the caption and the SQL, joined by
                ' "@$#$@".
                str_dat = Split(EncSQL, "@$#$@")
                ' Fewer than three parts ends the handler without any message. Any parts after the
                ' third are ignored, so a command that itself contains the separator is cut short.
                If str_dat.Length > 2 Then
                    ' A command whose date comes before today's date from Mdl_Date_Load is
                    ' refused.
                    If str_dat(0) < Mdl_Date_Load(Now) Then
                        E_Error.MDL_MsgBox("اعتبار اجرایی این فرمان تمام شده است")
                        Exit Sub
                    Else
                        SQLCap = str_dat(1)
                        SQLStr = str_dat(2)
                    End If
                Else
                    Exit Sub
                End If
                If E_Error.MDL_MsgBox("فرمان " & SQLCap & " اجرا شود؟", MsgBoxStyle.YesNo, SQLCap) = MsgBoxResult.Yes Then
                    ' The decrypted command takes the same path as typed text, so a SELECT opens
                    ' in the grid.
                    S_Data(SQLStr)
                End If
            Catch ex As Exception
                E_Error.Error_Box(ex, Me)
            End Try
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim _Date As String
        Dim _Val As String
        Dim ENCStr As String
        If txt_SQL.Text.Trim = Nothing Then Exit Sub
        ' Today's date is offered as the default; cancelling returns an empty string and stops.
        _Date = InputBox("لطفا تاریخ اعتبار کد را وارد کنید", , Mdl_Date_Load(Now))
        If _Date = Nothing Then Exit Sub
        _Val = InputBox("لطفا عنوان کد را وارد کنید")
        If _Val = Nothing Then Exit Sub
        ' The parts are joined in the same order and with the same separator that cmdEnc_Click
        ' splits.
        ENCStr = _Date & "@$#$@" & _Val & "@$#$@" & txt_SQL.Text
        ENCStr = Mdl_EncryptStr(ENCStr, "ENCRYPTION_KEY_PLACEHOLDER")

        Dim BackupDialog As New SaveFileDialog
        BackupDialog.CreatePrompt = False
        BackupDialog.CheckFileExists = False
        BackupDialog.CheckPathExists = True
        BackupDialog.OverwritePrompt = True
        ' Slashes in the date are replaced so it can form part of the file name.
        BackupDialog.FileName = "E_SQL_" & _Date.Replace("/", "_") & "_" & _Val
        BackupDialog.Filter = "Ralrono SQL Encrypt File(*.EENC)|*.EENC"
        BackupDialog.Title = "فرامین رمزنگاری شده"
        Dim Found As DialogResult = BackupDialog.ShowDialog
        If Found = Windows.Forms.DialogResult.OK Then
            FileOpen(99, BackupDialog.FileName, OpenMode.Output)
            Dim dat As Object = ENCStr
            ' WriteLine quotes the string, and cmdEnc_Click strips those quotes again when
            ' reading.
            WriteLine(99, dat)
            FileClose(99)
        End If

    End Sub
End Class
