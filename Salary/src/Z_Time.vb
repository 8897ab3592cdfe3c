''' <summary>
''' Provides a two-box time editor, hours then minutes, exposed as one "HH:mm" Text value.
''' Keystrokes, arrow keys and Enter move focus between the boxes. Each text change clamps the
''' value, may jump focus to the minutes box, and raises Change. Leaving a box pads it to its
''' MaxLength. The Text setter clears GotBool before writing, so programmatic writes never trigger
''' the focus jump.
''' </summary>
Public Class Z_Time
    ''' <summary>
    ''' Set true only by a box's GotFocus, and cleared on LostFocus, Load and the Text setter;
    ''' TxT_Change reads it to decide whether a full hour box should hand focus to minutes.
    ''' </summary>
    Private GotBool As Boolean = False

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Event Change As ChangeEventHandler
    Public Event Z_KeyPress As Z_KeyPressEventHandler
    Public Event Z_KeyLost As Z_KeyLostEventHandler

    Private Sub TXT_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    TXT_H.GotFocus, _
    TXT_M.GotFocus
        sender.SelectAll()
        GotBool = True
    End Sub
    Private Sub TXT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
        TXT_H.KeyPress, _
        TXT_M.keypress
        Select Case sender.Name
            Case TXT_H.Name, TXT_M.Name
                MDL_Num_Adad(e, "")

        End Select
        ' Enter in the hour box moves on to minutes, while Enter in the minute box raises
        ' Z_KeyLost; both cases then raise Z_KeyPress with the same args.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Select Case sender.name
                Case TXT_H.Name
                    TXT_M.Focus()
                Case TXT_M.Name
                    RaiseEvent Z_KeyLost(Me, e)

            End Select
            RaiseEvent Z_KeyPress(Me, e)
        End If

    End Sub
    Private Sub TXT_KeyUp(sender As Object, e As KeyEventArgs) Handles _
    TXT_H.KeyUp, _
    TXT_M.KeyUp
        ' Left only leaves the minute box when the caret sits at MaxLength, and Right only leaves
        ' the hour box when the caret is at 0.
        If e.KeyCode = Keys.Left Then
            Select Case sender.name
                Case TXT_H.Name
                Case TXT_M.Name
                    If sender.SelectionStart = sender.MaxLength Then
                        TXT_H.Focus()
                    End If
            End Select
        End If
        If e.KeyCode = Keys.Right Then
            Select Case sender.name
                Case TXT_H.Name
                    If TXT_H.SelectionStart = 0 Then
                        TXT_M.Focus()
                    End If
            End Select
        End If
    End Sub
    Private Sub TXT_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       TXT_H.LostFocus, _
       TXT_M.LostFocus
        GotBool = False
        Select Case sender.name
            Case TXT_H.Name
                ' With a MaxLength of 2, "5" becomes "05", while an empty box becomes "0" on this
                ' line and then "01" on the next.
                If Len(sender.text) <> sender.MaxLength Then sender.text = "0" & sender.text
                If Len(sender.text) <> sender.MaxLength Then sender.text = sender.text & "1"
            Case TXT_M.Name
                If Len(sender.text) <> sender.MaxLength Then sender.text = "0" & sender.text
                If Len(sender.text) <> sender.MaxLength Then sender.text = sender.text & "1"
        End Select
        GotBool = False
    End Sub
    Private Sub TxT_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
       TXT_H.TextChanged, _
       TXT_M.TextChanged
        Select Case sender.name
            Case TXT_H.Name
                ' Val reads "25" as 25, so the box is rewritten to 23; this rewrite fires
                ' TextChanged again, and the second pass finds the value in range.
                If Val(sender.Text) > 23 Then
                    sender.Text = 23
                    sender.Selectall()
                End If
            Case TXT_M.Name
                If Val(sender.Text) > 59 Then
                    sender.Text = "59"
                    sender.Selectall()
                End If
        End Select
        ' Focus jumps only while the user is typing in a focused hour box that has reached
        ' MaxLength, so values written through Text or Reset stay put.
        If GotBool = True Then
            If Len(sender.text) = sender.MaxLength And sender.name <> TXT_M.Name Then
                Select Case sender.name
                    Case TXT_H.Name
                        If sender.CanFocus Then
                            TXT_M.Focus()
                        End If
                End Select
            End If
        End If
        RaiseEvent Change(Me, e)
        ' Called directly so the background colour follows the current Enabled state after every
        ' edit.
        Z_SH_EnabledChanged(Me, e)

    End Sub

    Private Sub Z_Date_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        Me.BackColor = TXT_H.BackColor
        If Enabled = False Then
            Me.BackColor = Color.Transparent
        End If
    End Sub

    Private Sub Z_Date_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GotBool = False
        TXT_H.Focus()
    End Sub
    Private Sub Z_SH_EnabledChanged(sender As Object, e As EventArgs) Handles Me.EnabledChanged
        If sender.enabled = False Then
            Me.BackColor = SystemColors.ButtonFace
        Else
            Me.BackColor = TXT_H.BackColor
        End If
    End Sub
    Private Sub ZDate_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' For a width of 110, Wt is 50, so TXT_H spans 0 to 50, Label2 sits at 45 and TXT_M starts
        ' at 55.
        Dim Wt As Long = (Me.Width - 10) / 2
        Dim Ht As Long = (Me.Height - TXT_H.Height) / 2
        TXT_H.Left = 0
        TXT_H.Top = Ht
        TXT_H.Width = Wt
        TXT_H.Height = Me.Height
        Label2.Left = TXT_H.Width + TXT_H.Left - 5
        Label2.Top = Ht - 5
        TXT_M.Left = Label2.Left + 10
        TXT_M.Top = Ht
        TXT_M.Width = Wt
        TXT_M.Height = Me.Height

        Me.BackColor = TXT_H.BackColor
        If Enabled = False Then
            Me.BackColor = Color.Transparent
        End If
    End Sub

    Public Sub Reset()
        ' Goes through the Text setter below, so the current hour and minute are split and padded
        ' like any other value.
        Me.Text = Now.Hour & ":" & Now.Minute
    End Sub
    Public Property Z_Minute() As Integer
        Get
            ' Val returns 0 for an empty or non-numeric box.
            Return Val(TXT_M.Text)
        End Get
        Set(ByVal Value As Integer)
            ' Writing the box fires TextChanged, so a value above 59 is clamped there.
            TXT_M.Text = Value
        End Set
    End Property
    Public Property Z_Hour() As Integer
        Get
            Return Val(TXT_H.Text)
        End Get
        Set(ByVal Value As Integer)
            TXT_H.Text = Value
        End Set
    End Property
    Private m_dateM As Object
    ''' <summary>
    ''' خروجی : زمان قابل دسترسی میباشد
    ''' </summary>
    ''' <value>رشته زمان بر اساس قالب  
    ''' HH:mm
    ''' میباشد </value>
    ''' <returns>در خاصیت زمان مقدار خارج را برمیگرداند</returns>
    Public Overrides Property Text() As String
        Get
            m_dateM = TXT_H.Text & ":" & TXT_M.Text
            Return m_dateM
        End Get
        Set(ByVal Value As String)
            GotBool = False
            ' An empty string leaves both boxes unchanged.
            If Value = "" Then Exit Property
            If IsDate(value) Then
                TXT_H.Text = Hour(Value)
                TXT_M.Text = Minute(Value)
            Else
                ' Non-date input is split on ":"; "9" fills only the hour box and keeps the old
                ' minutes.
                Dim TIME() As String = Split(Value, ":")
                TXT_H.Text = TIME(0)
                If TIME.Length > 1 Then
                    TXT_M.Text = TIME(1)
                End If
            End If
            ' Passing the boxes directly reuses the padding rule without needing focus events.
            TXT_LostFocus(TXT_H, Nothing)
            TXT_LostFocus(TXT_M, Nothing)
            m_dateM = TXT_H.Text & ":" & TXT_M.Text
        End Set
    End Property


    Public Function S_Data(ByVal Date_T As String) As Date
        ' Pairs the given date string with this control's "HH:mm" Text.
        S_Data = Mdl_Date_To_Miladi(Date_T, Text)
    End Function
    Public Sub L_Data(ByVal xDate As Date)
        TXT_H.Text = xDate.Hour
        TXT_M.Text = xDate.Minute
    End Sub

#Region "Events"

    Public Delegate Sub ChangeEventHandler(ByVal Sender As Object, ByVal e As EventArgs)
    Public Delegate Sub Z_KeyLostEventHandler(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)
    Public Delegate Sub Z_KeyPressEventHandler(sender As Object, e As System.Windows.Forms.KeyPressEventArgs)

#End Region
End Class
