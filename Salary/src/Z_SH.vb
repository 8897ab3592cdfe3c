' A lookup control that pairs a numeric code box with a read-only style name box and a select
' button. A code typed in, set through z_ID or returned by MDL_Form_SMA is turned into a name by
' L_data, which builds a query from z_Name_Name, z_Filde_Name and z_ID_Name, so those three must
' be set before any lookup. Changes to the shown name raise Z_Change, and a pick or an Enter on a
' filled code box raises Z_KeyLost. Layout is recomputed on every resize and caption change.
Imports RALVELIN
Imports RALVELIN.Salary
Public Class Z_SH
    Dim x_Filde_Name,
        x_ID_Name,
        x_Name_Name,
        x_SQL,
        x_NoeCode
    ''' <summary>
    ''' Passed to MDL_Form_SMA on each button click; set through z_Noe.
    ''' </summary>
    Dim x_Noe As Ze_Noe_Main

    Event Z_KeyLost(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    Event Z_Change(ByVal sender As System.Object)
    ''' <summary>
    ''' Set True after a pick, but L_data clears it whenever it looks up a nonzero code.
    ''' </summary>
    Dim z_IS_Select As Boolean
    Enum Ze_Noe_Main
        zn_ST_User = 71
        zn_SMS_Panel = 72
        zn_ST_Monasebat = 70

        'Setting
        S_Setting = 1
        S_Base = 2
        S_ItemP = 3

        'Zaldelor
        S_Zaraeb = 10
        S_Perssnel = 11
        S_Maliat = 12

        'workshop
        S_Workshop = 13

        'Hokom
        H_Hokm = 20
        H_Time = 21
        H_Mazaya = 22
        H_Fish = 23
        H_Report = 24
        H_Export = 25
        H_Report_Hokm = 26
        H_Shobe = 27
        H_Reward = 28
        H_Report_People = 29
        H_Report_Padash = 30
        H_Mamoriat = 31
        H_Report_Mamoriat = 32
        H_Vorod = 33
        H_Report_Vorod = 34

    End Enum
    Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles CmdSelect.Click
        Dim X1
        ' A synthesised Enter key, so Z_KeyLost handlers get the same kind of args as when the
        ' user presses Enter.
        Dim e1 As New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(Keys.Enter))
        X1 = MDL_Form_SMA(sender.findform, x_Noe, True, False)
        ' A result equal to Nothing, including an empty string, leaves the control unchanged and
        ' raises nothing.
        If X1 <> Nothing Then
            txtCode.Text = X1
            z_IS_Select = True
            L_data()
            RaiseEvent Z_KeyLost(Me, e1)

        End If


    End Sub
    Property z_Caption() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal value As String)
            Label1.Text = value
            ' The label width feeds the box widths, so a new caption needs a fresh layout.
            Z_Select_SizeChanged(Me, Nothing)
        End Set
    End Property
    Property z_Filde_Name() As String
        Get
            Return x_Filde_Name
        End Get
        Set(ByVal value As String)
            x_Filde_Name = value
        End Set
    End Property
    Property z_ID_Name() As String
        Get
            Return x_ID_Name
        End Get
        Set(ByVal value As String)
            x_ID_Name = value
        End Set
    End Property
    Property z_Name_Name() As String
        Get
            Return x_Name_Name
        End Get
        Set(ByVal value As String)
            x_Name_Name = value
        End Set
    End Property
    Property z_SQL() As String
        Get
            Return x_SQL
        End Get
        Set(ByVal value As String)
            x_SQL = value
        End Set
    End Property
    Property z_NoeCode() As Integer
        Get
            Return x_NoeCode
        End Get
        Set(ByVal value As Integer)
            x_NoeCode = value
        End Set
    End Property
    Property z_ID() As String
        Get
            ' Val turns non-numeric text into 0. The setter ignores values whose Val is not
            ' positive, so setting 0 or "" does not clear the control; Clear does.
            Return Val(txtCode.Text)
        End Get
        Set(ByVal value As String)
            If Val(value) > 0 Then
                txtCode.Text = value
                L_data()
            End If
        End Set
    End Property
    Property z_Text() As String
        Get
            Return txtName.Text
        End Get
        Set(ByVal value As String)
            txtName.Text = value
        End Set
    End Property
    Property z_Noe() As Ze_Noe_Main
        Get
            Return x_Noe
        End Get
        Set(ByVal value As Ze_Noe_Main)
            x_Noe = value
        End Set
    End Property
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.GotFocus
        On Error Resume Next
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.LostFocus
        On Error Resume Next
        Mdl_LostFocus(sender, True)
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress
        MDL_Num_Adad(e, "")
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            ' Enter on an empty code opens the picker. Otherwise focus moves on, which fires
            ' txtCode.LostFocus and so L_data, before Z_KeyLost is raised.
            If txtCode.Text = Nothing Then
                CmdSelect_Click(CmdSelect, Nothing)
            Else

                Me.FindForm.SelectNextControl(Me.FindForm.ActiveControl, True, True, True, True)
                RaiseEvent Z_KeyLost(Me, e)
            End If

        End If
    End Sub
    Private Sub Z_Select_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.LostFocus

        L_data()
    End Sub
    ''' <summary>
    ''' Enabled is read from sender, which is this control because only Me.EnabledChanged is
    ''' handled.
    ''' </summary>
    Private Sub Z_SH_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If sender.enabled = False Then
            txtName.BackColor = System.Drawing.SystemColors.ButtonFace
            CmdSelect.BackColor = System.Drawing.Color.LightSlateGray
        Else
            txtName.BackColor = txtCode.BackColor
            CmdSelect.BackColor = My.Settings.cmd_BackColor
        End If

    End Sub
    ''' <summary>
    ''' Example: Width 300, Label1.Width 60, CmdSelect.Width 25 leaves 200. The name box gets 160,
    ''' the code box 40 placed just after it, and the label 5 to the right.
    ''' </summary>
    Private Sub Z_Select_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        CmdSelect.Top = (Me.Height - CmdSelect.Height) / 2
        txtCode.Top = (Me.Height - txtCode.Height) / 2
        txtName.Top = (Me.Height - txtName.Height) / 2
        Label1.Top = (Me.Height - Label1.Height) / 2

        txtName.Width = (Me.Width - Label1.Width - (CmdSelect.Width) - 15) * 0.8
        If Label1.Text = "" Then
            txtCode.Width = Me.Width - txtName.Width - (CmdSelect.Width) - 2
            txtCode.Left = Me.Width - txtCode.Width

        Else
            txtCode.Width = (Me.Width - Label1.Width - (CmdSelect.Width) - 15) * 0.2
            txtCode.Left = txtName.Width + txtName.Left + 1

            Label1.Left = txtCode.Width + txtCode.Left + 5
        End If

        ' A code box narrower than 20 hides the name box and takes all the space from a fixed left
        ' of 41.
        If txtCode.Width < 20 Then
            txtName.Width = 0
            txtCode.Width = Me.Width - Label1.Width - (CmdSelect.Width) - 15
            txtCode.Left = 41
        End If

    End Sub
    ''' <summary>
    ''' Only Val of the code is put into the query. With table T, ID column Id, name column Name and
    ''' code "12", the query is "Select Name From T Where Id = 12". A zero or non-numeric code
    ''' blanks the name without querying.
    ''' </summary>
    Private Sub L_data()
        If Val(txtCode.Text) = 0 Then
            txtName.Text = ""
        Else
            txtName.Text = MDL_DB_Find_Data(Me.FindForm, "Select " & x_Name_Name & " From " & x_Filde_Name & " Where " & x_ID_Name & " = " & Val(txtCode.Text))
            Me.ToltHelp.SetToolTip(CmdSelect, txtName.Text)
            z_IS_Select = False
        End If
    End Sub

    ''' <summary>
    ''' Clearing txtName also raises Z_Change through TextBox2_TextChanged.
    ''' </summary>
    Sub Clear()
        z_IS_Select = False
        txtCode.Clear()
        txtName.Clear()

    End Sub
    ''' <summary>
    ''' Fires for every change to the name, including ones made by L_data and Clear.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        RaiseEvent Z_Change(Me)
    End Sub

    ''' <summary>
    ''' Leaving the button refreshes the name too, so a code edited before clicking is still looked
    ''' up.
    ''' </summary>
    Private Sub CmdSelect_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSelect.LostFocus
        L_data()

    End Sub

End Class
