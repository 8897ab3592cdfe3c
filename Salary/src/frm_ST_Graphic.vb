''' <summary>
''' Edits the look that Mdl_GraphicLoad gives the form Gr_Name (Gr_Form): colours, opacity,
''' background picture and focus highlight, kept in Setting\Graphic_[user].EGF. "Default for all
''' forms" also writes them as the "Blue" skin of Graphic_Skins.EGF that Mdl_Graphic_Setting_Load
''' reads.
''' </summary>
Public Class frm_ST_Graphic
    Private ObjSt(8) As ObjectSet

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Mdl_GraphicLoad(Me, Me.Name, 0)
        Call L_data()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call Mdl_FrmClosing(Me, Nothing)
    End Sub

    ''' <summary>
    ''' Slots 0-5 are the colours in the order of the buttons' Tags, 6 opacity, 7 picture, 8 focus.
    ''' </summary>
    Sub L_data()
        On Error GoTo L0
        Call Mdl_Graphic_Default(ObjSt)
        Call Mdl_XML_Read(Gr_Name, "Graphic_" & z_User.Code_User & ".EGF", "Graphic_Setting", ObjSt)
        For Each Cmd As Button In {cmdColor0, cmdColor1, cmdColor2, cmdColor3, cmdColor4, cmdColor5}
            Set_Color(Cmd, System.Drawing.ColorTranslator.FromWin32(Val(ObjSt(Cmd.Tag).Value)))
        Next
        nudOpacity.Value = Math.Max(10, Math.Min(100, Val(ObjSt(6).Value)))
        txtPicDir.Text = ObjSt(7).Value
        cheSetFocus.Checked = (ObjSt(8).Value = True)
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub

    Private Function S_Data() As Boolean
        On Error GoTo L0
        For Each Cmd As Button In {cmdColor0, cmdColor1, cmdColor2, cmdColor3, cmdColor4, cmdColor5}
            ObjSt(Cmd.Tag).Value = System.Drawing.ColorTranslator.ToWin32(Cmd.BackColor)
        Next
        ObjSt(6).Value = nudOpacity.Value
        ObjSt(7).Value = txtPicDir.Text
        ObjSt(8).Value = cheSetFocus.Checked
        Call Mdl_XML_Save(Gr_Name, "Graphic_" & z_User.Code_User & ".EGF", "Graphic_Setting", ObjSt)
        If cheAll.Checked Then
            Call Mdl_XML_Save("Blue", "Graphic_Skins.EGF", "Skin", ObjSt)
            Call Mdl_Graphic_Setting_Load()
        End If
        ' The whole look is applied when the form next opens; colour and opacity show at once.
        Gr_Form.BackColor = cmdColor0.BackColor
        Gr_Form.Opacity = nudOpacity.Value / 100
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
    End Function

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If S_Data() Then Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColor0.Click, cmdColor1.Click, cmdColor2.Click, cmdColor3.Click, cmdColor4.Click, cmdColor5.Click
        ColorDialog1.Color = sender.BackColor
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then Set_Color(sender, ColorDialog1.Color)
    End Sub

    ''' <summary>
    ''' The button shows the colour; its caption is kept readable on it.
    ''' </summary>
    Private Sub Set_Color(ByVal Cmd As Button, ByVal xColor As Color)
        Cmd.BackColor = xColor
        Cmd.ForeColor = IIf(xColor.GetBrightness < 0.5, Color.White, Color.Black)
    End Sub

    Private Sub CmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        OpenFileDialog1.Filter = "Picture Image (*.JPG,*.BMP,*.GIF)|*.jpg;*.bmp;*.gif|All files (*.*)|*.*"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then txtPicDir.Text = OpenFileDialog1.FileName
    End Sub
End Class
