''' <summary>
''' Edits one shortcut button held in xBTN by using it as a live preview on this form. Load fills
''' ComboBox1 with the visible captions from Short_z_Obj, and L_data then fills the size, text and
''' colour fields from whatever xBTN holds at that moment. Each field edit, and the image and colour
''' pickers, writes straight back into xBTN. Saving checks the width and height fields, stores the
''' chosen caption's zName in xBTN.Tag and, when TableCode is 0, attaches MdiMainForm's click and
''' mouse handlers and moves the button onto MdiMainForm. DialogResult is Yes after a save and No
''' after exit.
''' </summary>
Public Class frm_ST_Shotcut
    Public TableName As String
    Public TableCode As Long
    Private EditMode As Boolean = False
    Public WithEvents xBTN As New Button
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Acts as a one-shot timer: it hides the error tooltip on TextBox1 and then disables itself.
    ''' </summary>
    Private Sub timTool_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTool.Tick
        Me.ToltError.Hide(TextBox1)
        Me.timTool.Enabled = False
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "مديريت ميانبرها"
        Call Mdl_GraphicLoad(Me, Me.Name, 0)


        ComboBox1.Items.Clear()
        ComboBox2.Items.Clear()

        Dim K As Integer
        ' Scans a fixed 200 slots and skips any entry whose caption is empty or that is not
        ' Visible, so only those captions can be picked.
        For K = 0 To 199
            If Short_z_Obj(K).zCaption <> "" And Short_z_Obj(K).Visible Then
                ComboBox1.Items.Add(Short_z_Obj(K).zCaption)
            End If
        Next K


        With ComboBox2.Items
            .Add("1")
            .Add("2")
            .Add("3")
            .Add("4")
            .Add("5")
            .Add("6")
            .Add("7")
            .Add("8")
            .Add("9")
            .Add("0")
            .Add("A")
            .Add("B")
            .Add("C")
            .Add("D")
            .Add("E")
            .Add("F")
            .Add("G")
            .Add("H")
            .Add("I")
            .Add("J")
            .Add("K")
            .Add("L")
            .Add("M")
            .Add("N")
            .Add("O")
            .Add("P")
            .Add("Q")
            .Add("R")
            .Add("S")
            .Add("T")
            .Add("U")
            .Add("V")
            .Add("W")
            .Add("X")
            .Add("Y")
            .Add("Z")
        End With
        ' Must run after ComboBox1 is filled, because L_data selects the button's entry by
        ' caption.
        Call L_data()

    End Sub

    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' In VB an empty string compares equal to Nothing, so a blank field also reports the
        ' error.
        If TextBox1.Text = Nothing Then
            E_Error.EmptyError(TextBox1, Label1.Text, "")
        ElseIf TextBox2.Text = Nothing Then
            E_Error.EmptyError(TextBox2, Label2.Text, "")
        Else
            ' S_Data sets DialogResult to Yes before returning True, so the form closes with that
            ' result.
            If S_Data() = True Then
                Me.Close()
            End If
        End If
    End Sub

    Public Sub L_data()
        ' Places the preview 20 pixels below PicDir and centres it. For example, a form width of
        ' 400 and a button width of 100 give Left = 150.
        xBTN.Top = PicDir.Top + PicDir.Height + 20
        xBTN.Left = (Me.Width - xBTN.Width) / 2
        Me.Controls.Add(xBTN)
        ' Writing these fields fires their TextChanged handlers, which write the same values back
        ' to xBTN.
        TextBox1.Text = xBTN.Width
        TextBox2.Text = xBTN.Height
        TextBox3.Text = xBTN.Text
        ' Kept here because each selection in the loop overwrites TextBox3.
        Dim sText As String = xBTN.Text
        VcmdColor1.BackColor = xBTN.BackColor
        Dim K As Integer
        For K = 0 To 199
            If xBTN.Tag = Short_z_Obj(K).zName Then
                ' Selecting fires ComboBox1_SelectedIndexChanged, which overwrites TextBox3; the
                ' button's text is put back after the loop. Here the last match wins, while S_Data takes the
                ' first, so duplicate captions can change the Tag on save.
                ComboBox1.SelectedItem = Short_z_Obj(K).zCaption
            End If
        Next K
        TextBox3.Text = sText
    End Sub
    Private Function S_Data() As Boolean
        Dim K As Integer
        For K = 0 To 199
            ' The first caption that matches sets the Tag. If no caption matches, the Tag keeps
            ' its earlier value.
            If ComboBox1.SelectedItem = Short_z_Obj(K).zCaption Then
                xBTN.Tag = Short_z_Obj(K).zName
                Exit For
            End If
        Next K

        ' Only TableCode 0 wires the button to MdiMainForm. For any other value, only the Tag
        ' changes here.
        If Me.TableCode = 0 Then
            AddHandler xBTN.Click, AddressOf MdiMainForm.xBTn_Click
            AddHandler xBTN.MouseUp, AddressOf MdiMainForm.xBTn_MouseUp
            AddHandler xBTN.MouseDown, AddressOf MdiMainForm.xBTn_MouseDown
            AddHandler xBTN.MouseMove, AddressOf MdiMainForm.xBTn_MouseMove
            xBTN.Visible = True
            ' Offsets the button by its numeric name. For example, Name "3" gives 400 + 150 = 550
            ' for both Left and Top, and a non-numeric name gives Val 0, so 400.
            xBTN.Left = 400 + Val(xBTN.Name) * 50
            xBTN.Top = 400 + Val(xBTN.Name) * 50
            ' A control has one parent, so this also removes the button from this form.
            MdiMainForm.Controls.Add(xBTN)

        Else
        End If
        S_Data = True
        Me.DialogResult = Windows.Forms.DialogResult.Yes

    End Function

   
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox2.KeyPress, TextBox1.KeyPress, PicDir.KeyPress

        ' Only TextBox1 passes its keys through MDL_Num_Adad.
        Select Case sender.Name
            Case TextBox1.Name
                Call MDL_Num_Adad(e, "")
        End Select

        ' Enter moves focus along TextBox1, TextBox2, TextBox3, PicDir and then CmdSave.
        If e.KeyChar = ChrW(Keys.Enter) Then

            Select Case sender.Name
                Case TextBox1.Name
                    Call Focus_(TextBox2)
                Case TextBox2.Name
                    Call Focus_(TextBox3)
                Case TextBox3.Name
                    Call Focus_(PicDir)
                Case PicDir.Name
                    Call Focus_(CmdSave)
            End Select
        End If
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus, TextBox2.GotFocus, TextBox1.GotFocus, PicDir.GotFocus
        Call Mdl_GotFocus(sender, True)
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus, TextBox2.LostFocus, TextBox1.LostFocus, PicDir.LostFocus
        Call Mdl_LostFocus(sender, True)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.InitialDirectory = My.Application.Info.DirectoryPath

        OpenFileDialog1.Filter = "Picture Image (*.JPG,*.BMP,*.GIF,*.ICO)|*.jpg;*.bmp;*.gif;*.Ico|All files (*.*)|*.*"

        Dim dlg As DialogResult = OpenFileDialog1.ShowDialog()

        ' Cancelling the dialog clears any image already on the button.
        If (dlg = Windows.Forms.DialogResult.OK) Then
            Me.PicDir.Text = OpenFileDialog1.FileName
            Call Mdl_PicLoading(xBTN, OpenFileDialog1.FileName)
        Else
            xBTN.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Widths of 20 or less are ignored. For example, "15" leaves the width unchanged, and
        ' non-numeric text gives Val 0, which is also ignored. Heights below 11 are handled the
        ' same way below.
        If Val(sender.Text.Trim) > 20 Then
            xBTN.Width = Val(sender.Text.Trim)
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Val(sender.Text.Trim) > 10 Then
            xBTN.Height = Val(sender.Text.Trim)
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Keeps the preview caption in step with every keystroke.
        xBTN.Text = sender.text
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        xBTN.Tag = sender.text
    End Sub

    Private Sub VcmdColor1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VcmdColor1.Click
        ' The colour is applied only when the dialog returns OK.
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            sender.BackColor = ColorDialog1.Color
            xBTN.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Picking a caption rewrites TextBox3, which in turn renames the button through
    ''' TextBox3_TextChanged.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        TextBox3.Text = ComboBox1.Text
    End Sub

End Class
