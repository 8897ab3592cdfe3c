''' <summary>
''' Shows one calendar day as a clickable cell. Assigning z_Date with a slash-separated solar date
''' (year/month/day) fills in the solar, Gregorian and lunar day numbers and month names, colours
''' Fridays, and looks up the day's occasion in ST_Taghvim to set a holiday colour and tooltip text.
''' Background colour has three writers: zBackColor sets the resting colour, z_IS_Select switches to
''' the selected colour, and the mouse handlers apply a hover colour and restore the right one on
''' leave. Tool_Yad_Matn must be set before z_Date for the solar-day label highlight to take effect.
''' Double-clicks on inner labels are re-raised as Z_DoubleClick.
''' </summary>
<System.Drawing.ToolboxBitmap("ico.ico")> Public Class Z_K_Taghvim

    Private xxDate As String
    Private xIS_Select As Boolean = False
    Private Def_BackColor As Color = Color.SteelBlue

    ''' <summary>
    ''' Both TextChanged handlers tie a select button's visibility to its label: Val gives 0 for
    ''' "0", blank or non-numeric text, so any of these hides the button.
    ''' </summary>
    Private Sub lblBed_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBed.TextChanged
        CmdSelect.Visible = True
        If Val(sender.text) = 0 Then CmdSelect.Visible = False
    End Sub
    Private Sub lblBes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBes.TextChanged
        CmdSelect2.Visible = True
        If Val(sender.text) = 0 Then CmdSelect2.Visible = False
    End Sub

    Private Sub Z_K_Taghvim_MouseEnter_LBL(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl_Fa.MouseEnter

        ' Only the solar-day label gets the reminder tooltip, and only when reminder text has been
        ' supplied.
        If Tool_Yad_Matn <> "" Then
            Tool_Yad.SetToolTip(sender, Tool_Yad_Matn)
        End If
        Me.BackColor = Color.LightSlateGray
    End Sub

    Private Sub Z_K_Taghvim_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter, Label2.MouseEnter, Lbl_En.MouseEnter,
        CmdSelect.MouseEnter, CmdSelect2.MouseEnter, lblBed.MouseEnter, lblBes.MouseEnter, lbl_Ar.MouseEnter, lbl_ENMah.MouseEnter, lbl_ARMah.MouseEnter
        If zTooltTip <> "" Then
            ToltHelp.ToolTipTitle = Tool_Tatil
            ' The dashed line separates the title, which names the holiday kind set by z_Date,
            ' from the occasion text.
            ToltHelp.SetToolTip(sender, "-------------------------" & ControlChars.NewLine & zTooltTip)
        End If
        Me.BackColor = Color.LightSlateGray
    End Sub

    Private Sub Z_K_Taghvim_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave, lbl_Fa.MouseLeave, Label2.MouseLeave, Lbl_En.MouseLeave,
        CmdSelect.MouseLeave, CmdSelect2.MouseLeave, lblBed.MouseLeave, lblBes.MouseLeave, lbl_Ar.MouseLeave, lbl_ENMah.MouseLeave, lbl_ARMah.MouseLeave
        Me.BackColor = Def_BackColor
        ' Selection wins over the resting colour, so a selected cell keeps its dark highlight
        ' after the pointer leaves.
        If xIS_Select = True Then
            Me.BackColor = Color.DarkSlateGray
        End If
    End Sub
    '-------------------------------------------------
    Public Property zBackColor() As Color
        Get
            Return Def_BackColor
        End Get
        Set(ByVal Value As Color)
            ' The colour is stored as well as applied so that MouseLeave and deselection can
            ' return to it; z_Date also calls this, so loading a date repaints even a selected
            ' cell until the next leave or selection change.
            Def_BackColor = Value
            Me.BackColor = Value
        End Set
    End Property

    Public Property z_IS_Select() As Boolean
        Get
            Return xIS_Select
        End Get
        Set(ByVal Value As Boolean)
            xIS_Select = Value
            If xIS_Select = True Then
                Me.BackColor = Color.DarkSlateGray
            Else
                Me.BackColor = Def_BackColor
            End If
        End Set
    End Property

    Public Property z_Date() As String
        Get
            Return xxDate
        End Get
        Set(ByVal Value As String)
            Dim xxMessage As String
            Dim xType As Integer
            ' Resetting both counters to 0 fires their TextChanged handlers, which hides both
            ' select buttons before any early exit.
            lblBed.Text = 0
            lblBes.Text = 0
            ' A blank value leaves the previous xxDate and labels in place.
            If Value = "" Then Exit Property
            xxDate = Value
            Dim Obj() As String
            Obj = Split(Value, "/")
            Dim d2 As Date
            If Obj.Length > 0 Then
                ' The parts are read as year, month and day; fewer than three parts or a
                ' non-numeric part raises an exception here.
                d2 = Pdate.ToDateTime(CInt(Obj(0)), CInt(Obj(1)), CInt(Obj(2)), 1, 1, 1, 1)
                Dim List() As String
                lbl_Fa.Text = Obj(2)
                Lbl_En.Text = d2.Day
                ' Indexes 1 and 2 of the split result are used as the lunar month and day, for
                ' display and for the occasion lookup.
                List = Split(Mdl_Date_Load(d2, HijriAdjustment), "/")
                lbl_Ar.Text = List(2)
                lbl_ARMah.Text = Mdl_Date_Mah(List(1))
                lbl_ENMah.Text = MonthName(d2.Month)
                If d2.DayOfWeek = DayOfWeek.Friday Then
                    zBackColor = Color.LightSteelBlue
                Else
                    zBackColor = Color.SteelBlue
                End If
                ' The day's occasion (frm_ST_Taghvim): a solar one by its month/day, a lunar one by the
                ' lunar month/day; an official holiday comes before a plain occasion.
                Using Cmd As New SqlClient.SqlCommand("Select Top 1 Matn, Noe_Tatil From ST_Taghvim Where (Noe_STG = 0 And Date_STG = @Solar) Or (Noe_STG = 1 And Date_STG = @Lunar) Order By Noe_Tatil", E_Data.Con)
                    ' Mid from character 6 drops a four-digit year and its slash: "1402/07/15"
                    ' gives "07/15", the month/day form of the key.
                    Cmd.Parameters.AddWithValue("@Solar", Mid(Value, 6))
                    Cmd.Parameters.AddWithValue("@Lunar", List(1) & "/" & List(2))
                    Using R As SqlClient.SqlDataReader = Cmd.ExecuteReader()
                        ' With no matching row, xxMessage stays Nothing and the cell keeps its
                        ' Friday or weekday colour.
                        If R.Read() Then xxMessage = R("Matn").ToString : xType = R("Noe_Tatil")
                    End Using
                End Using
                ' Cleared on every load so that a previous day's occasion does not stay in the
                ' hover tooltip.
                zTooltTip = ""
                Dim xMtn As String = Trim(Tool_Yad_Matn)
                Select Case xMtn
                    Case ""
                        lbl_Fa.ForeColor = Color.Black
                        lbl_Fa.BackColor = Color.Transparent
                    Case Else
                        lbl_Fa.ForeColor = Color.White
                        lbl_Fa.BackColor = Color.Khaki
                End Select

                If xxMessage <> Nothing Then
                    zTooltTip = xxMessage
                    Select Case xType
                        Case 0
                            ' Occasion colours replace the Friday colour, so an official holiday
                            ' on a Friday shows crimson.
                            zBackColor = Color.Crimson
                            Tool_Tatil = "تعطيل رسمي"
                        Case 1
                            zBackColor = Color.CadetBlue
                            Tool_Tatil = "مناسبت ويژه"
                    End Select
                End If
            End If

        End Set
    End Property


    Public zTooltTip As String
    Public Tool_Tatil As String
    Public Tool_Yad_Matn As String
    Public Event Z_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    Private Sub lbl_Fa_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick, lbl_Fa.DoubleClick, Label2.DoubleClick, Lbl_En.DoubleClick,
        lblBed.DoubleClick, lblBes.DoubleClick
        ' The sender passed on is the control itself, so subscribers get the day cell whichever
        ' inner label was clicked.
        RaiseEvent Z_DoubleClick(Me, e)
    End Sub

End Class
