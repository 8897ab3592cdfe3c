''' <summary>
''' Asks for the program's serial number; OK stores it through Mdl_LockOK, Cancel returns Cancel.
''' </summary>
Public Class frm_ST_Lock

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    Public Sub CmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click
        If txtSerial.Text.Trim = Nothing Then
            E_Error.EmptyError(txtSerial, Label1.Text, "")
            Exit Sub
        End If
        Mdl_LockOK(Me, txtSerial.Text.Trim)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
