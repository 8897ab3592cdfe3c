''' <summary>
''' Title-bar user control with a centred caption label lblTxT and five picture-box buttons (End,
''' Setting, Help, Min, Lock). The buttons are packed against the right edge in that fixed order,
''' and hidden ones are skipped. Layout runs through MeResize: it resets the shared counter Num_Pic,
''' places each visible button, then re-centres the caption in the width left over, shrinking its
''' font while it overflows and auto sizing is on. Button images come from ImageList1 in blocks of
''' four per button; the mouse handlers and CmdVisible pick the frame within each block. Clicks are
''' raised as Z_Clicks with a Key value, and mouse down, move and up on the control or its caption
''' are re-raised as Z_Mouse_* events with the control as sender.
''' </summary>
Public Class Zmind
    ''' <summary>
    ''' Count of buttons placed in the current layout pass. MeResize zeroes it and LeftPic
    ''' increments it, so after a pass it equals the number of visible buttons, which
    ''' lblTxT_TextChanged uses to size the caption area.
    ''' </summary>
    Private Num_Pic As Integer

#Region "شروع و ايجاد"
    ''' <summary>
    ''' When True, the caption font is shrunk one point at a time until the label fits. It is set
    ''' True on load and changed through Z_Auto_Size.
    ''' </summary>
    Private Auto_S As Boolean
    ''' <summary>
    ''' راه اندازی کنتل ایجاد و نمایش
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Zmin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Auto_S = True
        ' ImageList1 holds four frames per button, so 0, 4, 8, 12 and 16 are the first frames of
        ' End, Setting, Help, Min and Lock.
        PicEnd.Image = ImageList1.Images(0)
        PicSetting.Image = ImageList1.Images(4)
        PicHelp.Image = ImageList1.Images(8)
        PicMin.Image = ImageList1.Images(12)
        PicLock.Image = ImageList1.Images(16)
    End Sub
    ''' <summary>
    ''' Places the next button one Height-wide slot further left from the right edge. For example,
    ''' with Width 300 and Height 30 the first visible button goes to Left 270 and the second to
    ''' 240. It relies on Num_Pic having been reset, as MeResize does.
    ''' </summary>
    Private Sub LeftPic(ByVal Pic As PictureBox)
        Num_Pic += 1
        Pic.Left = Width - (Height * Num_Pic)
    End Sub
#End Region

#Region "تنظیم نمایشی کنترل ها"

    ''' <summary>
    ''' نمايش یا عدم نمایش دکمه های انتهایی
    ''' </summary>
    ''' <param name="C_End"></param>
    ''' <param name="C_Setting"></param>
    ''' <param name="C_Help"></param>
    ''' <param name="C_Min"></param>
    ''' <param name="C_Lock"></param>
    Public WriteOnly Property CmdEabled(Optional ByVal C_End As CmdStyle = CmdStyle.Enabled, Optional ByVal C_Setting As CmdStyle = CmdStyle.Enabled, Optional ByVal C_Help As CmdStyle = CmdStyle.Enabled, Optional ByVal C_Min As CmdStyle = CmdStyle.Enabled, Optional ByVal C_Lock As CmdStyle = CmdStyle.Enabled) As Boolean
        Set(ByVal BlV As Boolean)
            ' The BlV value is ignored and only the optional arguments matter; each defaults to
            ' Enabled, so omitting one re-enables that button.
            CmdVisible(PicEnd, C_End)
            CmdVisible(PicSetting, C_Setting)
            CmdVisible(PicHelp, C_Help)
            CmdVisible(PicMin, C_Min)
            CmdVisible(PicLock, C_Lock)
            ' Visibility may have just changed, so the buttons are repacked and the caption
            ' re-centred.
            MeResize()
        End Set
    End Property

#End Region

#Region "راه اندازی و رویداد کنترل"
    ''' <summary>
    ''' Sets frame Index (0 to 3) within the sender's four-image block, choosing the block by
    ''' matching the sender's Name against each button.
    ''' </summary>
    Private Sub M_Pic_Load(ByVal Sender As Object, ByVal Index As Integer)
        ' Any error here, such as an index missing from ImageList1, is skipped and the button
        ' keeps its current image.
        On Error Resume Next
        Select Case Sender.name
            Case PicEnd.Name
                Sender.Image = ImageList1.Images(Index)
            Case PicSetting.Name
                Sender.Image = ImageList1.Images(Index + 4)
            Case PicHelp.Name
                Sender.Image = ImageList1.Images(Index + 8)
            Case PicMin.Name
                Sender.Image = ImageList1.Images(Index + 12)
            Case PicLock.Name
                Sender.Image = ImageList1.Images(Index + 16)

        End Select
    End Sub
    ''' <summary>
    ''' Frame 2 shows while a button is held down; MouseUp and MouseLeave return it to frame 0, and
    ''' MouseEnter shows frame 1.
    ''' </summary>
    Private Sub PicBtn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicHelp.MouseDown, PicEnd.MouseDown, PicSetting.MouseDown, PicMin.MouseDown, PicLock.MouseDown
        M_Pic_Load(sender, 2)
    End Sub

    Private Sub PicBtn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PicHelp.MouseUp, PicEnd.MouseUp, PicSetting.MouseUp, PicMin.MouseUp, PicLock.MouseUp
        M_Pic_Load(sender, 0)
    End Sub
    Private Sub PicBtn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicHelp.MouseLeave, PicEnd.MouseLeave, PicSetting.MouseLeave, PicLock.MouseLeave, PicMin.MouseLeave
        M_Pic_Load(sender, 0)
    End Sub

    Private Sub PicEnd_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles PicHelp.MouseEnter, PicEnd.MouseEnter, PicSetting.MouseEnter, PicLock.MouseEnter, PicMin.MouseEnter
        M_Pic_Load(sender, 1)
    End Sub

    ''' <summary>
    ''' Keeps the caption colour tied to the control's ForeColor.
    ''' </summary>
    Private Sub Zmind_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ForeColorChanged
        lblTxT.ForeColor = ForeColor
    End Sub
#End Region

#Region "رویداد رو کلیک دکمه های انتهایی"

    ''' <summary>
    ''' Values passed in Z_Clicks to say which button was clicked.
    ''' </summary>
    Public Enum Key
        ''' <summary>
        ''' دکمه بستن
        ''' </summary>
        ''' <remarks></remarks>
        Cmd_End = 0
        ''' <summary>
        ''' دکمه تنظیم
        ''' </summary>
        ''' <remarks></remarks>
        Cmd_Setting = 1
        ''' <summary>
        ''' دكمه راهنما
        ''' </summary>
        ''' <remarks></remarks>
        Cmd_Help = 2
        ''' <summary>
        ''' دکمه مینیمم
        ''' </summary>
        ''' <remarks></remarks>
        Cmd_Min = 3
        ''' <summary>
        ''' دکمه قفل
        ''' </summary>
        ''' <remarks></remarks>
        Cmd_Lock = 4
    End Enum

    Public Event Z_Clicks(ByVal Sender As Object, ByVal Key As Key)

    ''' <summary>
    ''' Maps the clicked picture box to its Key by Name; the raised sender is the control itself,
    ''' not the picture box.
    ''' </summary>
    Private Overloads Sub Pic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PicEnd.Click, PicHelp.Click, PicLock.Click, PicSetting.Click, PicMin.Click
        Select Case sender.name
            Case PicEnd.Name
                RaiseEvent Z_Clicks(Me, Key.Cmd_End)
            Case PicSetting.Name
                RaiseEvent Z_Clicks(Me, Key.Cmd_Setting)
            Case PicHelp.Name
                RaiseEvent Z_Clicks(Me, Key.Cmd_Help)
            Case PicMin.Name
                RaiseEvent Z_Clicks(Me, Key.Cmd_Min)
            Case PicLock.Name
                RaiseEvent Z_Clicks(Me, Key.Cmd_Lock)
        End Select
    End Sub
#End Region

#Region "تغییر اندازه پنل انتهای و کپشن"
    ''' <summary>
    ''' Also called directly after layout and font changes. It centres the label in the space left
    ''' of the buttons. For example, with Width 300, Height 30, five visible buttons and a label 170
    ''' wide, Left = (300 - 150 - 170) / 2 = -10, so with auto sizing on the font drops one point
    ''' and the measurement repeats.
    ''' </summary>
    Private Sub lblTxT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTxT.TextChanged
ReIn:
        ' Switching AutoSize off and on again makes the label size itself to the current text and
        ' font before its Width is used below.
        lblTxT.AutoSize = False
        lblTxT.AutoSize = True
        lblTxT.Left = (Width - (Height * Num_Pic) - lblTxT.Width) / 2
        lblTxT.Top = (Height - lblTxT.Height) / 2
        ' The loop stops once the label fits, auto sizing is off or the font reaches 3. Shrinking
        ' is never undone here, so a shorter caption keeps the smaller font until Z_Font or
        ' Z_Font_Size sets it again.
        If lblTxT.Left < 0 And Auto_S = True And lblTxT.Font.Size > 3 Then
            lblTxT.Font = New Font(lblTxT.Font.Name, lblTxT.Font.Size - 1, lblTxT.Font.Style, lblTxT.Font.Unit)
            GoTo ReIn
        End If
    End Sub

    ''' <summary>
    ''' Reads back a button's CmdStyle: enabled gives Enabled, disabled but visible gives Disabled,
    ''' and otherwise UnVisible. An enabled button counts as Enabled even when it is not visible.
    ''' </summary>
    Private Function Cmd_Visible(ByVal Sender As Object) As CmdStyle
        Select Case Sender.Enabled
            Case True
                Cmd_Visible = CmdStyle.Enabled
            Case False
                If Sender.visible = True Then
                    Cmd_Visible = CmdStyle.Disabled
                Else
                    Cmd_Visible = CmdStyle.UnVisible
                End If
        End Select
    End Function

    ''' <summary>
    ''' Applies a CmdStyle to one button, showing frame 3 for Disabled and frame 0 for Enabled.
    ''' </summary>
    Private Sub CmdVisible(ByVal Sender As Object, ByVal Blv As CmdStyle)
        Select Case Blv
            Case CmdStyle.Disabled
                Sender.Visible = True
                Sender.Enabled = False
                M_Pic_Load(Sender, 3)
            Case CmdStyle.Enabled
                Sender.Visible = True
                Sender.Enabled = True
                M_Pic_Load(Sender, 0)
            ' A hidden button keeps whatever image it had; the image is set again the next time
            ' the button becomes Enabled or Disabled.
            Case CmdStyle.UnVisible
                Sender.Visible = False
                Sender.Enabled = False
        End Select
    End Sub

#End Region

#Region "حرکت بستن فرم های وینپخ"

    ''' <summary>
    ''' Mouse events on the control and on its caption are both re-raised through these with Me as
    ''' sender, so a host handles a single source whichever part was hit.
    ''' </summary>
    Public Event Z_Mouse_Down(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event Z_Mouse_Move(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Event Z_Mouse_Up(ByVal Sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Private Sub Zmind_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        RaiseEvent Z_Mouse_Down(Me, e)
    End Sub

    Private Sub Zmind_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        RaiseEvent Z_Mouse_Move(Me, e)
    End Sub

    Private Sub Zmind_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        RaiseEvent Z_Mouse_Up(Me, e)
    End Sub

    ''' <summary>
    ''' Buttons are squares of Height - 5 placed 2 pixels from the top, while their horizontal slots
    ''' are Height wide, which leaves a gap between them.
    ''' </summary>
    Private Sub Zmin_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' A zero width leaves nothing to lay out.
        If Width = 0 Then Exit Sub
        Dim MyY As Long = Height - 5
        ' Placement uses only Width, Height and visibility, so it can run before the buttons are
        ' resized below.
        MeResize()
        PicEnd.Top = 2
        PicEnd.Width = MyY
        PicEnd.Height = MyY
        PicSetting.Top = 2
        PicSetting.Width = MyY
        PicSetting.Height = MyY
        PicHelp.Top = 2
        PicHelp.Width = MyY
        PicHelp.Height = MyY
        PicMin.Top = 2
        PicMin.Width = MyY
        PicMin.Height = MyY
        PicLock.Top = 2
        PicLock.Width = MyY
        PicLock.Height = MyY
    End Sub

    Private Sub Zmind_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Button visibility reads False while the host form is hidden, so place them again once shown.
        If Visible Then MeResize()
    End Sub

    Private Sub MeResize()
        ' Reset before placing so that repeated layout passes don't push the buttons further left.
        Num_Pic = 0
        If PicEnd.Visible Then LeftPic(PicEnd)
        If PicSetting.Visible Then LeftPic(PicSetting)
        If PicHelp.Visible Then LeftPic(PicHelp)
        If PicMin.Visible Then LeftPic(PicMin)
        If PicLock.Visible Then LeftPic(PicLock)
        ' Re-centres the caption now that Num_Pic holds the visible button count.
        lblTxT_TextChanged(lblTxT, Nothing)
    End Sub
    Private Sub lblTxT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTxT.MouseDown
        RaiseEvent Z_Mouse_Down(Me, e)
    End Sub
    Private Sub lblTxT_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTxT.MouseMove
        RaiseEvent Z_Mouse_Move(Me, e)
    End Sub
    Private Sub lblTxT_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblTxT.MouseUp
        RaiseEvent Z_Mouse_Up(Me, e)
    End Sub

#End Region

#Region "خصوصيات قابل دسترسي"
    ''' <summary>
    ''' Enabled shows and enables a button; Disabled shows it on frame 3 with clicks off; UnVisible
    ''' hides it and frees its slot in the layout.
    ''' </summary>
    Public Enum CmdStyle
        Enabled
        Disabled
        UnVisible
    End Enum

    Public Overridable Property Z_Font() As Font
        Set(ByVal value As Font)
            lblTxT.Font = value
            lblTxT_TextChanged(lblTxT, Nothing)
        End Set
        Get
            Return lblTxT.Font
        End Get
    End Property

    ''' <summary>
    ''' Changes only the size, keeping the current font name, style and unit; the getter converts
    ''' the Single size to Integer.
    ''' </summary>
    Public Overridable Property Z_Font_Size() As Integer
        Set(ByVal value As Integer)
            lblTxT.Font = New Font(lblTxT.Font.Name, value, lblTxT.Font.Style, lblTxT.Font.Unit)
            lblTxT_TextChanged(lblTxT, Nothing)
        End Set
        Get
            Return lblTxT.Font.Size
        End Get
    End Property

    Public Overridable Property Z_Auto_Size() As Boolean
        Set(ByVal value As Boolean)
            Auto_S = value
            lblTxT_TextChanged(lblTxT, Nothing)
        End Set
        Get
            Return Auto_S
        End Get
    End Property

    ''' <summary>
    ''' Setting Text raises lblTxT.TextChanged, which lays out the caption again.
    ''' </summary>
    Public Overridable Property Z_Caption() As String
        Set(ByVal value As String)
            lblTxT.Text = value
        End Set
        Get
            Return lblTxT.Text
        End Get
    End Property

    ''' <summary>
    ''' Each tooltip text is stored in ToolTip1 against its picture box.
    ''' </summary>
    Public Overridable Property Z_ToolTip_End() As String
        Set(ByVal value As String)
            ToolTip1.SetToolTip(PicEnd, value)
        End Set
        Get
            Return ToolTip1.GetToolTip(PicEnd)
        End Get
    End Property


    Public Overridable Property Z_ToolTip_Setting() As String
        Set(ByVal value As String)
            ToolTip1.SetToolTip(PicSetting, value)
        End Set
        Get
            Return ToolTip1.GetToolTip(PicSetting)
        End Get
    End Property

    Public Overridable Property Z_ToolTip_Help() As String
        Set(ByVal value As String)
            ToolTip1.SetToolTip(PicHelp, value)
        End Set
        Get
            Return ToolTip1.GetToolTip(PicHelp)
        End Get
    End Property

    Public Overridable Property Z_ToolTip_Min() As String
        Set(ByVal value As String)
            ToolTip1.SetToolTip(PicMin, value)
        End Set
        Get
            Return ToolTip1.GetToolTip(PicMin)
        End Get
    End Property

    Public Overridable Property Z_ToolTip_Lock() As String
        Set(ByVal value As String)
            ToolTip1.SetToolTip(PicLock, value)
        End Set
        Get
            Return ToolTip1.GetToolTip(PicLock)
        End Get
    End Property
    ''' <summary>
    ''' Only a True value applies the texts; each omitted argument falls back to its default
    ''' caption.
    ''' </summary>
    Public WriteOnly Property ToolTip_Text(Optional ByVal T_End As String = "بستن", Optional ByVal T_Setting As String = "تنظيمات", Optional ByVal T_Help As String = "راهنما", Optional ByVal T_Min As String = "كوچك كردن", Optional ByVal T_Lock As String = "قفل امنيتي") As Boolean
        Set(ByVal value As Boolean)
            If value Then
                ToolTip1.SetToolTip(PicEnd, T_End)
                ToolTip1.SetToolTip(PicSetting, T_Setting)
                ToolTip1.SetToolTip(PicHelp, T_Help)
                ToolTip1.SetToolTip(PicMin, T_Min)
                ToolTip1.SetToolTip(PicLock, T_Lock)
            End If

        End Set
    End Property

    ''' <summary>
    ''' Each button property changes that one button and then repacks all of them; the getter reads
    ''' the state back through Cmd_Visible.
    ''' </summary>
    Public Overridable Property Z_End() As CmdStyle
        Set(ByVal value As CmdStyle)
            CmdVisible(PicEnd, value)
            MeResize()
        End Set
        Get
            Return Cmd_Visible(PicEnd)
        End Get
    End Property

    Public Overridable Property Z_Setting() As CmdStyle
        Set(ByVal value As CmdStyle)
            CmdVisible(PicSetting, value)
            MeResize()
        End Set
        Get
            Return Cmd_Visible(PicSetting)
        End Get
    End Property

    Public Overridable Property Z_Help() As CmdStyle
        Set(ByVal value As CmdStyle)
            CmdVisible(PicHelp, value)
            MeResize()
        End Set
        Get
            Return Cmd_Visible(PicHelp)
        End Get
    End Property

    Public Overridable Property Z_Min() As CmdStyle
        Set(ByVal value As CmdStyle)
            CmdVisible(PicMin, value)
            MeResize()
        End Set
        Get
            Return Cmd_Visible(PicMin)
        End Get
    End Property

    Public Overridable Property Z_Lock() As CmdStyle
        Set(ByVal value As CmdStyle)
            CmdVisible(PicLock, value)
            MeResize()
        End Set
        Get
            Return Cmd_Visible(PicLock)
        End Get
    End Property

#End Region


End Class
