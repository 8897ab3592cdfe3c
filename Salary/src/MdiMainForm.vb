Imports System.Data.SqlClient

''' <summary>
''' The main window: the job menus, the user's shortcut buttons, the session lock and the work
''' done on exit.
''' </summary>
Public Class MdiMainForm
    ''' <summary>
    ''' Cleared on MouseDown and set by a drag, so the click that ends a drag does not run the
    ''' shortcut.
    ''' </summary>
    Private Btn_Moved As Boolean

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComputerName = My.Computer.Name
        Call L_Setting()
        ' Every menu item with a Tag runs the shortcut of that name.
        For Each Mnu As ToolStripMenuItem In MenuStrip1.Items
            For Each Item As ToolStripItem In Mnu.DropDownItems
                If Item.Tag IsNot Nothing Then AddHandler Item.Click, AddressOf Mnu_Short_Click
            Next
        Next
        Call Mdl_GraphicLoad(Me, Me.Name, 1)
        Call L_User()
    End Sub

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MDL_User_Log(ZS_User_Log.User_Out, Nothing, Nothing)
        If Back_UP_Auto Then MDL_BackUp_Auto()
    End Sub

    ''' <summary>
    ''' Globals that no other code fills: graphic mode, the company, and the single period (the
    ''' sign-in's period code 0, this database).
    ''' </summary>
    Sub L_Setting()
        On Error GoTo L0
        Graphic_Enabled = (MDL_Null_Load(MDL_DB_Find_Data(Me, "Select Is_Graphic From Setting")) = True)
        Dim Dt As New DataTable
        If Mdl_DB_Open_Data(Me, Dt, "Select Code_Comp,Name_Comp,Pic_Comp From E_Company") AndAlso Dt.Rows.Count > 0 Then
            Company_Code = Dt.Rows(0)("Code_Comp").ToString
            Company_Name = Dt.Rows(0)("Name_Comp").ToString
            Company_logo = MDL_Load_Image(Dt.Rows(0)("Pic_Comp"))
        End If
        Dore_Code = 0
        Dore_Name = Mid(MeDate, 1, 4)
        Dore_DbName = E_Data.db_Name
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Setting_" & Me.Text, True, "")
    End Sub

    ''' <summary>
    ''' What depends on the signed-in user: caption, status bar and shortcut buttons.
    ''' </summary>
    Sub L_User()
        Me.Text = MeCaption & " - " & Company_Name
        lblUser.Text = "كاربر: " & z_User.Name_User
        lblDore.Text = "دوره: " & Dore_Name
        lblDate.Text = "تاريخ: " & MeDate
        Call L_Short()
    End Sub

    ''' <summary>
    ''' Puts the user's User_ShortCut rows on the form as buttons; the Tag holds the shortcut name.
    ''' </summary>
    Sub L_Short()
        On Error GoTo L0
        For i As Integer = Me.Controls.Count - 1 To 0 Step -1
            If TypeOf Me.Controls(i) Is Button Then Me.Controls(i).Dispose()
        Next
        Dim Cmd As New SqlCommand("Select * From User_ShortCut Where Code_User = @Code_User", E_Data.Con)
        Cmd.Parameters.AddWithValue("@Code_User", z_User.Code_User)
        Dim Dt As New DataTable
        Dim Da As New SqlDataAdapter(Cmd)
        Da.Fill(Dt)
        For Each R As DataRow In Dt.Rows
            Dim xBTN As New Button
            MDL_Short_Obj(Me, xBTN, New With {.Name = R("Name").ToString, .cColor = ColorTranslator.FromWin32(R("cColor")),
                                              .cTop = R("cTop"), .cLeft = R("cLeft"), .Caption = R("Caption").ToString,
                                              .cWidth = R("cWidth"), .cHeight = R("cHeight"), .Pic = MDL_Load_Image(R("Pic"))})
            xBTN.Tag = R("zName").ToString
            AddHandler xBTN.Click, AddressOf xBTn_Click
            AddHandler xBTN.MouseUp, AddressOf xBTn_MouseUp
            AddHandler xBTN.MouseDown, AddressOf xBTn_MouseDown
            AddHandler xBTN.MouseMove, AddressOf xBTn_MouseMove
        Next
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Short_" & Me.Text, True, "")
    End Sub

    Private Sub frm_ControlAdded(ByVal sender As Object, ByVal e As ControlEventArgs) Handles Me.ControlAdded
        ' Buttons must sit above the MDI client area that fills the form.
        If TypeOf e.Control Is Button Then e.Control.BringToFront()
    End Sub

    ''' <summary>
    ''' Locks the session: the window hides until a user signs in again. frm_Splash ends the
    ''' program on cancel and shows this form again after a sign-in.
    ''' </summary>
    Public Sub Mdl_Hide()
        MDL_User_Log(ZS_User_Log.User_Out, Nothing, Nothing)
        Me.Hide()
        Dim F As New frm_Splash
        F.ShowDialog()
        F.Dispose()
        Call L_User()
    End Sub

    Private Sub Mnu_Short_Click(ByVal sender As Object, ByVal e As EventArgs)
        MDL_Short_Run(sender.Tag)
    End Sub

    Public Sub xBTn_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Btn_Moved Then Exit Sub
        MDL_Short_Run(sender.Tag)
    End Sub

    Public Sub xBTn_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Btn_Moved = False
        If e.Button = MouseButtons.Left Then Mdl_Mouse_Down(e, sender)
    End Sub

    Public Sub xBTn_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' The button follows the pointer's movement since the press, as Mdl_Mouse_Move moves a form.
        If Mouse_Drog And (e.X <> Mouse_x Or e.Y <> Mouse_y) Then
            sender.Left += e.X - Mouse_x
            sender.Top += e.Y - Mouse_y
            Btn_Moved = True
        End If
    End Sub

    ''' <summary>
    ''' The end of a drag saves the new place; a right click edits the button in frm_ST_Shotcut.
    ''' </summary>
    Public Sub xBTn_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        Mdl_Mouse_Up(e, sender)
        If Btn_Moved Then
            MDL_Short_Save_Data(Me, z_User.Code_User)
        ElseIf e.Button = MouseButtons.Right Then
            If Not Mdl_User_FormS("User_Short", True) Then Exit Sub
            ' frm_ST_Shotcut previews the button on itself, so it is put back here in its place.
            Dim xLeft As Integer = sender.Left, xTop As Integer = sender.Top
            Dim F As New frm_ST_Shotcut
            F.xBTN = sender
            F.TableCode = 1
            F.ShowDialog(Me)
            Me.Controls.Add(sender)
            sender.Left = xLeft
            sender.Top = xTop
            F.Dispose()
            MDL_Short_Save_Data(Me, z_User.Code_User)
        End If
    End Sub

    Private Sub mnuShort_New_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShort_New.Click
        If Not Mdl_User_FormS("User_Short", True) Then Exit Sub
        Dim F As New frm_ST_Shotcut
        F.xBTN.Name = Me.Controls.OfType(Of Button).Count + 1
        If F.ShowDialog(Me) = Windows.Forms.DialogResult.Yes Then MDL_Short_Save_Data(Me, z_User.Code_User)
        F.Dispose()
    End Sub

    Private Sub mnuGraphic_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuGraphic.Click
        MDL_Zmind_ClickS(Me, Zmind.Key.Cmd_Setting, Me.Name)
    End Sub

    Private Sub mnuPass_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPass.Click
        MDL_Form_Load(Me, New frm_ST_Pass(z_User.Code_User), , , False)
    End Sub

    Private Sub mnuTaghvim_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTaghvim.Click
        MDL_K_Taghvim(Me, MeDate)
    End Sub

    Private Sub mnuSMS_One_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSMS_One.Click
        Mdl_SMS_One_Send(Me, 0, "")
    End Sub

    Private Sub mnuLock_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLock.Click
        Mdl_Hide()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
End Class
