Imports System.Drawing
Imports System.Windows.Forms

''' <summary>Issue 16: the users (frm_MSH -> frm_ST_User) and my password (frm_ST_Pass), with their pictures.</summary>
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
End Class

''' <summary>Issue 16: the program settings (frm_ST_Setting) switch graphic mode at once, with the shipped skin.</summary>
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
End Class
