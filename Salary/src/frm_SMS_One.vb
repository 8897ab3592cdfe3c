' Dialog for sending one SMS: the caller sets nMobile and nMatn before showing it, and frm_Load
' copies them into the two text boxes. Send rejects an empty mobile box, then passes both texts to
' Mdl_SMS_Send. A successful send sets DialogResult to Yes, which closes the form when it was
' opened with ShowDialog.
Imports RALVELIN.BaseClass
Imports System.Windows.Forms
Imports System.Math
Imports RALVELIN.Data
Imports RALVELIN.Error
Imports mCoreLibNameSpace
Imports SMS_DLL

Public Class frm_SMS_One

    ''' <summary>
    ''' Read only once, in frm_Load, so they must be set before the form is shown.
    ''' </summary>
    Public nMobile, nMatn As String
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Public TableCode As Long
    Public TableName As String
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdlsGraphic.Mdl_GraphicLoad(Me, Me.Name, 0) 'اجرای روال مقداردهی اولیه نرم افزار
        txtMatn.Text = nMatn
        txtMobile.Text = nMobile
    End Sub
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub
    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Sub cmdSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSend.Click

        ' In VB, comparing a string to Nothing with = matches the empty string, so a blank box is
        ' caught; spaces alone still pass.
        If txtMobile.Text = Nothing Then
            E_Error.EmptyError(txtMobile, Label1.Text, "")
            Exit Sub
        End If
        ' If the send returns False, the form stays open so the user can edit and retry.
        If Mdl_SMS_Send(Me, txtMobile.Text, txtMatn.Text) Then
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMobile.KeyPress, txtMatn.KeyPress


        ' Enter in the mobile box moves focus to the message box; Enter in the message box does
        ' nothing.
        If e.KeyChar = Chr(Keys.Enter) Then
            Select Case sender.name
                Case txtMobile.Name
                    MouseKeybord.Focus_(txtMatn)
                Case txtMatn.Name
            End Select
        End If
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.GotFocus, txtMobile.GotFocus
        MdlsGraphic.Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.LostFocus, txtMobile.LostFocus
        MdlsGraphic.Mdl_LostFocus(sender, True)
    End Sub

    ''' <summary>
    ''' Always returns True, so Save always sets DialogResult to Yes.
    ''' </summary>
    Private Function S_Data() As Boolean
        Return True
    End Function
    Sub CmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdSave.Click
        If S_Data() Then Me.DialogResult = DialogResult.Yes
    End Sub
End Class
