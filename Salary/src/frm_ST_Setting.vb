' Shows and saves the Is_Graphic flag of the Setting table through one check box. Loading reads
' only the first row, while saving runs one UPDATE with no WHERE clause, so every row gets the
' same value. The database calls go through the shared Mdl_ helpers, and errors jump to L0, which
' reports them through E_Error.Error_Box. The folder text box is filled from a folder picker but
' takes no part in loading or saving.
Imports System.Data.SqlClient
Public Class frm_ST_Setting
    '=================================================================
    Public TableCode As Int64
    Public TableName As String
    '=================================================================
    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
        Call L_data()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If txt_Dir.Text = Nothing Then

        End If
        ' DialogResult becomes Yes only when S_Data returns True, which happens only after the
        ' UPDATE succeeds, so a caller of ShowDialog can tell that the save went through.
        If S_Data() = True Then
            Me.DialogResult = Windows.Forms.DialogResult.Yes
        End If
    End Sub

    Sub L_data()
        On Error GoTo L0

        Dim Dst_Total As New DataSet

        If Mdl_DB_Open_Data(Me, Dst_Total, "Select * from Setting ", Nothing, "DB") = False Then Exit Sub

        With Dst_Total.Tables("DB")
            ' An empty Setting table leaves the check box in its designer state.
            If .Rows.Count = 0 Then Exit Sub
            Che_Graphic.Checked = (MDL_Null_Load(.Rows(0).Item("Is_Graphic")) = True)
        End With
        Exit Sub
L0:
        Call E_Error.Error_Box(Err, Me, "L_Data_" + Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Sql As String
        Sql = ""
        Sql = " Update Setting Set "
        ' VB concatenates the CheckState enum as its number, so a checked box gives "Is_Graphic =
        ' 1" and an unchecked one gives "Is_Graphic = 0".
        Sql = Sql & "Is_Graphic = " & Che_Graphic.CheckState


        ' Leaving here returns the default False, so a failed update never changes graphic mode.
        If Mdl_DB_Sql_Command(Me, Sql, True, "") = False Then Exit Function


        ' Switches graphic mode at once, restyling the main window, only when the saved choice
        ' differs from Graphic_Enabled; saving an unchanged choice skips the reload.
        If Che_Graphic.CheckState <> Graphic_Enabled Then
            Graphic_Enabled = Che_Graphic.Checked
            Mdl_Graphic_Setting_Load()
            Mdl_GraphicLoad(MdiMainForm, MdiMainForm.Name, 0)
        End If

        Return True
' Only reached through an error, so the function returns False after the error box.
L0:
        Call E_Error.Error_Box(Err, Me, "S_Data_" + Me.Text, True, "")
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Dir.KeyPress, Che_Graphic.KeyPress
        Dim Name As Object

        ' Only Enter moves the focus, going from the folder box to the check box and then to Save.
        If Not e.KeyChar = Chr(13) Then Exit Sub

        Name = sender.name
        If Name = txt_Dir.Name Then
            Call Focus_(Che_Graphic)
            Exit Sub
        End If
        If Name = Che_Graphic.Name Then
            Call Focus_(CmdSave)
            Exit Sub
        End If
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Dir.GotFocus
        Call Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Dir.LostFocus
        Call Mdl_LostFocus(sender, True)
    End Sub

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        Dim FBrowserD As New FolderBrowserDialog

        On Error GoTo L0

        ' The picker opens at the folder already typed, and the dialog is disposed on both the
        ' normal path and the error path.
        FBrowserD.SelectedPath = txt_Dir.Text
        If FBrowserD.ShowDialog = Windows.Forms.DialogResult.OK Then txt_Dir.Text = FBrowserD.SelectedPath
        FBrowserD.Dispose()
        Exit Sub
L0:
        FBrowserD.Dispose()
    End Sub
End Class
