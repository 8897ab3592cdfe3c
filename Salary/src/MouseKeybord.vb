''' <summary>
''' Helpers shared by Windows Forms screens: they drag a form by its client area, turn Control-key
''' shortcuts and F12 into clicks on buttons found by name, act on caption-button keys, switch the
''' input language and filter key presses down to digits. The three mouse handlers share the
''' module-level drag fields: Mdl_Mouse_Down starts a drag, Mdl_Mouse_Move acts only while it is
''' active, and Mdl_Mouse_Up ends it. Because those fields are module-wide, one drag is tracked at a
''' time across all forms. Most helpers take late-bound Object arguments, so member lookups are
''' resolved at run time.
''' </summary>
Module MouseKeybord


    Private oHK_Meform As System.Windows.Forms.Form
    Private oHK_Keycode As Integer


    Public Enum Zen_Noe_Lang
        z_Farsi = &H429
        z_English = &H409
    End Enum
    ''' <summary>
    ''' Drag state for the mouse handlers. Mouse_x and Mouse_y keep the press point in the pressed
    ''' control's own coordinates, which serves as the anchor while the form moves.
    ''' </summary>
    Public Mouse_Drog As Boolean, Mouse_x As Double, Mouse_y As Double
    '  Mnu_Key Control 
    'Button.
    Public Sub Mdl_Mouse_Down(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal ZmindOpj As Object)
        ' The late-bound object must expose a Cursor property; the move cursor stays until
        ' Mdl_Mouse_Up restores the default.
        Mouse_Drog = True
        Mouse_y = e.Y
        Mouse_x = e.X
        ZmindOpj.Cursor = System.Windows.Forms.Cursors.SizeAll
    End Sub
    Public Sub Mdl_Mouse_Up(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal ZmindOpj As Object)
        Mouse_Drog = False
        ZmindOpj.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Shifts the form by the pointer's distance from the press point. For example, a press at (10,
    ''' 5) followed by a pointer at (14, 3) moves the form 4 right and 2 up. The form moves with the
    ''' pointer, so each later event adds only the movement since the previous one.
    ''' </summary>
    Public Sub Mdl_Mouse_Move(ByVal e As System.Windows.Forms.MouseEventArgs, ByVal ZmindOpj As Object, ByVal MeForm As Windows.Forms.Form)
        If Mouse_Drog Then
            MeForm.Left = MeForm.Left + e.X - Mouse_x
            MeForm.Top = MeForm.Top + e.Y - Mouse_y
        End If
    End Sub
    ''' <summary>
    ''' Sender is late-bound, so the buttons are found by name at run time and clicked; a form
    ''' without one of these names raises an error that is suppressed here rather than passed to
    ''' the caller.
    ''' </summary>
    Public Sub MDL_Hot_key(ByVal sender As Object, ByVal KeyCode As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        ' Only Control combinations and F12, with or without Control, are handled. Pressing
        ' Control by itself arrives as ControlKey and is dropped on the next line.
        If KeyCode.Control Or KeyCode.KeyCode = Windows.Forms.Keys.F12 Then
            If KeyCode.KeyCode = Windows.Forms.Keys.ControlKey Then Exit Sub
            Select Case KeyCode.KeyCode
                'SaveInformatiin
                Case Windows.Forms.Keys.S
                    ' Save and send are tried separately, so a form with both buttons focusable
                    ' gets both clicks. Focus is moved before each click so that the previously
                    ' focused control raises its Leave and Validating events first.
                    If sender.Controls("cmdSave").CanFocus = True Then sender.Controls("cmdSave").Focus() : sender.Controls("cmdSave").PerformClick()
                    If sender.Controls("cmdSend").CanFocus = True Then sender.Controls("cmdSend").Focus() : sender.Controls("cmdSend").PerformClick()
                Case Windows.Forms.Keys.A
                    If sender.Controls("CmdDeffult").CanFocus Then sender.Controls("CmdDeffult").Focus() : sender.Controls("CmdDeffult").PerformClick()
                Case Windows.Forms.Keys.M
                    If sender.Controls("CmdMore").CanFocus Then sender.Controls("CmdMore").Focus() : sender.Controls("CmdMore").PerformClick()
                Case Windows.Forms.Keys.N
                    ' The cmdSNew and cmdNO fallbacks are tried only when cmdNew cannot take
                    ' focus.
                    If sender.Controls("cmdNew").CanFocus Then
                        sender.Controls("cmdNew").Focus() : sender.Controls("cmdNew").PerformClick()
                    Else
                        If sender.Controls("cmdSNew").CanFocus Then sender.Controls("cmdSNew").Focus() : sender.Controls("cmdSNew").PerformClick()
                        If sender.Controls("cmdNO").CanFocus Then sender.Controls("cmdNO").Focus() : sender.Controls("cmdNO").PerformClick()
                    End If
                Case Windows.Forms.Keys.E
                    If sender.Controls("cmdEdit").CanFocus Then
                        sender.Controls("cmdEdit").Focus() : sender.Controls("cmdEdit").PerformClick()
                    Else
                        If sender.Controls("cmdSEdit").CanFocus Then sender.Controls("cmdSEdit").Focus() : sender.Controls("cmdSEdit").PerformClick()
                    End If
                Case Windows.Forms.Keys.D
                    If sender.Controls("cmdDelete").CanFocus Then
                        sender.Controls("cmdDelete").Focus() : sender.Controls("cmdDelete").PerformClick()
                    Else
                        If sender.Controls("cmdSDelete").CanFocus Then sender.Controls("cmdSDelete").Focus() : sender.Controls("cmdSDelete").PerformClick()
                    End If
                Case Windows.Forms.Keys.Enter
                    If sender.Controls("cmdSelect").CanFocus Then sender.Controls("cmdSelect").Focus() : sender.Controls("cmdSelect").PerformClick()
                    ' Only cmdOK is checked by key before use. When no child has that key, its
                    ' click is skipped and the CmdReport check still runs.
                    If sender.Controls.IndexOfKey("cmdOK") > -1 Then
                        If sender.Controls("cmdOK").CanFocus Then sender.Controls("cmdOK").Focus() : sender.Controls("cmdOK").PerformClick()
                    End If
                    If sender.Controls("CmdReport").CanFocus Then sender.Controls("CmdReport").Focus() : sender.Controls("CmdReport").PerformClick()
                Case Windows.Forms.Keys.P
                    If sender.Controls("cmdPrint").CanFocus Then sender.Controls("cmdPrint").Focus() : sender.Controls("cmdPrint").PerformClick()
                    'Search
                Case Windows.Forms.Keys.F
                    If sender.Controls("cmdFind").CanFocus Then sender.Controls("cmdFind").Focus() : sender.Controls("cmdFind").PerformClick()
                    'kardex
                Case Windows.Forms.Keys.K
                    If sender.Controls("cmdKardex").CanFocus Then sender.Controls("cmdKardex").Focus() : sender.Controls("cmdKardex").PerformClick()
                Case Windows.Forms.Keys.Back
                    If sender.Controls("cmdPer").CanFocus Then sender.Controls("cmdPer").Focus() : sender.Controls("cmdPer").PerformClick()
                    'Exit
                Case Windows.Forms.Keys.F12
                    If sender.Controls("cmdExit").CanFocus Then sender.Controls("cmdExit").Focus() : sender.Controls("cmdExit").PerformClick()
                Case Windows.Forms.Keys.T
                    If sender.Controls("cmdTatbigh").CanFocus Then sender.Controls("cmdTatbigh").Focus() : sender.Controls("cmdTatbigh").PerformClick()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Returns True only after a focus request on an object that reports CanFocus. A False
    ''' CanFocus, or any late-bound error, reaches the label and returns the default False.
    ''' </summary>
    Public Function Focus_(ByVal sender As Object) As Boolean
        On Error GoTo exit_
        If sender.CanFocus Then sender.Focus() : Return True
exit_:
    End Function
    ''' <summary>
    ''' Only Cmd_Setting returns a real result, the settings dialog's DialogResult. Every other key,
    ''' and an early exit, returns the default DialogResult.None.
    ''' </summary>
    Public Function MDL_Zmind_ClickS(ByVal Meform As System.Windows.Forms.Form, ByVal Key As Zmind.Key, ByVal mName As String) As Windows.Forms.DialogResult
        ' Forms are compared by Name, so the settings key does nothing on the graphic form itself.
        If Meform.Name = frm_ST_Graphic.Name And Key = Zmind.Key.Cmd_Setting Then
            Exit Function
        End If
        Select Case Key
            Case Zmind.Key.Cmd_Setting
                ' Exit Select skips the dialog and leaves the function returning
                ' DialogResult.None.
                If Graphic_Enabled = False Then
                    Exit Select
                End If
                Dim FGra As System.Windows.Forms.Form
                FGra = New frm_ST_Graphic
                ' These module-level values are set before ShowDialog, so they hold the calling
                ' form and name while the modal dialog runs.
                Gr_Form = Meform
                Gr_Name = mName
                MDL_Zmind_ClickS = FGra.ShowDialog(Meform)
                ' A form shown with ShowDialog is not disposed when it closes, so it is disposed
                ' here explicitly.
                FGra.Dispose()
                Return MDL_Zmind_ClickS
            Case Zmind.Key.Cmd_End
                Meform.Close()
            Case Zmind.Key.Cmd_Help
                MdlsPoblic.Mdl_HelpLoding(Meform)
            Case Zmind.Key.Cmd_Min
                Meform.WindowState = Windows.Forms.FormWindowState.Minimized
            Case Zmind.Key.Cmd_Lock
                MdiMainForm.Mdl_Hide()
        End Select
    End Function
    Public Sub Mdl_Mouse_Pointer(ByVal Noe_Pointer As Integer)
        ' Zero gives the default cursor; any other value, such as 1 or -1, gives the wait cursor.
        Cursor.Current = If(Noe_Pointer = 0, Cursors.Default, Cursors.WaitCursor)
    End Sub
    Public Sub Mdl_Chang_Lang(ByVal z_Lang As Zen_Noe_Lang)
        Dim i_Language As System.Windows.Forms.InputLanguage = System.Windows.Forms.InputLanguage.DefaultInputLanguage
        Dim y_Language As System.Windows.Forms.InputLanguage = System.Windows.Forms.InputLanguage.CurrentInputLanguage
        Dim s_Language As System.Windows.Forms.InputLanguage = Nothing
        ' Takes the first installed input language whose culture LCID equals the requested enum
        ' value.
        For Each s_Language In System.Windows.Forms.InputLanguage.InstalledInputLanguages
            If s_Language.Culture.LCID = z_Lang Then Exit For
        Next

        System.Windows.Forms.InputLanguage.CurrentInputLanguage = s_Language
    End Sub
    Public Sub MDL_Num_Adad(ByRef e As System.Windows.Forms.KeyPressEventArgs, Optional ByVal Char_Valed As String = "")
        ' Backspace always passes so that typed text can still be erased.
        If e.KeyChar = vbBack Then Exit Sub
        If Char_Valed <> "" Then
            ' A key counts as a digit when Val of it, turned back to text, equals itself. For
            ' example, "7" gives 7 and then "7", so it passes, while "a" gives 0 and then "0", so
            ' it is blocked.
            If e.KeyChar.ToString <> Trim(CStr(Val(e.KeyChar.ToString))) Then
                ' Char_Valed is used as a Like pattern. A single character such as "." allows only
                ' that character, and a bracket list such as "[.-]" allows any listed one. A plain
                ' multi-character string can never match a single key.
                If e.KeyChar.ToString Like "*" & Char_Valed & "*" Then
                    Exit Sub
                End If
                e.Handled = True
            End If
            Exit Sub
        End If
        If e.KeyChar.ToString <> Trim(CStr(Val(e.KeyChar.ToString))) Then e.Handled = True
    End Sub
End Module
