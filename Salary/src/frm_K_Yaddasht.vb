' Lets the user view and save one free-text note in K_Yaddasht, keyed by the Date_Y value the
' caller puts in TableName before the form loads. On load, L_data reads the note for that key into
' txtMatn and sets EditMode when a row exists. Saving then updates that row in edit mode, or
' inserts a new one otherwise, and on success closes the form with DialogResult Yes.
Imports RALVELIN.BaseClass

Imports System.Data.SqlClient
Imports RALVELIN.Data
Imports RALVELIN.Public
Imports RALVELIN.Error
Public Class frm_K_Yaddasht
#Region " Dim Form "
    ''' <summary>
    ''' TableName must be set before Load, since both reading and saving use it as the Date_Y key.
    ''' </summary>
    Public TableCode As Long, TableName As String
    ''' <summary>
    ''' Set by L_data; decides whether S_Data issues an Update or an Insert.
    ''' </summary>
    Dim EditMode As Boolean = False
#End Region

#Region " Load Form "
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        L_data()
    End Sub
#End Region

#Region " Save + Edit "
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        S_Data()
    End Sub
#End Region

#Region " Sub + Function "

    Public Sub L_data()
        On Error GoTo err_Renamed
        Dim DtSet As New DataSet
        Dim DtTbl As DataTable
        ' Single quotes are doubled so that a value such as it's becomes it''s inside the SQL
        ' literal.
        Dim StrSql As String = "Select Matn_Y from K_Yaddasht Where Date_Y = '" & Replace(Me.TableName, "'", "''") & "'"
        If Mdl_DB_Open_Data(Me, DtSet, StrSql, Nothing, "DB") = False Then Exit Sub
        DtTbl = DtSet.Tables("DB")
        ' With no stored note, EditMode stays False, so the next save inserts a row.
        If DtTbl.Rows.Count = 0 Then
            Exit Sub
        End If
        Me.EditMode = True
        txtMatn.Text = DtTbl.Rows.Item(0).Item(0).ToString
        DtTbl = Nothing
        Exit Sub
err_Renamed:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    Private Function S_Data() As Boolean
        On Error GoTo err_Renamed
        Dim StrSql As String = ""
        If Me.EditMode = True Then
            StrSql = " Update K_Yaddasht Set "
            StrSql &= " Matn_Y = '" & Replace(txtMatn.Text, "'", "''") & "'"
            StrSql &= " Where Date_Y = '" & Replace(Me.TableName, "'", "''") & "'"
        Else
            ' Values go in by column order: the key first, then the note text.
            StrSql = "Insert into K_Yaddasht values("
            StrSql &= "'" & Replace(Me.TableName, "'", "''") & "'"
            StrSql &= ",'" & Replace(txtMatn.Text, "'", "''") & "'"
            StrSql &= ")"
        End If
        ' If the command fails, the function exits returning False and the form stays open.
        If Mdl_DB_Sql_Command(Me, StrSql, True, "") = False Then
            Exit Function
        End If
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Dispose()
        Return True
err_Renamed:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function
#End Region

#Region " Text Box "
    Private Sub timTool_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTool.Tick
        ToltError.Hide(txtMatn)
        ' Turning the timer off makes the tooltip hide only once each time the timer is enabled.
        timTool.Enabled = False
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub
#End Region


End Class
