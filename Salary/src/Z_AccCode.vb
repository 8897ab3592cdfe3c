''' <summary>
''' Account-code picker control that pairs a code textbox with a read-only-style title box and a
''' caption label. Setting z_ID, or leaving the code box, looks up the account title through
''' MDL_DB_Find_Data and the FN_AccTitle database function, then shows it in the title box and as a
''' tooltip. Pressing Enter in the code box raises Z_KeyLost so the host form can react. The
''' shadowed Text property exposes the title, not the code. Resizing lays the three parts out right
''' to left: title, code, then label.
''' </summary>
Public Class Z_AccCode
    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    Dim x_Filde_Name, x_ID_Name, x_Name_Name, x_Form_Name, x_SQL_Filter As String, x_SQL_Select As String = "*"
    Public Property z_Caption() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal value As String)
            Label1.Text = value
            ' Reruns the layout, because the label's width is part of how both text boxes are
            ' sized.
            Z_Select_SizeChanged(Me, Nothing)
        End Set
    End Property
    Public Property z_ID() As String
        Get
            Return txtAccCode.Text
        End Get
        Set(ByVal value As String)
            ' A null value is stored as "", and L_data then clears the title instead of querying.
            txtAccCode.Text = RALVELIN.BaseClass.Common.NVL(value, "")
            L_data()
        End Set
    End Property


    Public Shadows Property Text() As String
        Get
            Return txtAccTitle.Text
        End Get
        Set(ByVal value As String)
            txtAccTitle.Text = value

        End Set
    End Property

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccCode.GotFocus
        On Error Resume Next
        Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccCode.LostFocus
        On Error Resume Next
        Mdl_LostFocus(sender, True)
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAccCode.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter is passed on as Z_KeyLost with the control itself as sender rather than the
            ' inner textbox.
            RaiseEvent Z_KeyLost(Me, e)

        End If
    End Sub

    Private Sub L_data()
        ' An empty code skips the lookup and clears the title and tooltip.
        If txtAccCode.Text = Nothing Then
            txtAccTitle.Text = ""
            ToltHelp.SetToolTip(txtAccCode, "")
            Exit Sub
        End If
        ' Single quotes are doubled so the code stays inside the SQL string literal passed to
        ' FN_AccTitle.
        txtAccTitle.Text = MDL_DB_Find_Data(Me.FindForm, " select dbo.FN_AccTitle('" & Replace(txtAccCode.Text, "'", "''") & "')")
        ToltHelp.SetToolTip(txtAccCode, txtAccTitle.Text)
    End Sub

    Private Sub Z_Select_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccCode.LostFocus
        L_data()
    End Sub

    Private Sub Z_Select_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        txtAccCode.Top = (Me.Height - txtAccCode.Height) / 2
        txtAccTitle.Top = (Me.Height - txtAccTitle.Height) / 2
        Label1.Top = (Me.Height - Label1.Height) / 2
        ' The width left over after the label and a 15-pixel margin is split 20/80 between code
        ' and title; with Width 500 and a 60-pixel label, 425 gives a code box of 85 and a title
        ' box of 340.
        txtAccCode.Width = (Me.Width - Label1.Width - 15) * 20 / 100
        txtAccTitle.Width = (Me.Width - Label1.Width - 15) * 80 / 100
        ' The code box sits 5 pixels right of the title and the label 5 pixels right of the code,
        ' giving a right-to-left order.
        txtAccCode.Left = txtAccTitle.Width + txtAccTitle.Left + 5
        Label1.Left = txtAccCode.Width + txtAccCode.Left + 5
        ' When the share for the code box falls under 20 pixels (the leftover space is under 100),
        ' the title box is collapsed and the code box takes all the leftover width starting at
        ' left 41.
        If txtAccCode.Width < 20 Then
            txtAccTitle.Width = 0
            txtAccCode.Width = Me.Width - Label1.Width - 15
            txtAccCode.Left = 41
            Label1.Left = txtAccCode.Width + txtAccCode.Left + 5
        End If

    End Sub

    Private Sub Z_SH_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If sender.enabled = False Then
            ' The title box is greyed while disabled and otherwise takes the code box's back
            ' colour, so both boxes always match.
            txtAccTitle.BackColor = SystemColors.ButtonFace
        Else
            txtAccTitle.BackColor = txtAccCode.BackColor
        End If
    End Sub


    Public Sub Clear()
        txtAccCode.Clear()
        txtAccTitle.Clear()
    End Sub

    Private Sub CmdSelect_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        L_data()
    End Sub

End Class
