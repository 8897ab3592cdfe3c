Imports System.Windows.Forms

''' <summary>The calendar (frm_K_G_Taghvim) steps one Persian month from any day; occasions (frm_MSH -> frm_ST_Taghvim); the daily note (frm_K_Yaddasht).</summary>
<Collection("Database")>
Public Class CalendarTests
    Public Sub New(server As SqlServerFixture)
        Open()
    End Sub

    <Fact>
    Public Sub NextAndPreviousMonth_StepOnePersianMonth_FromTheLastDays()
        Assert.EndsWith(Mdl_Date_Mah(8, False) & " 1405", Stepped("1405/07/30", Function(f) f.cmdNext))
        Assert.EndsWith(Mdl_Date_Mah(1, False) & " 1405", Stepped("1405/02/31", Function(f) f.cmdPer))
    End Sub

    <Fact>
    Public Sub Occasion_IsSavedListedAndEdited_ASecondOnTheSameDateAndKindIsRefused_AndTheCalendarShowsIt()
        Dim listed = -1
        Dim occasion = Function(text As String, holiday As Integer) Answer(Of frm_ST_Taghvim)(
            Sub(d)
                d.Z_Date1.z_Text = "1999/11/23" : d.cmb_Tatil.SelectedIndex = holiday : d.txtMatn.Text = text
                d.CmdSave.PerformClick()
            End Sub)
        ' The menu item's list of occasions; its New opens frm_ST_Taghvim twice, and the second save, same day and calendar, is
        ' refused; its Edit opens the listed occasion.
        Dim seen = Run(Sub() MDL_Short_Run("zn_ST_Monasebat"), Answer(Of frm_MSH)(
            Sub(l)
                l.CmdNew.PerformClick()
                listed = Pick(l.MSH, "Matn", "مناسبت آزمون یک")
                l.CmdNew.PerformClick()
                Pick(l.MSH, "Matn", "مناسبت آزمون یک")
                l.CmdEdit.PerformClick()
            End Sub), occasion("مناسبت آزمون یک", 0), occasion("مناسبت آزمون دو", 1), Reply(DialogResult.OK), occasion("مناسبت آزمون یک ویرایش", 0))
        Assert.True(listed >= 0)
        Assert.Contains("قبلا ذخيره شده", seen(3))
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM ST_Taghvim WHERE Noe_STG = 0 AND Date_STG = '11/23'")))
        Assert.Equal("مناسبت آزمون یک ویرایش", Scalar("SELECT Matn FROM ST_Taghvim WHERE Noe_STG = 0 AND Date_STG = '11/23'"))
        ' The calendar shows the holiday on that day of any year: its colour, and its text under the holiday title.
        Using c As New frm_K_G_Taghvim With {.TableName = "1405/11/23"}
            c.Show()
            Dim day = c.Controls.OfType(Of Z_K_Taghvim).Single(Function(z) z.z_Date = "1405/11/23")
            Assert.Equal("مناسبت آزمون یک ویرایش", day.zTooltTip)
            Assert.Equal("تعطيل رسمي", day.Tool_Tatil)
            Assert.Equal(Drawing.Color.Crimson, day.zBackColor)
        End Using
    End Sub

    <Fact>
    Public Sub DailyNote_IsSavedForTheDay_AndShownWhenTheDaysNoteIsOpenedAgain()
        Dim shown = ""
        ' The calendar menu item; the context menu of today's tile opens the day's note, twice.
        Run(AddressOf Global.Salary.My.MyProject.Forms.MdiMainForm.mnuTaghvim.PerformClick, Answer(Of frm_K_G_Taghvim)(
            Sub(c)
                Dim today = c.Controls.OfType(Of Z_K_Taghvim).Single(Function(z) z.Visible AndAlso z.z_Date = MeDate)
                For i = 1 To 2
                    ' A right click on the tile.
                    Send(today, New Drawing.Point(-1, -1), WM_CONTEXTMENU)
                    c.TMI_Yad.PerformClick()
                Next
            End Sub), Answer(Of frm_K_Yaddasht)(
            Sub(d)
                d.txtMatn.Text = "یادداشت آزمون روز"
                d.CmdSave.PerformClick()
            End Sub), Answer(Of frm_K_Yaddasht)(Sub(d) shown = d.txtMatn.Text))
        Assert.Equal("یادداشت آزمون روز", Scalar("SELECT Matn_Y FROM K_Yaddasht WHERE Date_Y = '" & MeDate & "'"))
        Assert.Equal("یادداشت آزمون روز", shown)
    End Sub

    ''' <summary>The calendar opened on the day, after a click of the button; returns its title.</summary>
    Private Shared Function Stepped(day As String, button As Func(Of frm_K_G_Taghvim, Button)) As String
        Using f As New frm_K_G_Taghvim With {.TableName = day}
            f.Show()
            button(f).PerformClick()
            Return f.Text
        End Using
    End Function
End Class
