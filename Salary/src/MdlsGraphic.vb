' Holds the application-wide skin settings (colours, opacity, background picture path, focus flag)
' and applies them to Windows Forms. Mdl_Graphic_Setting_Load fills the globals from a skin file.
' Mdl_GraphicLoad first seeds a nine-slot ObjectSet array from those globals through
' Mdl_Graphic_Default, lets Mdl_XML_Read overlay per-user, per-form values, and then colours the
' form and its controls. It also adds or refreshes a docked "xMind" title control whose events go
' to MouseKeybord. The form's Tag carries the selection colour that the focus handlers read. Other
' helpers draw borders and connector lines, and move images to and from SQL Server as byte arrays.
Imports System.Data.SqlClient
Imports System.Data
Imports System.IO
Module MdlsGraphic
    ''' <summary>
    ''' When False, or when the current user code is 0, Mdl_GraphicLoad gives forms a plain Fixed3D
    ''' border and removes the title control.
    ''' </summary>
    Public Graphic_Enabled As Boolean
    ''' <summary>
    ''' Stored in ObjectSet slot 8. When the per-form value read back is True, Mdl_GraphicLoad puts
    ''' the selection colour in the form's Tag.
    ''' </summary>
    Public Graphic_SetFocus As Boolean
    
    ''' <summary>
    ''' The colours are kept in the files as Win32 integers and converted with ColorTranslator. Slot
    ''' order everywhere is 0 Back, 1 CMD, 2 Titr, 3 Sel, 4 DGW, 5 FTitr, 6 opacity, 7 picture path,
    ''' 8 SetFocus.
    ''' </summary>
    Public Graphic_Color_Sel     As Color
    Public Graphic_Color_DGW     As Color
    Public Graphic_Color_FTitr   As Color
    Public Graphic_Color_Back    As Color
    Public Graphic_Color_Titr    As Color
    Public Graphic_Color_CMD     As Color

    ''' <summary>
    ''' A percentage. Mdl_GraphicLoad divides the per-form value by 100 for Form.Opacity, so 85
    ''' becomes 0.85. A global value of 0 makes Mdl_GraphicLoad stop after removing the border.
    ''' </summary>
    Public Graphic_Opacity   As Integer
    Public Graphic_PicDir    As String

    Public frmGraphic_DGW    As DataGridView
    Public Gr_Form           As Form
    Public Gr_Name           As String


    ''' <summary>
    ''' The background is cleared before loading, so a missing or unreadable file, skipped by Resume
    ''' Next, leaves the form with no background image rather than the old one.
    ''' </summary>
    Public Sub Mdl_PicLoading(ByVal MeForm As Object, ByVal StrDir As String)
        On Error Resume Next
        MeForm.BackgroundImage = Nothing
        MeForm.BackgroundImage = System.Drawing.Bitmap.FromFile(StrDir)
    End Sub
    ''' <summary>
    ''' If FromFile raises, Resume Next runs on to End Function and the caller gets Nothing.
    ''' </summary>
    Public Function Mdl_PicLoading(ByVal StrDir As String) As System.Drawing.Image
        On Error Resume Next
        Return System.Drawing.Bitmap.FromFile(StrDir)
    End Function
    ''' <summary>
    ''' Reads the nine-slot array through Mdl_XML_Read and copies slots 0–7 into the globals. Slot 8
    ''' is read but not copied.
    ''' </summary>
    Public Sub Mdl_Graphic_Setting_Load()
        Dim ObjSt(8) As ObjectSet
        Call Mdl_XML_Read("Blue", "Graphic_Skins.EGF", "Skin", ObjSt)
        Graphic_Color_Back = System.Drawing.ColorTranslator.FromWin32(ObjSt(0).Value)
        Graphic_Color_CMD = System.Drawing.ColorTranslator.FromWin32(ObjSt(1).Value)
        Graphic_Color_Titr = System.Drawing.ColorTranslator.FromWin32(ObjSt(2).Value)
        Graphic_Color_Sel = System.Drawing.ColorTranslator.FromWin32(ObjSt(3).Value)
        Graphic_Color_DGW = System.Drawing.ColorTranslator.FromWin32(ObjSt(4).Value)
        Graphic_Color_FTitr = System.Drawing.ColorTranslator.FromWin32(ObjSt(5).Value)
        Graphic_Opacity = ObjSt(6).Value
        Graphic_PicDir = ObjSt(7).Value
    End Sub
    ''' <summary>
    ''' The array is passed ByVal, but arrays are reference types, so these names and current global
    ''' values land in the caller's array as defaults for Mdl_XML_Read to overwrite. The array needs
    ''' at least nine elements.
    ''' </summary>
    Public Sub Mdl_Graphic_Default(ByVal ObjectSt() As ObjectSet)
        ObjectSt(0).Name = "Graphic_Color_Back"
        ObjectSt(1).Name = "Graphic_Color_CMD"
        ObjectSt(2).Name = "Graphic_Color_Titr"
        ObjectSt(3).Name = "Graphic_Color_Sel"
        ObjectSt(4).Name = "Graphic_Color_DGW"
        ObjectSt(5).Name = "Graphic_Color_FTitr"
        ObjectSt(6).Name = "Graphic_OpaCity"
        ObjectSt(7).Name = "Graphic_PicDir"
        ObjectSt(8).Name = "Graphic_SetFocus"

        ObjectSt(0).Value = System.Drawing.ColorTranslator.ToWin32(Graphic_Color_Back)
        ObjectSt(1).Value = System.Drawing.ColorTranslator.ToWin32(Graphic_Color_CMD)
        ObjectSt(2).Value = System.Drawing.ColorTranslator.ToWin32(Graphic_Color_Titr)
        ObjectSt(3).Value = System.Drawing.ColorTranslator.ToWin32(Graphic_Color_Sel)
        ObjectSt(4).Value = System.Drawing.ColorTranslator.ToWin32(Graphic_Color_DGW)
        ObjectSt(5).Value = System.Drawing.ColorTranslator.ToWin32(Graphic_Color_FTitr)
        ObjectSt(6).Value = Graphic_Opacity
        ObjectSt(7).Value = Graphic_PicDir
        ObjectSt(8).Value = Graphic_SetFocus
    End Sub
    ''' <summary>
    ''' Noe_Top is an Integer whose default Nothing is 0. It is used only when a new title control
    ''' is created, to choose its button layout; values other than 0, 1 and 2 leave the layout
    ''' unset.
    ''' </summary>
    Public Sub Mdl_GraphicLoad(ByVal MeForm As Form, ByVal MeName As String, _
                Optional ByVal Noe_Top As Integer = Nothing)
        MeForm.Icon = MdiMainForm.Icon
       
        Dim IcO As Integer
        Dim ObjSt(8) As ObjectSet
        Dim ObjC As New Object
        ' Cleared first so the focus handlers see no selection colour unless slot 8 sets one
        ' below.
        MeForm.Tag = Nothing
        ' Removing before adding keeps one KeyDown handler even when a form is skinned more than
        ' once.
        RemoveHandler MeForm.KeyDown, AddressOf MouseKeybord.MDL_Hot_key
        AddHandler MeForm.KeyDown, AddressOf MouseKeybord.MDL_Hot_key
        ' Or evaluates both sides. Either condition selects plain mode.
        If Not Graphic_Enabled  Or z_User.Code_User = 0 Then
            MeForm.FormBorderStyle = FormBorderStyle.Fixed3D
            If MeForm.Controls.IndexOfKey("xMind") <> -1 Then
                MeForm.Controls.RemoveByKey("xMind")
            End If
            MeForm.Opacity = 1
        Else
            MeForm.FormBorderStyle = FormBorderStyle.None
            Call Mdl_Graphic_Default(ObjSt)

            ' The file name follows the user code, so user 7 reads "Graphic_7.EGF", with the form
            ' name selecting the entry. Slots not supplied keep the global defaults.
            Call Mdl_XML_Read(MeName, "Graphic_" & (z_User.Code_User) & ".EGF", "Graphic_Setting", ObjSt)
            ' Exits with the border already removed and no title control added or refreshed.
            If Graphic_Opacity = 0 Then : Exit Sub
            Else
                ' The Tag holds the raw Win32 integer, which Mdl_GotFocus converts back to a
                ' colour.
                If ObjSt(8).Value = True Then
                    MeForm.Tag = ObjSt(3).Value
                End If
                MeForm.BackColor = System.Drawing.ColorTranslator.FromWin32(ObjSt(0).Value)
                MeForm.Opacity = ObjSt(6).Value / 100
                Call Mdl_PicLoading(MeForm, ObjSt(7).Value)
                ' Walks the top-level controls. Buttons get the CMD colour whether they sit
                ' directly on the form or one level inside a container; deeper buttons are not
                ' reached. The exact type-name match skips subclasses of Button. Tag "..." exempts
                ' a button, and MdiMainForm's buttons are left alone.
                For IcO = 0 To MeForm.Controls.Count - 1
                    If MeForm.Controls.IndexOfKey("MenuStrip1") <> -1 Then
                        MeForm.Controls("MenuStrip1").BackColor = System.Drawing.ColorTranslator.FromWin32(ObjSt(1).Value)
                    End If
                    If MeForm.Controls.IndexOfKey("StatusStrip1") <> -1 Then
                        MeForm.Controls("StatusStrip1").BackColor = System.Drawing.ColorTranslator.FromWin32(ObjSt(1).Value)
                    End If
                    If MeForm.Controls.IndexOfKey("DGW") <> -1 Then
                        ' Held as Object so BackgroundColor binds late at run time.
                        ObjC = MeForm.Controls("DGW")
                        ObjC.BackgroundColor = System.Drawing.ColorTranslator.FromWin32(ObjSt(4).Value)
                    End If
                    If MeForm.Controls(IcO).Controls.Count > 0 Then
                        Dim IcF As Integer = 0
                        For IcF = 0 To MeForm.Controls(IcO).Controls.Count - 1
                            If (MeForm.Controls(IcO).Controls(IcF).GetType.ToString = "System.Windows.Forms.Button" And _
                                MeName <> "MdiMainForm") And MeForm.Controls(IcO).Controls(IcF).Tag <> "..." Then
                                MeForm.Controls(IcO).Controls(IcF).BackColor = System.Drawing.ColorTranslator.FromWin32(ObjSt(1).Value)
                            End If
                        Next
                    Else
                        If (MeForm.Controls(IcO).GetType.ToString = "System.Windows.Forms.Button" And _
                            MeName <> "MdiMainForm") And MeForm.Controls(IcO).Tag <> "..." Then
                            MeForm.Controls(IcO).BackColor = System.Drawing.ColorTranslator.FromWin32(ObjSt(1).Value)
                        End If
                    End If
                Next
            End If

            ' From here any error is skipped, so a failing step leaves the title control partly
            ' set up rather than aborting.
            On Error Resume Next
            FileClose()
            With MeForm
                ' An existing title control only gets new colours and a border redraw. Its
                ' handlers are not added again, which avoids duplicate events.
                If MeForm.Controls.IndexOfKey("xMind") <> -1 Then
                    MeForm.Controls("xMind").BackColor = System.Drawing.ColorTranslator.FromWin32(ObjSt(2).Value)
                    MeForm.Controls("xMind").ForeColor = System.Drawing.ColorTranslator.FromWin32(ObjSt(5).Value)
                    Call zMind_Paint(MeForm, Nothing)
                Else
                    ' A new title control is wired once: its mouse and click events, plus the
                    ' form's TextChanged so the caption follows the form title.
                    Dim xMind As Zmind = New Zmind
                    MeForm.Controls.Add(xMind)
                    xMind.Name = "xMind"
                    AddHandler xMind.Z_Mouse_Up, AddressOf Zmind_MouseUp
                    AddHandler xMind.Z_Mouse_Down, AddressOf Zmind_MouseDown
                    AddHandler xMind.Z_Mouse_Move, AddressOf Zmind_MouseMove
                    AddHandler xMind.Z_Clicks, AddressOf Zmind_ClickS
                    AddHandler MeForm.TextChanged, AddressOf Zmind_TextChanged

                    xMind.Show()
                    ' Docked to the top after being added, so it spans the form's width.
                    xMind.Width = MeForm.Width
                    xMind.Dock = DockStyle.Top
                    xMind.BackColor = System.Drawing.ColorTranslator.FromWin32(ObjSt(2).Value)
                    xMind.ForeColor = System.Drawing.ColorTranslator.FromWin32(ObjSt(5).Value)
                    ' Layout 0 also hooks Paint so the border is redrawn. Layout 1 enables all
                    ' five buttons. Layout 2 disables the second and hides the fifth.
                    Select Case Noe_Top
                        Case 0
                            AddHandler MeForm.Paint, AddressOf zMind_Paint
                            xMind.CmdEabled(Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled, Zmind.CmdStyle.UnVisible, Zmind.CmdStyle.UnVisible) = True
                        Case 1
                            xMind.CmdEabled(Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled,
                                                               Zmind.CmdStyle.Enabled) = True
                        Case 2
                            xMind.CmdEabled(Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Disabled, Zmind.CmdStyle.Enabled, Zmind.CmdStyle.Enabled,
                                                            Zmind.CmdStyle.UnVisible) = True
                    End Select
                    xMind.Z_Caption = MeForm.Text
                    ' Draws the border once immediately; e is not used, so Nothing is accepted.
                    Call zMind_Paint(MeForm, Nothing)
                End If
            End With
        End If
    End Sub
    ''' <summary>
    ''' Late-bound on the sender. Returns quietly when the form has no title control, as after plain
    ''' mode removes it.
    ''' </summary>
    Public Sub Zmind_TextChanged(ByVal Sender As Object, ByVal e As EventArgs)
        If Sender.Controls.IndexOfKey("xMind") = -1 Then : Exit Sub : End If

        Sender.Controls("xMind").Z_Caption = Sender.text
    End Sub
    ''' <summary>
    ''' Draws a 5-pixel frame in the title control's back colour, or black if there is none, but
    ''' only on borderless forms. The frame is drawn through CreateGraphics and not the Paint
    ''' arguments, so callers may pass Nothing for e.
    ''' </summary>
    Public Sub zMind_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Xcolor As Color = Color.Black
        If sender.Controls.IndexOfKey("xMind") <> -1 Then
            Xcolor = sender.Controls("xMind").BackColor
        End If
        If sender.FormBorderStyle <> FormBorderStyle.None Then
            Exit Sub
        End If
        Dim Graph As Graphics = sender.CreateGraphics
        With Graph
            Dim R As Rectangle
            R.X = 0
            R.Y = 0
            R.Height = sender.Height - 1
            ' One pixel less than the size so the rectangle's right and bottom edges fall on the
            ' form.
            R.Width = sender.Width - 1
            Dim P As New Pen(Xcolor, 5)
            .DrawRectangle(P, R)
            P.Dispose()
        End With
        Graph.Dispose()
    End Sub

    ''' <summary>
    ''' Passes the hosting form and its name to MouseKeybord. The returned DialogResult changes
    ''' nothing here.
    ''' </summary>
    Public Sub Zmind_ClickS(ByVal sender As Object, ByVal Key As Zmind.Key)
        If MouseKeybord.MDL_Zmind_ClickS(sender.findform, Key, sender.findform.Name) = DialogResult.OK Then
        End If
        Return
    End Sub

    ''' <summary>
    ''' The three mouse handlers forward the title control's events to MouseKeybord. Only the move
    ''' handler also passes the hosting form.
    ''' </summary>
    Private Sub Zmind_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        MouseKeybord.Mdl_Mouse_Down(e, sender)
    End Sub

    Private Sub Zmind_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        MouseKeybord.Mdl_Mouse_Move(e, sender, sender.findform)
    End Sub

    Private Sub Zmind_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        MouseKeybord.Mdl_Mouse_Up(e, sender)
    End Sub
    ''' <summary>
    ''' FormBorderStyle 0 is None, so only borderless forms get the frame, in any colour and pen
    ''' width.
    ''' </summary>
    Public Sub Mdl_Graphic(ByRef Meform As Form, ByVal Rangh As Color, ByVal Kolofty As Integer)
        If Meform.FormBorderStyle <> 0 Then
            Exit Sub
        End If
        Dim Graph As Graphics = Meform.CreateGraphics
        With Graph
            Dim R As Rectangle
            R.X = 0
            R.Y = 0
            R.Height = Meform.Height - 1
            R.Width = Meform.Width - 1
            Dim P As New Pen(Rangh, Kolofty)
            .DrawRectangle(P, R)
        End With
    End Sub
    ''' <summary>
    ''' The sender must be a TextBox, or the assignment fails. Text is always selected. Highlighting
    ''' and enlarging happen only when Mdl_GraphicLoad stored a selection colour in the form's Tag.
    ''' </summary>
    Public Sub Mdl_GotFocus(ByVal sender As Object, _
                            Optional ByVal SizeFont As Boolean = True)
        Dim MeTb As TextBox = sender
        MeTb.SelectAll()
        
        If sender.FindForm.tag <> Nothing Then
            MeTb.BackColor = System.Drawing.ColorTranslator.FromWin32(sender.FindForm.Tag)
            If SizeFont = True Then
                ' Int64 rounds the size. 9.75 becomes 10 and then 11. Mdl_LostFocus takes 11 back
                ' to 10, so fractional sizes end up whole after one focus cycle.
                Dim FontSizewrite As System.Int64 = MeTb.Font.Size
                FontSizewrite = FontSizewrite + 1
                MeTb.Font = New System.Drawing.Font(MeTb.Font.Name, FontSizewrite, MeTb.Font.Style, MeTb.Font.Unit)
            End If
        End If
    End Sub
    Public Sub Mdl_LostFocus(ByVal sender As Object, _
                             Optional ByVal SizeFont As Boolean = True)
        Dim MeTb As TextBox = sender
        If sender.FindForm.tag <> Nothing Then
            ' Restores white, not the box's earlier colour.
            MeTb.BackColor = System.Drawing.Color.White
            If SizeFont = True Then
                Dim FontSizewrite As System.Int64 = MeTb.Font.Size
                FontSizewrite = FontSizewrite - 1
                MeTb.Font = New System.Drawing.Font(MeTb.Font.Name, FontSizewrite, MeTb.Font.Style, MeTb.Font.Unit)
            End If
        End If
    End Sub

    Public Sub Mdl_Graphic_Line(ByRef Meform As Object, ByVal cColor As Color, ByVal LenPen As Integer, _
                                   ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single)

        ' Drawing through CreateGraphics is not kept: the line disappears the next time the target
        ' repaints, so callers must draw again after repaints.
        Dim xMeform As Graphics = Meform.CreateGraphics
        Dim xPen As New Pen(cColor, LenPen)
        xMeform.DrawLine(xPen, X1, Y1, X2, Y2)
        xPen.Dispose()
        xMeform.Dispose()
    End Sub
    ''' <summary>
    ''' Draws an L-shaped connector from Obj1's centre: first horizontally at Obj1's centre height
    ''' to Obj2's centre x, then vertically to Obj2's centre y, with Xjame and Yjame shifting Obj2's
    ''' end point. The sign tests pick which side of the vertical line the half-pen offset goes. At
    ''' zero, two tests can both match and the connector is drawn twice.
    ''' </summary>
    Public Sub Mdl_Graphic_OBJtoOBJ(ByVal sender As Object, ByVal Obj1 As Object, ByVal Obj2 As Object, _
                                    ByVal Gz_Color As System.Drawing.Color, _
                                    ByVal Gz_Pen As Integer, Optional ByVal Xjame As Double = 0, Optional ByVal Yjame As Double = 0)
        ' M1 & M2Desine
        Dim lM1_M2_x As Object = Obj2.left - Obj1.Left + Obj1.Width
        ' Example: Obj1 Left 10, Width 20, Top 100, Height 10; Obj2 Left 100, Width 20, Top 20,
        ' Height 10. x = 100−10+20 = 110 and y = 20+10−100 = −70, so the first case applies. With
        ' pen 4 it draws (20,105)–(110,105), then (108,107)–(108,27).
        Dim lM1_M2_y As Object = Obj2.Top + Obj2.Height - Obj1.Top
        Dim xobj1 As Object = Obj1.Width / 2 + Obj1.Left
        Dim yobj1 As Object = Obj1.Height / 2 + Obj1.Top
        Dim xobj2 As Object = Obj2.Width / 2 + Obj2.Left + Xjame
        Dim yobj2 As Object = Obj2.Height / 2 + Obj2.Top + Yjame
        If lM1_M2_x >= 0 And _
              lM1_M2_y <= 0 Then
            Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, xobj1, yobj1, xobj2, yobj1)
            Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, xobj2 - Gz_Pen / 2, yobj1 + Gz_Pen / 2, xobj2 - Gz_Pen / 2, yobj2 + Gz_Pen / 2)
           
        End If
        If lM1_M2_x <= 0 And _
             lM1_M2_y >= 0 Then
            Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, xobj1, yobj1, xobj2, yobj1)
            Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, xobj2 + Gz_Pen / 2, yobj1 + Gz_Pen / 2, xobj2 + Gz_Pen / 2, yobj2 + Gz_Pen / 2)
        End If
        If lM1_M2_x > 0 And _
             lM1_M2_y > 0 Then
            Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, xobj1, yobj1, xobj2, yobj1)
            Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, xobj2 - Gz_Pen / 2, yobj1 - Gz_Pen / 2, xobj2 - Gz_Pen / 2, yobj2 - Gz_Pen / 2)
        End If
        If lM1_M2_x < 0 And _
             lM1_M2_y < 0 Then
            Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, xobj1, yobj1, xobj2, yobj1)
            Mdl_Graphic_Line(sender, Gz_Color, Gz_Pen, xobj2 + Gz_Pen / 2, yobj1 + Gz_Pen / 2, xobj2 + Gz_Pen / 2, yobj2 + Gz_Pen / 2)
        End If

    End Sub
    ''' <summary>
    ''' DBNull, Nothing or an empty array give Nothing. Any other value must be a Byte array, or the
    ''' cast raises to the caller.
    ''' </summary>
    Public Function MDL_Load_Image(ByVal cData As Object) As Image
        Dim a_Picture As Image = Nothing
        If IsDBNull(cData) = True Then
        Else
            If cData Is Nothing Then : Exit Function

            Else : Dim byteArray() As Byte = cData
                If byteArray.Length > 0 Then
                    Using ms As New MemoryStream(byteArray, True)
                        ms.Write(byteArray, 0, byteArray.Length)
                        ' The bitmap is copied so the result does not depend on the stream, which
                        ' is disposed when the Using block ends.
                        Using TmpBmp As New System.Drawing.Bitmap(ms)
                            a_Picture = New System.Drawing.Bitmap(TmpBmp)
                        End Using
                        ms.Close()
                    End Using
            End If

        End If
        End If
        Return a_Picture
    End Function

    ''' <summary>
    ''' Table and picture column names are bracketed with "]" doubled. TableCode is inserted as
    ''' given. Returns True only when at least one row was updated. Zero matches, or any error,
    ''' returns False.
    ''' </summary>
    Public Function MDL_SaveImage(ByVal Meform As Form, ByVal keyfield As Integer, ByVal imagefield As System.Drawing.Image, ByVal TableName As String, ByVal TableCode As String, ByVal TablePic As String) As Boolean
        '******************************** Code sql
        Dim SqlUpdateStr As String = "UPDATE [" & _
            Replace(TableName, "]", "]]") & "] SET [" & Replace(TablePic, "]", "]]") & _
            "] = @imagefield WHERE (" & _
            TableCode & " = @keyfield);"
        Dim SqlExist_Str As String = "SELECT COUNT(*) FROM [" _
            & Replace(TableName, "]", "]]") & "] WHERE (" & TableCode & " = @keyfield);"
        Dim com As SqlCommand
        On Error GoTo Err_Rutin
        com = New SqlCommand(SqlExist_Str, E_Data.Con)
        com.Parameters.AddWithValue("@keyfield", keyfield)
        com.Parameters.Clear()

        ' Slot 0 is the nullable VarBinary image and slot 1 the Int key. The code below relies on
        ' that order.
        com.Parameters.AddRange(New SqlParameter() { _
            New SqlParameter("@imagefield", SqlDbType.VarBinary, 0, _
            ParameterDirection.Input, True, CType(0, Byte), CType(0, _
            Byte), Nothing, DataRowVersion.Current, Nothing), _
            New SqlParameter("@keyfield", SqlDbType.Int, 0, _
            ParameterDirection.Input, False, CType(0, Byte), CType(0, _
            Byte), Nothing, DataRowVersion.Current, keyfield)})

        '****** Code to save image.
        If (imagefield Is Nothing) Then
            ' A Nothing image writes NULL, clearing the stored picture.
            com.Parameters(0).Value = DBNull.Value
        Else
            Using stream As New System.IO.MemoryStream()
                ' Always re-encoded as JPEG, whatever the source format, so MDL_Load_Image reads
                ' JPEG bytes back.
                imagefield.Save(stream, _
                    System.Drawing.Imaging.ImageFormat.Jpeg)

                com.Parameters(0).Value = stream.ToArray()
            End Using
        End If
        com.CommandText = SqlUpdateStr
        ' Needs E_Data.Con to be open. Otherwise ExecuteNonQuery raises and control jumps to
        ' Err_Rutin.
        Return (com.ExecuteNonQuery > 0)
' Any error since On Error GoTo is reported through Error_Box with the form, and the save reports
' failure.
Err_Rutin:
        E_Error.Error_Box(Err, Meform, "SaveImage", True, "")
        Return False
    End Function
End Module
