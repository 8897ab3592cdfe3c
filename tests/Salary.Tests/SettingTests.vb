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
