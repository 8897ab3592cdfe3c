''' <summary>
''' A user control that pairs an ID box (TextBox1) with a display box (TextBox2), a caption label
''' and a select button, and fills the display text by looking the ID up in a database table. The
''' table and column names and the SQL settings are kept in fields set through the z_ properties,
''' then passed to a picker dialog and to the lookup query. Pressing Enter in an empty ID box, or
''' clicking the button, opens the picker. A Yes result copies Code_Select into the ID box, reloads
''' the display text and raises Z_KeyLost. Setting z_ID, or moving focus off the ID box or the
''' button, runs the lookup again.
''' </summary>
Public Class Z_Select 

    Private x_Filde_Name As String
    Private x_ID_Name As String
    Private x_Name_Name As String
    Private x_Form_Name As String
    Private x_SQL_Filter As String
    Private x_SQL_Select As String = "*"

    Public Event Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)

    Public Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        ' Frm is typed As Object, so each property set below is late-bound and resolved only at
        ' run time.
        Dim Frm As Object = New frm_Select
        Frm.Name_Fild = x_Filde_Name
        Frm.Name_ID = x_ID_Name
        Frm.Me_Caption = Label1.Text
        Frm.MeName = x_Form_Name
        Frm.Name_Name = x_Name_Name
        Frm.SQL_Select = x_SQL_Select
        Frm.x_SQL_Filter = x_SQL_Filter

        ' Character 13 is Enter, so Z_KeyLost handlers get the same key after a pick as after
        ' pressing Enter in a filled ID box.
        Dim e_key As New KeyPressEventArgs(ChrW(13))
        Try
            If Frm.ShowDialog = Windows.Forms.DialogResult.Yes Then
                TextBox1.Text = Code_Select
                L_data()
                RaiseEvent Z_KeyLost(Me, e_key)
            End If
        Finally
            ' Finally disposes the dialog even if the lookup or an event handler throws.
            Frm.Dispose()
        End Try
    End Sub
    Public Property z_Caption() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal value As String)
            Label1.Text = value
            ' Re-runs the layout, since the width split and TextBox1's position depend on
            ' Label1.Width.
            Z_Select_SizeChanged(Me, Nothing)
        End Set
    End Property
    Public Property z_Form_Name As String
        Get
            Return x_Form_Name
        End Get
        Set(value As String)
            x_Form_Name = value
        End Set
    End Property
    Public Property z_Filde_Name() As String
        Get
            Return x_Filde_Name
        End Get
        Set(ByVal value As String)
            x_Filde_Name = value
        End Set
    End Property
    Public Property z_ID_Name() As String
        Get
            Return x_ID_Name
        End Get
        Set(ByVal value As String)
            x_ID_Name = value
        End Set
    End Property
    Public Property z_Name_Name() As String
        Get
            Return x_Name_Name
        End Get
        Set(ByVal value As String)
            x_Name_Name = value
        End Set
    End Property
    Public Property z_ID() As Object
        Get
            Return TextBox1.Text
        End Get
        Set(ByVal value As Object)
            ' Nothing is ignored and the current ID stays; any other value is converted to text
            ' and looked up at once.
            If value Is Nothing Then Return
            TextBox1.Text = value
            L_data()
        End Set
    End Property
    Public Property z_Text() As String
        Get
            Return TextBox2.Text
        End Get
        Set(ByVal value As String)
            TextBox2.Text = value
        End Set
    End Property
    Public Property z_SQL_Select As String
        Get
            Return x_SQL_Select
        End Get
        Set(value As String)
            x_SQL_Select = value
        End Set
    End Property
    Public Property z_SQL_Filter() As String
        Get
            Return x_SQL_Filter
        End Get
        Set(ByVal value As String)
            x_SQL_Filter = value
        End Set
    End Property
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        On Error Resume Next
        Mdl_LostFocus(sender, True)
    End Sub
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Call MDL_Num_Adad(e, "")
        ' Only Enter goes on: an empty ID opens the picker; otherwise the original key arguments
        ' are passed to Z_KeyLost.
        If e.KeyChar <> ChrW(13) Then Exit Sub

        If TextBox1.Text = "" Then
            CmdSelect_Click(CmdSelect, Nothing)
        Else
            RaiseEvent Z_KeyLost(Me, e)
        End If
    End Sub
    Private Sub L_data()

        If TextBox1.Text = "" Then Exit Sub
        Dim idValue As Long
        ' Only the ID is parsed. For "42" the query becomes "Select <name column> From <table>
        ' Where <id column> = 42", with the number in invariant culture. Text such as "12a" fails
        ' the parse and blanks the display.
        If Long.TryParse(TextBox1.Text, idValue) Then
            TextBox2.Text = MDL_DB_Find_Data(Me.FindForm, "Select " & x_Name_Name & " From " & x_Filde_Name & " Where " & x_ID_Name & " = " & idValue.ToString(Globalization.CultureInfo.InvariantCulture))
        Else
            TextBox2.Text = ""
        End If

        ' An empty result also clears the ID, so the ID box keeps only values that yield a
        ' non-empty display text.
        If TextBox2.Text = "" Then TextBox1.Text = Nothing
        ToltHelp.SetToolTip(CmdSelect, TextBox2.Text)

    End Sub
    Private Sub Z_Select_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        L_data()
    End Sub
    Private Sub Z_Select_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        ' Centres each control vertically; the Double result is rounded when assigned to Top.
        CmdSelect.Top = (Me.Height - CmdSelect.Height) / 2
        TextBox1.Top = (Me.Height - TextBox1.Height) / 2
        TextBox2.Top = (Me.Height - TextBox2.Height) / 2
        Label1.Top = (Me.Height - Label1.Height) / 2

        ' The free width is split 20/80. With Width 300, Label1 60 and CmdSelect 25, free = 200,
        ' giving TextBox1 40 and TextBox2 160. TextBox1 is then placed 5 px right of TextBox2, and
        ' Label1 5 px right of TextBox1.
        TextBox1.Width = (Me.Width - Label1.Width - CmdSelect.Width - 15) * 0.2
        TextBox2.Width = (Me.Width - Label1.Width - CmdSelect.Width - 15) * 0.8


        TextBox1.Left = TextBox2.Width + TextBox2.Left + 5
        Label1.Left = TextBox1.Width + TextBox1.Left + 5
        ' When the free width is under 100, TextBox1 would be under 20 px. TextBox2 is then
        ' collapsed to 0, and TextBox1 takes the whole free width at Left 41.
        If TextBox1.Width < 20 Then
            TextBox2.Width = 0
            TextBox1.Width = Me.Width - Label1.Width - CmdSelect.Width - 15
            TextBox1.Left = 41
        End If
    End Sub
    Private Sub Z_SH_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        ' sender is this control, so its Enabled state chooses the colours; .enabled is
        ' late-bound.
        If sender.enabled = False Then

            TextBox2.BackColor = System.Drawing.SystemColors.ButtonFace
            CmdSelect.BackColor = System.Drawing.Color.LightSlateGray
        Else
            TextBox2.BackColor = TextBox1.BackColor
            CmdSelect.BackColor = My.MySettings.Default.cmd_BackColor
        End If

    End Sub
    Public Sub Clear()
        Me.TextBox1.Clear()
        Me.TextBox2.Clear()
    End Sub
    Private Sub CmdSelect_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.LostFocus
        L_data()
    End Sub
End Class
