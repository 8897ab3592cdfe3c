Imports System.Windows.Forms

''' <summary>
''' Drives shown forms as a user does: clicks a button and answers, in turn, the modal windows (dialogs and
''' message boxes) that the click opens; picks grid rows.
''' </summary>
Friend Module ModalAnswers
    ''' <summary>
    ''' Clicks the button; each answer gets the next modal window. Returns the texts of the modal windows
    ''' seen (a message box's message, else the title); windows beyond the answers, and windows that an
    ''' answer leaves open, are cancelled.
    ''' </summary>
    Public Function Click(button As Button, ParamArray answers() As Action(Of Form)) As List(Of String)
        Return Run(AddressOf button.PerformClick, answers)
    End Function

    ''' <summary>As Click, for a step that is not a click.</summary>
    Public Function Run(act As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim seen As New List(Of String), done As New HashSet(Of Form)
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick,
                Sub()
                    For Each f In Application.OpenForms.Cast(Of Form).ToList()
                        If f.Modal AndAlso f.Visible AndAlso done.Add(f) Then
                            Dim i = seen.Count
                            seen.Add(TextOf(f))
                            f.BeginInvoke(New MethodInvoker(
                                Sub()
                                    If i < answers.Length Then answers(i)(f)
                                    If f.DialogResult = DialogResult.None Then f.DialogResult = DialogResult.Cancel
                                End Sub))
                        End If
                    Next
                End Sub
            t.Start()
            act()
        End Using
        ' The program leaves its dialogs undisposed, and Mono leaves some controls of a disposed form undisposed
        ' (the grids in split containers); the finalizer of a tool strip's hosted control (a grid's record count
        ' box) then fails at unload under Mono, so it is not left to run.
        For Each f In done.Concat(Application.OpenForms.Cast(Of Form)())
            KeepFromFinalizer(f)
        Next
        Return seen
    End Function

    Private Sub KeepFromFinalizer(c As Control)
        If TypeOf c Is ToolStrip Then
            For Each item In CType(c, ToolStrip).Items.OfType(Of ToolStripControlHost)()
                GC.SuppressFinalize(item)
            Next
        End If
        For Each child As Control In c.Controls
            KeepFromFinalizer(child)
        Next
    End Sub

    Public Function Answer(Of T As Form)(fill As Action(Of T)) As Action(Of Form)
        Return Sub(f) fill(CType(f, T))
    End Function

    Public Function Reply(result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    Private Function TextOf(f As Form) As String
        Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(message Is Nothing, f.Text, CStr(message.GetValue(f)))
    End Function

    Public Const WM_CONTEXTMENU = &H7B, WM_MOUSEMOVE = &H200, WM_LBUTTONDOWN = &H201, WM_LBUTTONUP = &H202

    ''' <summary>
    ''' Hands the control, in turn, the window messages of a user's mouse at the point of its client area ((-1, -1):
    ''' its centre), as the system does. Mono raises a tool strip's ItemClicked, and gives a context menu its
    ''' SourceControl, only from these, not from PerformClick or Show.
    ''' </summary>
    Public Sub Send(c As Control, at As Drawing.Point, ParamArray messages() As Integer)
        Dim wndProc = GetType(Control).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each m In messages
            wndProc.Invoke(c, {Message.Create(c.Handle, m, New IntPtr(If(m = WM_LBUTTONDOWN, 1, 0)), New IntPtr(at.Y << 16 Or at.X And &HFFFF))})
        Next
    End Sub

    ''' <summary>Makes the first listed record whose field holds the value the grid's current row; returns its position.</summary>
    Public Function Pick(grid As RALVELINDataGridView, field As String, value As Object) As Integer
        Dim i = Array.FindIndex(grid.Rows, Function(r) CType(r.DataRow, DataRowView)(field).ToString() = value.ToString())
        If i >= 0 Then grid.Grid.Row = i
        Return i
    End Function
End Module
