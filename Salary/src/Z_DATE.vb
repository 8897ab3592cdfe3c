' A date entry control split into three text boxes, filled left to right as year, month and day,
' with a calendar button beside them. Typing flows through the KeyPress, TextChanged and LostFocus
' handlers: input is limited, month and day are capped, a full field passes focus to the next one,
' and a field that is left is padded into full form. GotBool is shared state that separates typing
' from text set in code. z_Text joins or splits the three fields with "/", and setting it runs the
' same padding as leaving a field.
Imports System.Globalization

Public Class Z_Date
    ''' <summary>
    ''' Raised after every text change in any of the three fields, with the control itself as
    ''' sender.
    ''' </summary>
    Public Event Change(ByVal Sender As Object, ByVal e As System.EventArgs)
    Public Event Z_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    ''' <summary>
    ''' True only while a field has focus from GotFocus; TxT_Change moves focus forward only while
    ''' this is set, so text set in code never moves focus.
    ''' </summary>
    Private GotBool As Boolean = False
    Private PDate As New PersianCalendar

    Private Sub TXT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT3.GotFocus, TXT2.GotFocus, TXT1.GotFocus
        Dim nam = sender.name
        If nam = TXT1.Name Then
            ' The year field selects two characters from index 2, so with a four-character year
            ' such as "1385" the last two digits are highlighted for overtyping.
            sender.select(2, 2)
        ElseIf nam = TXT2.Name OrElse nam = TXT3.Name Then
            sender.SelectAll()
        End If
        GotBool = True
    End Sub

    Private Sub TXT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXT3.KeyPress, TXT2.KeyPress, TXT1.KeyPress
        Select Case sender.Name
            Case TXT1.Name, TXT2.Name, TXT3.Name
                MDL_Num_Adad(e, "")
        End Select

        ' Enter moves to the next field; on the day field it raises Z_KeyLost instead, and
        ' Z_KeyPress is raised for Enter in any field.
        If e.KeyChar = Chr(13) Then
            Select Case sender.name
                Case TXT1.Name : TXT2.Focus()
                Case TXT2.Name : TXT3.Focus()
                Case TXT3.Name : RaiseEvent Z_KeyLost(Me, e)
            End Select
            RaiseEvent Z_KeyPress(Me, e)
        End If
    End Sub

    Private Sub TXT_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT3.KeyUp, TXT2.KeyUp, TXT1.KeyUp
        ' Left arrow with the caret at MaxLength goes to the previous field, and Right arrow with
        ' the caret at 0 goes to the next one.
        If e.KeyCode = Keys.Left Then
            Select Case sender.name
                Case TXT2.Name : If sender.SelectionStart = sender.MaxLength Then TXT1.Focus()
                Case TXT3.Name : If sender.SelectionStart = sender.MaxLength Then TXT2.Focus()
            End Select
        End If
        If e.KeyCode = Keys.Right Then
            Select Case sender.name
                Case TXT1.Name : If TXT1.SelectionStart = 0 Then TXT2.Focus()
                Case TXT2.Name : If TXT2.SelectionStart = 0 Then TXT3.Focus()
            End Select
        End If


    End Sub

    Private Sub TXT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT3.LostFocus, TXT2.LostFocus, TXT1.LostFocus
        GotBool = False
        Dim Nam = sender.name
        If Nam = TXT1.Name Then
            ' A year that already fills MaxLength is kept. Shorter entries get a prefix, for
            ' example "5" becomes "1385" and "92" becomes "1392", and an empty entry becomes the
            ' current PersianCalendar year.
            If Len(TXT1.Text) = TXT1.MaxLength Then Exit Sub
            Select Case Len(TXT1.Text)
                Case 0 : sender.text = PDate.GetYear(Now)
                Case 1 : sender.text = "138" & sender.text
                Case 2 : sender.text = "13" & sender.text
                Case 3 : sender.text = "1" & sender.text
            End Select
        ElseIf Nam = TXT2.Name Then
            ' Zero or empty falls back to today's month; a short value is first left-padded with
            ' "0", then right-padded with "1" if still short, so with MaxLength 2 "7" becomes
            ' "07".
            If Val(sender.text) = 0 Then sender.text = PDate.GetMonth(Now)
            If Len(sender.text) <> sender.MaxLength Then sender.text = "0" & sender.text
            If Len(sender.text) <> sender.MaxLength Then sender.text = sender.text & "1"
        ElseIf Nam = TXT3.Name Then
            If Val(sender.text) = 0 Then sender.text = PDate.GetDayOfMonth(Now)
            If Len(sender.text) <> sender.MaxLength Then sender.text = "0" & sender.text
            If Len(sender.text) <> sender.MaxLength Then sender.text = sender.text & "1"
        End If

        GotBool = False
    End Sub

    Private Sub TxT_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXT3.TextChanged, TXT2.TextChanged, TXT1.TextChanged
        Select Case sender.name
            Case TXT1.Name
            ' Month values over 12 are clamped to 12, while day values over 31 are reset to "01",
            ' not clamped.
            Case TXT2.Name : If Val(sender.Text) > 12 Then sender.Text = 12 : sender.Selectall()
            Case TXT3.Name : If Val(sender.Text) > 31 Then sender.Text = "01" : sender.Selectall()
        End Select
        If GotBool = True Then
            ' Only a full year or month field auto-advances; the day field never moves focus by
            ' itself.
            If Len(sender.text) = sender.MaxLength And sender.name <> TXT3.Name Then
                Select Case sender.name
                    Case TXT1.Name : If sender.CanFocus Then TXT2.Focus()
                    Case TXT2.Name : If sender.CanFocus Then TXT3.Focus()
                End Select
            End If
        End If
        RaiseEvent Change(Me, e)
        ' Calls the enabled-state handler directly, so the background colours are also refreshed
        ' on every text change.
        Z_SH_EnabledChanged(Me, e)
    End Sub

    Private Sub Z_Date_BackColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.BackColorChanged
        ' Transparent is not copied into the text boxes, so they keep their last solid colour when
        ' the control is disabled.
        If Me.BackColor <> Color.Transparent Then
            TXT1.BackColor = Me.BackColor
            TXT2.BackColor = TXT1.BackColor
            TXT3.BackColor = TXT1.BackColor
        End If
    End Sub

    Private Sub Z_Date_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        Me.BackColor = TXT1.BackColor
        If Me.Enabled = False Then Me.BackColor = Color.Transparent
    End Sub
    Dim x_IS_No_Sale As Boolean = True
    Private Sub Z_Date_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GotBool = False
        ' z_IS_No_Sale has to be set before Load. When it is False the year field is locked and
        ' typing starts at the month.
        If x_IS_No_Sale = False Then
            TXT1.Enabled = False : TXT2.Focus()
        Else
            TXT1.Focus()
        End If
    End Sub
    Private m_dateM As Object
    Public Property z_Text() As String
        Get
            m_dateM = TXT1.Text & "/" & TXT2.Text & "/" & TXT3.Text
            Return m_dateM
        End Get
        Set(ByVal value As String)
            GotBool = False
            ' An empty value leaves the fields unchanged. Otherwise the value needs at least two
            ' "/" separators, because parts 0 to 2 are indexed directly, and each part is padded
            ' as if its field had lost focus.
            If value = "" Then Exit Property
            Dim Ss() As String = Split(value, "/")
            TXT1.Text = Ss(0) : TXT_LostFocus(TXT1, Nothing)
            TXT2.Text = Ss(1) : TXT_LostFocus(TXT2, Nothing)
            TXT3.Text = Ss(2) : TXT_LostFocus(TXT3, Nothing)
            m_dateM = TXT1.Text & "/" & TXT2.Text & "/" & TXT3.Text
        End Set
    End Property

    Public Property z_IS_No_Sale() As Boolean
        Get
            Return x_IS_No_Sale
        End Get
        Set(ByVal value As Boolean)
            x_IS_No_Sale = value
        End Set
    End Property
    Private m_EnabledBackColor As Color = Color.Empty
    Private Sub Z_SH_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If sender.enabled = False Then
            ' The first text box colour is remembered only on the first disable, so repeated
            ' disables keep that original colour.
            If m_EnabledBackColor.IsEmpty Then m_EnabledBackColor = TXT1.BackColor
            Me.BackColor = System.Drawing.SystemColors.ButtonFace
        Else
            If Not m_EnabledBackColor.IsEmpty Then Me.BackColor = m_EnabledBackColor : m_EnabledBackColor = Color.Empty
            Me.BackColor = TXT1.BackColor
        End If
    End Sub

    Private Sub ZDate_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Width is shared out after a square button of side Height and a 30-pixel reserve. The
        ' year gets two shares and month and day one each, so Width 130 and Height 20 give 20,
        ' giving 40/20/20.
        Dim ww As Long = ((Me.Width - Me.Height) - 30) / 4
        Dim TT As Long = CLng((Me.Height - TXT1.Height) / 2)
        Calend.Left = 0 : Calend.Top = 0 : Calend.Height = Me.Height - 2 : Calend.Width = Me.Height
        TXT1.Left = Me.Height : TXT1.Top = TT : TXT1.Width = ww * 2 : TXT1.Height = Me.Height
        Label1.Left = TXT1.Left + TXT1.Width : Label1.Top = TT
        TXT2.Left = Label1.Left + Label1.Width : TXT2.Top = TT : TXT2.Width = ww : TXT2.Height = Me.Height
        Label2.Left = TXT2.Width + TXT2.Left : Label2.Top = TT
        TXT3.Left = Label2.Left + Label2.Width : TXT3.Top = TT : TXT3.Width = ww : TXT3.Height = Me.Height

        Me.BackColor = TXT1.BackColor
        If Me.Enabled = False Then Me.BackColor = Color.Transparent
    End Sub
    Public Sub Calend_Click(sender As Object, e As EventArgs) Handles Calend.Click
        Dim Dat As String
        Dat = MDL_K_Taghvim(Me.FindForm, Me.z_Text)
        ' For a String, comparing with Nothing is also true for "", so a cancelled or empty
        ' calendar result leaves the date unchanged.
        If Dat = Nothing Then Exit Sub
        Me.z_Text = Dat
    End Sub
    Public Sub New()
        InitializeComponent()
        ' Goes through the z_Text setter, so the initial value is split and padded like any
        ' assigned date.
        Me.z_Text = MeDate
    End Sub
End Class
