Imports System.Windows.Forms

''' <summary>
''' J: each report form prints its report to the viewer (frm_ST_Report, Mdl_Reprot_Load) with the entered
''' data: the viewer lists the template of the report's name (Report\*.mrt) and holds the form's tables. A listed
''' grid's toolbar (RALVELINDataGridView) exports it to Excel.
''' </summary>
<Collection("Database")>
Public Class ReportTests
    ''' <summary>
    ''' This is the employee that ComputedMonth defines and computes a salary for.
    ''' </summary>
    Private Const Emp = 9001

    Private ReadOnly _server As SqlServerFixture

    Public Sub New(server As SqlServerFixture)
        _server = server
        Open()
        ' Dir_Report is pointed at the Report folder beside the test binaries, where the viewer
        ' finds the .mrt templates.
        Dir_Report = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Report")
        ' Ensure does its work only on the first call in the process, so every class constructor
        ' can call it.
        ComputedMonth.Ensure()
    End Sub

    <Fact>
    Public Sub MonthlySalaryReport()
        Using f As New frmReports
            f.Show()
            Choose(f.cboFinanceYear, f.cboPayMonth)
            ' Viewer returns the template the viewer listed and the dataset it holds.
            Dim v = Viewer(AddressOf f.CmdRportSelect.PerformClick)
            Assert.Equal("گزارش حقوق ماهانه", v.Template)
            Assert.True(HasEmp(v.Data.Tables("Taable")))
        End Using
    End Sub

    <Fact>
    Public Sub DecreeReport_ThroughPreview()
        Using f As New frmReports_Hokm
            f.Show()
            f.Z_SH1.z_ID = Emp
            ' The preview window opens first, and its print button leads on to the viewer, which
            ' Viewer's own answer reads.
            Dim v = Viewer(AddressOf f.CmdRportSelect.PerformClick, Answer(Of frm_Prv)(Sub(p) p.cmdPrint.PerformClick()))
            Assert.Equal("گزارش احکام", v.Template)
            Assert.Equal(ComputedMonth.Family, v.Data.Tables("احکام").Rows.Cast(Of DataRow).Single(Function(r) r("EMP") = Emp)("FAMILY"))
        End Using
    End Sub

    <Fact>
    Public Sub PersonnelReport_ThroughPreview()
        Using f As New frmReports_People
            f.Show()
            f.Z_SH1.z_ID = Emp
            Dim v = Viewer(AddressOf f.CmdRportSelect.PerformClick, Answer(Of frm_Prv)(Sub(p) p.cmdPrint.PerformClick()))
            Assert.Equal("گزارش پرسنل", v.Template)
            Assert.Equal(ComputedMonth.Family, v.Data.Tables("پرسنل").Rows.Cast(Of DataRow).Single()("FAMILY"))
        End Using
    End Sub

    <Fact>
    Public Sub PersonnelReport_OpenedWithoutABirthPlace_ListsEveryone()
        IssueDecree(NewEmployee(9002, "کارمند نه تهران", ComputedMonth.YearMonth & "/01"), 9002, ComputedMonth.YearMonth & "/01")
        ' 9002 gets a final decree dated at the start of the computed month, like 9001.
        Call New clsPeople().HokmDefinite("9002", True)
        ' Everyone has a birth place, and the employee of the reports is the only one born in the place listed first.
        Scalar("UPDATE PEOPLE SET BIRTH_LOCATION = 'تهران' UPDATE PEOPLE SET BIRTH_LOCATION = 'اصفهان' WHERE EMP = " & Emp)
        Using f As New frmReports_People
            f.Show()
            Dim v = Viewer(AddressOf f.CmdRportSelect.PerformClick, Answer(Of frm_Prv)(Sub(p) p.cmdPrint.PerformClick()))
            ' With no birth place chosen, both employees must be listed, even though 9001 alone
            ' has the place listed first.
            Assert.True(HasEmp(v.Data.Tables("پرسنل")))
            Assert.Contains(v.Data.Tables("پرسنل").Rows.Cast(Of DataRow), Function(r) r("EMP").ToString() = "9002")
        End Using
    End Sub

    <Fact>
    Public Sub MissionReport()
        Scalar("INSERT INTO Salary_Mission (EMP, YearMonth, Date_Start, Time_Start, Date_End, Time_End, Per_Roz, Per_Beytote, Masafat, Matn_Mission) " &
               "VALUES (9001, '" & ComputedMonth.YearMonth & "', '" & ComputedMonth.YearMonth & "/02', '08:00', '" & ComputedMonth.YearMonth & "/03', '16:00', 2, 0, 120, 'ماموریت آزمون نه')")
        Using f As New frmReport_Mission
            f.Show()
            ' Both month lists get the computed month, so the range covers just that month.
            Choose(f.cboFinanceYear, f.cboPayMonth, f.cboPayMonth2)
            Dim v = Viewer(AddressOf f.cmdReward.PerformClick)
            Assert.Equal("گزارش ماموریتها", v.Template)
            Assert.Equal("ماموریت آزمون نه", v.Data.Tables("Salary_Mission").Rows.Cast(Of DataRow).Single(Function(r) r("EMP") = Emp)("Matn_Mission"))
        End Using
    End Sub

    <Fact>
    Public Sub RewardReport()
        Scalar("INSERT INTO Salary_Reward (EMP, YearMonth, Price_Reward) VALUES (9001, '" & ComputedMonth.YearMonth & "', 909090)")
        Using f As New frmReport_Padash
            f.Show()
            Choose(f.cboFinanceYear, f.cboPayMonth, f.cboPayMonth2)
            Dim v = Viewer(AddressOf f.cmdReward.PerformClick)
            Assert.Equal("گزارش پاداشها", v.Template)
            Assert.Equal(909090, CInt(v.Data.Tables("Salary_Reward").Rows.Cast(Of DataRow).Single(Function(r) r("EMP") = Emp)("Price_Reward")))
        End Using
    End Sub

    <Fact>
    Public Sub ArrivalReport()
        Dim day = ComputedMonth.YearMonth & "/05"
        Scalar("INSERT INTO Salary_Arrival (EMP, Date_Arrival, Time_Start, Time_End, IS_Ezafe, IS_Gheybat, T_Ezafe, T_Kasr) VALUES (9001, '" & day & "', '07:30', '15:30', 0, 0, 0, 0)")
        Using f As New frmReport_Vorod
            f.Show()
            ' The range from day 01 to day 29 includes the arrival on day 05.
            f.Z_Date_1.z_Text = ComputedMonth.YearMonth & "/01" : f.Z_Date_2.z_Text = ComputedMonth.YearMonth & "/29"
            f.Z_SH1.z_ID = Emp
            Dim v = Viewer(AddressOf f.cmdReward.PerformClick)
            Assert.Equal("گزارش ورود و خروج", v.Template)
            ' Single requires the table to hold only this arrival.
            Assert.Equal(day, v.Data.Tables("Salary_Arrival").Rows.Cast(Of DataRow).Single()("Date_Arrival"))
        End Using
    End Sub

    <Fact>
    Public Sub DecreePrint()
        Using f As New frmIssueHokm
            f.Show()
            Assert.True(Pick(f.grdPerson, "EMP", Emp) >= 0)
            ' Printing is offered by the decree list's context menu (Ctrl+P).
            Dim v = Viewer(AddressOf f.TM_PrintHokm.PerformClick)
            Assert.Equal("حکم کارگزینی", v.Template)
            Assert.True(HasEmp(v.Data.Tables("Hokm")))
        End Using
    End Sub

    <Fact>
    Public Sub PersonnelList_ExportedToExcel_HoldsItsHeaderAndRows()
        ' The sheet is written to the fixture's data folder.
        Dim file = IO.Path.Combine(_server.DataFolder, "پرسنل.xls")
        Using f As New frmReports_People
            f.Show()
            f.Z_SH1.z_ID = Emp
            ' The list's toolbar button اكسل, clicked; its save dialog given the file's name, and Save.
            Dim seen = Run(AddressOf f.CmdRportSelect.PerformClick, Answer(Of frm_Prv)(
                Sub(p)
                    ' The item is found by its name, and the mouse messages go to the tool strip
                    ' that owns it.
                    Dim excel = p.MSH.Controls.OfType(Of ToolStrip).Single().Items("Excel")
                    ' The point is the centre of the item's bounds; mouse move, button down and
                    ' button up are sent in that order.
                    Send(excel.Owner, New Drawing.Point(excel.Bounds.X + excel.Bounds.Width \ 2, excel.Bounds.Y + excel.Bounds.Height \ 2), WM_MOUSEMOVE, WM_LBUTTONDOWN, WM_LBUTTONUP)
                End Sub),
                Sub(d)
                    ' In the save dialog the one editable combo box is the file-name box, and
                    ' AcceptButton is its Save button.
                    d.Controls.OfType(Of Windows.Forms.ComboBox).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                    CType(d.AcceptButton, Button).PerformClick()
                End Sub, Reply(DialogResult.OK))
            ' seen(0) is the preview, seen(1) is the save dialog, and seen(2) is the message that
            ' follows the save.
            Assert.Contains("ذخیره شد", seen(2))
        End Using
        Dim sheet = IO.File.ReadAllText(file)
        For Each value In {"شناسایی", "نام خانوادگی", ComputedMonth.Family, Emp.ToString()}
            ' Each value must appear as the whole text of a cell, between ">" and "<".
            Assert.Contains(">" & value & "<", sheet)
        Next
    End Sub

    ''' <summary>Runs the step, answering the windows before the viewer; returns the viewer's listed template and data.</summary>
    Private Shared Function Viewer(act As Action, ParamArray before() As Action(Of Form)) As (Template As String, Data As DataSet)
        Dim result As (Template As String, Data As DataSet)
        ' The viewer's answer is appended after the others, so the viewer must be the window that
        ' follows all the windows answered before it.
        Dim answers = before.Concat({Answer(Of frm_ST_Report)(Sub(v) result = (CStr(v.CBM_Rpt.SelectedItem), v.Rpt_Dataset))}).ToArray()
        Run(act, answers)
        ' If no viewer opened, result stays empty and the test fails here.
        Assert.NotNull(result.Data)
        Return result
    End Function

    ''' <summary>The computed month chosen in the form's year and month lists.</summary>
    Friend Shared Sub Choose(year As ComboBox, ParamArray months() As ComboBox)
        ' The year is the first four characters of YearMonth, which has the form yyyy/mm.
        year.SelectedIndex = year.FindStringExact(Left(ComputedMonth.YearMonth, 4))
        For Each m In months
            ' Setting -1 first makes the next assignment a real change even when the month is
            ' already chosen, so SelectedIndexChanged is raised.
            m.SelectedIndex = -1
            ' Characters 6 and 7 are the month, and a month of 02 gives index 1.
            m.SelectedIndex = CInt(Mid(ComputedMonth.YearMonth, 6, 2)) - 1
        Next
    End Sub

    Private Shared Function HasEmp(t As DataTable) As Boolean
        ' The check compares text, so the numeric type of the EMP column does not matter.
        Return t.Rows.Cast(Of DataRow).Any(Function(r) r("EMP").ToString() = Emp.ToString())
    End Function
End Class

''' <summary>An employee (9001) defined in frmAddPersonely, his final decree, and his salary computed for this month.</summary>
Friend Module ComputedMonth
    Public Const Family = "کارمند نه گزارش"
    Public YearMonth As String
    Private _done As Boolean

    Public Sub Ensure()
        If _done Then Return
        ' _done is set before the work, so a failed setup is not tried again by later calls.
        _done = True
        ' The first seven characters of MeDate are the year and month.
        YearMonth = Left(MeDate, 7)
        IssueDecree(NewEmployee(9001, Family, YearMonth & "/01"), 9001, YearMonth & "/01")
        Call New clsPeople().HokmDefinite("9001", True)
        ' The salary computation for 9001 must report success, or every test that depends on this
        ' setup fails here.
        Assert.True(New clsSalaryHeader().SalaryCompute(100, YearMonth, "9001"))
    End Sub
End Module
