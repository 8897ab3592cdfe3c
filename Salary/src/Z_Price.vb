''' <summary>
''' A user control that wraps one text box for entering a price. Key down and key up reformat the
''' text through the Mdl_Price_Format helpers. The z_Price property parses the text, reading a
''' leading "(" as a negative sign, and writes formatted text back. Every text change raises
''' Z_Change to the host, and Enter raises Z_KeyLost. Changes to the control's size and fore color
''' are copied onto the text box.
''' </summary>
Public Class Z_Price
    Public Event Z_Change(ByVal Sender As Object, ByVal e As EventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Private Sub TextBox_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Price.GotFocus
        On Error Resume Next
        Mdl_GotFocus(sender, True)
        ' Emptying a zero value on focus lets the first keystroke replace the "0" rather than
        ' append to it.
        If z_Price = 0 Then txt_Price.Clear()
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Price.LostFocus
        On Error Resume Next
        Mdl_LostFocus(sender, True)
    End Sub
    Private Sub TXT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Price.KeyPress
        RaiseEvent Z_KeyPress(Me, e)
        ' Shortcut keys: "12" followed by "+" becomes "12000", and followed by "-" becomes "1200".
        ' The zeros are added only while the text is shorter than 14 or 15 characters.
        If e.KeyChar = "+" And txt_Price.Text.Length < 14 Then txt_Price.Text &= "000"
        If e.KeyChar = "-" And txt_Price.Text.Length < 15 Then txt_Price.Text &= "00"
        If sender.Name = txt_Price.Name Then MDL_Num_Adad(e, "")
        If e.KeyChar = Chr(Keys.Return) Then
            ' Z_KeyPress has already been raised above, so on Enter the host gets both events.
            If sender.name = txt_Price.Name Then RaiseEvent Z_KeyLost(Me, e)
        End If
    End Sub
    Private Sub Z_Price_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ForeColorChanged
        txt_Price.ForeColor = Me.ForeColor
    End Sub
    Private Sub Z_Price_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txt_Price.Focus()
    End Sub
    Private Sub Z_Price_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' The offsets stretch the box one pixel past the control's top and right edges.
        txt_Price.Left = 0
        txt_Price.Top = -1
        txt_Price.Height = Me.Height
        txt_Price.Width = Me.Width + 1
    End Sub
    Property z_Price() As Double

        Get
            Dim price As Double = 0
            If txt_Price.Text = "" Then
            Else
                ' Text such as "(1500)" has its first and last characters removed and is negated.
                ' Empty text leaves the result at 0.
                If Mid(txt_Price.Text, 1, 1) = "(" Then
                    price = Mdl_Price_Format_Val(Mid(txt_Price.Text, 2, txt_Price.Text.Length - 2)) * -1
                Else
                    price = Mdl_Price_Format_Val(txt_Price.Text)
                End If
                z_Price = price
            End If
        End Get
        Set(ByVal Value As Double)
            If Value = 0 Then
                txt_Price.Text = "0"
            Else
                Dim price As String = "0"
                ' The value is passed through Mdl_Price_Format_Val, Val and Mdl_Price_Format
                ' before it is compared with the current text.
                If Value <> 0 Then price = Mdl_Price_Format_Val(CStr(Value))
                price = Mdl_Price_Format(Val(price))
                If txt_Price.Text <> price Then
                    txt_Price.Text = price
                    RaiseEvent Z_Change(Me, Nothing)
                End If
            End If
        End Set
    End Property
    ReadOnly Property z_Horof(Optional Rial As Mld_AdadRoHarf.Exchange = Mld_AdadRoHarf.Exchange.Rial) As String
        Get
            ' CLng rounds to a whole number, and halves go to the even neighbour.
            If z_Price = 0 Then Return "" Else Return Mld_AdadRoHarf.ConvertNumber(CLng(z_Price), Rial)
        End Get
    End Property
    Private Sub Price_Bes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Price.TextChanged
        On Error GoTo errl
        RaiseEvent Z_Change(Me, e)
Exit Sub
errl:
        MsgBox(Err.Description)
    End Sub
    Sub Clear()
        txt_Price.Text = 0
    End Sub
    Property z_RedOnly() As Boolean
        Get
            Return txt_Price.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            ' The colour is kept because switching ReadOnly would otherwise change the box's
            ' background.
            Dim back As Object = txt_Price.BackColor
            txt_Price.ReadOnly = Value
            txt_Price.BackColor = CType(back, System.Drawing.Color)
            If Value = True Then txt_Price.MaxLength = 30
        End Set
    End Property
    Private Sub txt_Price_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Price.KeyUp
        ' Running key down again after the key is released reformats the text once the typed
        ' character is in it.
        txt_Price_KeyDown(sender, e)
    End Sub
    Private Sub txt_Price_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Price.KeyDown
        Try
            If sender.ReadOnly = True Then Exit Sub
            If e.KeyData >= Keys.NumPad0 And e.KeyData <= Keys.NumPad9 Then
                ' A numpad digit typed while all the text is selected empties the box first, so
                ' the digit replaces the old text.
                If sender.SelectionLength > 0 Then If sender.SelectionLength = sender.Text.Length Then sender.Text = ""
            End If
            Dim num As Object = Mdl_Price_Format_Val(sender.Text)
            sender.Text = Mdl_Price_Format(num)
            ' The caret goes to the end after reformatting, except on Enter.
            If e.KeyData <> Keys.Enter Then sender.SelectionStart = sender.Text.Length
        Catch ex As Exception
            ' If parsing or formatting fails, the box is emptied.
            sender.Text = ""
        End Try
    End Sub
End Class
