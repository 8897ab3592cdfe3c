Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' The users (frm_MSH -> frm_ST_User) and my password (frm_ST_Pass), with their pictures; the user log
''' (frm_ST_G_User) and the rights to the windows (Mdl_User_FormS).
''' </summary>
<Collection("Database")>
Public Class UserTests
    Public Sub New(server As SqlServerFixture)
        Open()
    End Sub

    <Fact>
    Public Sub UserWithPicture_IsSavedAndListed_AndHisPasswordWindowChangesOnlyHisPicture()
        Dim picture = "SELECT PIC_User FROM User_Setting WHERE Code_User = "
        MdlsPoblic.pub_Noe_Form = Z_SH.Ze_Noe_Main.zn_ST_User
        Using f As New frm_MSH
            f.Show()
            Assert.Single(Click(f.CmdNew, Answer(Of frm_ST_User)(
                Sub(d)
                    d.TextBox1.Text = "1601" : d.TextBox2.Text = "کاربر آزمون شانزده"
                    d.txtPass.Text = "16" : d.txtPass2.Text = "16"
                    d.PicBox.Image = New Bitmap(8, 8)
                    d.CmdSave.PerformClick()
                End Sub)))
            Assert.True(Pick(f.MSH, "كد كاربر", 1601) >= 0)
        End Using
        Dim first = CType(Scalar(picture & 1601), Byte())
        Using d As New frm_ST_Pass(1601)
            d.Show()
            Dim red As New Bitmap(8, 8)
            Graphics.FromImage(red).Clear(Color.Red)
            d.PicBox.Image = red
            Assert.Empty(Click(d.CmdSave))
        End Using
        Assert.NotEqual(first, CType(Scalar(picture & 1601), Byte()))
        Assert.IsType(Of DBNull)(Scalar(picture & 100))
    End Sub

    <Fact>
    Public Sub UserLog_FilteredByAUser_ListsThatUsersOperationsOnly()
        Scalar("INSERT INTO User_Setting (Code_User, Name_User) VALUES (1606, 'کاربر آزمون شش')")
        For Each form In {"فرم آزمون شش الف", "فرم آزمون شش ب"}
            Scalar("INSERT INTO User_Opr (Code_User, DTF, Name_Com, Code_SU, Matn_SU, Noe_SU) VALUES (1606, '" & MeDate & "', 'رایانه شش', '', '" & form & "', 2)")
        Next
        Dim listed As New List(Of String)
        ' The menu item's window (the program's default instance, left with its Exit button); its report shows the log in frm_Prv.
        Run(Sub() MDL_Short_Run("frm_ST_G_User"), Answer(Of frm_ST_G_User)(
            Sub(f)
                f.CHB_USER.Checked = True
                f.Z_SH1.z_ID = "1606" : f.Z_SH2.z_ID = "1606"
                f.CmdReport.PerformClick()
                f.CmdExit.PerformClick()
            End Sub), Answer(Of frm_Prv)(
            Sub(p) listed.AddRange(p.MSH.Rows.Select(Function(r) CType(r.DataRow, DataRowView)("فرم").ToString()))))
        ' Under Mono a default instance shown again keeps its last DialogResult; the next opening gets a new one.
        Global.Salary.My.MyProject.Forms.frm_ST_G_User = Nothing
        listed.Sort()
        Assert.Equal({"فرم آزمون شش الف", "فرم آزمون شش ب"}, listed)
    End Sub

    <Fact>
    Public Sub Window_IsRefusedToAUserWithoutItsRight_AndOpensOnceTheRightIsTicked()
        Dim opened As Form = Nothing
        Try
            NewUser(1607, "کاربر آزمون هفت", "17")
            Assert.True(Mdl_UserCheck(New frm_ST_Load, 0, 0, 1607, "17", True))
            Assert.Contains("اجازه دسترسي", Run(Sub() MDL_Short_Run("S_Base")).Single())
            ' The administrator ticks the window (اطلاعات پایه) in the user's rights.
            Assert.True(Mdl_UserCheck(New frm_ST_Load, 0, 0, 100, "1", True))
            Run(Sub() MDL_Short_Run("zn_ST_User"), Answer(Of frm_MSH)(
                Sub(l)
                    Pick(l.MSH, "كد كاربر", 1607)
                    l.CmdEdit.PerformClick()
                End Sub), Answer(Of frm_ST_User)(
                Sub(d)
                    CType(d.TP_Hesab.Controls("C2"), CheckBox).Checked = True
                    d.CmdSave.PerformClick()
                End Sub))
            Assert.True(Mdl_UserCheck(New frm_ST_Load, 0, 0, 1607, "17", True))
            Run(Sub() MDL_Short_Run("S_Base"), Sub(w) opened = w)
        Finally
            Mdl_UserCheck(New frm_ST_Load, 0, 0, 100, "1", True)
        End Try
        Assert.IsType(Of frmBaseInfo)(opened)
    End Sub
End Class

''' <summary>
''' The program settings (frm_ST_Setting) switch graphic mode at once, with the shipped skin; the skin editor
''' (frm_ST_Graphic) keeps a form's look in the user's .EGF.
''' </summary>
<Collection("Database")>
Public Class ProgramSettingTests
    Public Sub New(server As SqlServerFixture)
        Open()
        ' The program's Setting folder (the tests run a shadow copy of Salary.exe).
        MdlsXML.Dir_Setting = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Setting") & "\"
    End Sub

    <Fact>
    Public Sub GraphicMode_SwitchesAtOnce_WithTheSkinsTitleBarInPlaceOfTheFrame()
        Dim main = Global.Salary.My.MyProject.Forms.MdiMainForm
        For Each graphic In {True, False}
            Using f As New frm_ST_Setting
                f.Show()
                f.Che_Graphic.Checked = graphic
                Assert.Empty(Click(f.CmdSave))
            End Using
            ' The main window at once, and a window opened after it.
            Using f As New frm_ST_Setting
                f.Show()
                For Each w As Form In {main, f}
                    Assert.Equal(graphic, w.Controls.ContainsKey("xMind"))
                    Assert.Equal(graphic, w.FormBorderStyle = FormBorderStyle.None)
                Next
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Look_ColourChangedInTheSkinEditor_IsSavedInTheUsersEgf_AndRestylesTheForm()
        Dim file = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Setting", "Graphic_" & z_User.Code_User & ".EGF")
        Dim graphic = Graphic_Enabled
        Assert.False(IO.File.Exists(file))
        Try
            Using f As New frm_ST_Setting
                f.Show()
                f.Che_Graphic.Checked = True
                Assert.Empty(Click(f.CmdSave))
            End Using
            Using f As New frm_ST_Setting
                f.Show()
                ' The title bar's settings button opens frm_ST_Graphic; its first colour (the background) is picked
                ' in the colour dialog: the teal swatch of the base colours.
                Dim seen = Run(Sub() ClickOn(CType(f.Controls("xMind"), Zmind).PicSetting), Answer(Of frm_ST_Graphic)(
                    Sub(g)
                        g.cmdColor0.PerformClick()
                        g.CmdSave.PerformClick()
                    End Sub),
                    Sub(d)
                        Dim swatches = d.Controls.Cast(Of Control).Single(Function(c) c.GetType().Name = "BaseColorControl")
                        ClickOn(swatches.Controls.Cast(Of Control).Single(Function(c) c.Location = New Point(75, 61)))
                        d.Controls.OfType(Of Button).Single(Function(b) b.Text = "OK").PerformClick()
                    End Sub)
                Assert.Equal(2, seen.Count)
                Assert.Equal(Color.Teal.ToArgb(), f.BackColor.ToArgb())
            End Using
            Assert.True(IO.File.Exists(file))
            Using f As New frm_ST_Setting
                f.Show()
                Assert.Equal(Color.Teal.ToArgb(), f.BackColor.ToArgb())
            End Using
        Finally
            IO.File.Delete(file)
            Using f As New frm_ST_Setting
                f.Show()
                f.Che_Graphic.Checked = graphic
                Click(f.CmdSave)
            End Using
        End Try
    End Sub

    ''' <summary>A click on a control without PerformClick (a picture button, a colour swatch).</summary>
    Private Shared Sub ClickOn(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub
End Class

''' <summary>The SQL console (frm_ST_SQL): a statement, and commands saved as .EENC files that run until their date.</summary>
<Collection("Database")>
Public Class SqlConsoleTests
    Private ReadOnly _folder As String

    Public Sub New(server As SqlServerFixture)
        Open()
        _folder = server.DataFolder
    End Sub

    <Fact>
    Public Sub Statement_AndSavedCommandFile_Run_AndAnExpiredCommandFileIsRefused()
        Dim id As Long = New clsBaseinfo.clsRow().Insert(5, 41, 0, 8851, "پیش از فرمان")
        Dim title = "SELECT TITLE FROM BaseInfo WHERE ID = " & id
        Dim valid = IO.Path.Combine(_folder, "فرمان هشت.EENC"), expired = IO.Path.Combine(_folder, "فرمان کهنه هشت.EENC")
        ' The menu item's window: a statement run, then two statements saved as command files, valid until next
        ' year and until a past day. The window is left with its Exit button each time.
        Dim seen = Run(Sub() MDL_Short_Run("frm_ST_SQL"), Answer(Of frm_ST_SQL)(
            Sub(f)
                f.txt_SQL.Text = "UPDATE BaseInfo SET TITLE = 'با فرمان' WHERE ID = " & id
                f.CmdSave.PerformClick()
                f.txt_SQL.Text = "UPDATE BaseInfo SET TITLE = 'با فایل فرمان' WHERE ID = " & id
                f.Button1.PerformClick()
                f.txt_SQL.Text = "UPDATE BaseInfo SET TITLE = 'با فایل کهنه' WHERE ID = " & id
                f.Button1.PerformClick()
                f.CmdExit.PerformClick()
            End Sub), Reply(DialogResult.OK), Typed(CInt(Left(MeDate, 4)) + 1 & "/01/01"), Typed("فرمان هشت"), Typed(valid),
            Typed("1400/01/01"), Typed("فرمان کهنه"), Typed(expired))
        Assert.Equal(8, seen.Count)
        Assert.Contains("با موفقیت", seen(1))
        Assert.Equal("با فرمان", Scalar(title))
        ' Each file opened with the encrypted-command button; the valid one runs after the question.
        Dim openFile = Answer(Of frm_ST_SQL)(
            Sub(f)
                f.cmdEnc.PerformClick()
                f.CmdExit.PerformClick()
            End Sub)
        seen = Run(Sub() MDL_Short_Run("frm_ST_SQL"), openFile, Typed(valid), Reply(DialogResult.Yes), Reply(DialogResult.OK))
        Assert.Contains("فرمان هشت", seen(2))
        Assert.Equal("با فایل فرمان", Scalar(title))
        Assert.Contains("با موفقیت", seen(3))
        seen = Run(Sub() MDL_Short_Run("frm_ST_SQL"), openFile, Typed(expired), Reply(DialogResult.OK))
        Assert.Equal(3, seen.Count)
        Assert.Contains("اعتبار اجرایی این فرمان تمام شده است", seen(2))
        Assert.Equal("با فایل فرمان", Scalar(title))
    End Sub

    ''' <summary>Answers an input box or a file dialog: types the text in its entry box (a file dialog's file name) and accepts it.</summary>
    Private Shared Function Typed(text As String) As Action(Of Form)
        Return Sub(w)
                   w.Controls.Cast(Of Control)().Last(Function(c) TypeOf c Is TextBox OrElse c.GetType() Is GetType(System.Windows.Forms.ComboBox)).Text = text
                   CType(w.AcceptButton, Button).PerformClick()
               End Sub
    End Function
End Class
