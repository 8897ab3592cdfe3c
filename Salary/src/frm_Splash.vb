''' <summary>
''' Splash and login window. On load, the login panel is placed just off the left edge. Timer1 fades
''' the form in and then starts Timer3, which slides the panel into view. The user name and password
''' go to Mdl_UserCheck; on success the form sets is_OK and closes, and the closing handler then
''' shows the main MDI form. Closing without a successful check, for example through Timer2, ends
''' the whole application, and Cancel ends it directly.
''' </summary>
Public NotInheritable Class frm_Splash

    Public ErrTry As Integer
    Private is_OK As Boolean = False

    Private Sub Splash_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If is_OK = True Then
            MdiMainForm.Show()
        Else
            End
        End If
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        PnlUser.Visible = False

        Me.Version.Text = My.Application.Info.Version.ToString


        PnlUser.Left = -PnlUser.Width
        PnlUser.Visible = True

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' From 0, two ticks reach 1. Opacity cannot go above 1, so the equality test below is also
        ' met from other starting values.
        Me.Opacity += 0.5


        If Me.Opacity = 1 Then
            Me.Timer1.Enabled = False
            Me.Timer3.Enabled = True
        End If

    End Sub
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click

        ' Comparing with Nothing treats it as an empty string, so a blank or all-space field gets
        ' the focus instead of being submitted.
        If TextBoxUsername.Text.Trim = Nothing Then
            MouseKeybord.Focus_(Me.TextBoxUsername)
            Exit Sub
        End If

        If TextBoxPassword.Text.Trim = Nothing Then
            MouseKeybord.Focus_(Me.TextBoxPassword)
            Exit Sub
        End If

        Dim CompanyCode As Long, YearCode As Long

        Company_Code = CompanyCode

        If Mdl_UserCheck(Me, CompanyCode, YearCode, Me.TextBoxUsername.Text, Me.TextBoxPassword.Text, True) = True Then
            is_OK = True
            Me.Close()
            Exit Sub
        End If


        E_Error.MDL_MsgBox("اطلاعات كاربري شما اشتباه است", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbO_Info, "امنيت برنامه", RALVELIN.Error.RALVELIN_Error.Noe_Button.vbOKOnly)
        ErrTry += 1

    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' The test runs before the move, so the panel stops one step past 10: starting from -300
        ' it goes through 10 and 15, then halts at 20.
        If PnlUser.Left > 10 Then Timer3.Enabled = False
        PnlUser.Left += 5
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxUsername.GotFocus, TextBoxPassword.GotFocus
        sender.SelectAll()
        ' Enter submits only while the password box has focus. In the user name box, Enter is
        ' handled by the KeyPress handler below, which moves focus to the password box.
        If sender.name = Me.TextBoxPassword.Name Then AcceptButton = cmdOK
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxUsername.LostFocus, TextBoxPassword.LostFocus
        If sender.name = Me.TextBoxPassword.Name Then AcceptButton = Nothing
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        End
    End Sub

    Private Sub TextBoxPassword_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxPassword.KeyPress, TextBoxUsername.KeyPress
        If e.KeyChar <> Chr(13) Then Return
        Select Case sender.name
            Case TextBoxUsername.Name
                If sender.text <> "" Then TextBoxPassword.Focus()
            Case TextBoxPassword.Name
                If sender.text <> "" Then Me.cmdOK.Focus()
        End Select
    End Sub
End Class
