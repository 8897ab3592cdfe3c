Imports System.Windows.Forms

''' <summary>
''' Missions and attendance of the month in frm_S_List_M (editors frm_S_Mamoriat and frm_T_Vorod), a mission
''' priced from the decree constants 115 (daily rate) and 109 (rate per kilometre) set in frmConstantHokm.
''' </summary>
<Collection("Database")>
Public Class MissionAndAttendanceTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each fact, so Open runs before every test's
    ''' body.
    ''' </summary>
    Public Sub New(server As SqlServerFixture)
        Open()
    End Sub

    <Fact>
    Public Sub ListedMissionAndAttendanceEntry_AreEdited()
        ' The employee and both records are dated in the salary's current month, which is the
        ' month the list form covers.
        Dim month As String = New clsSalaryHeader().SalaryCurrentMonth()
        SalaryJobsTests.Employee(1401, "کارمند چهارده ویرایش", month & "/01")
        ' The batch ends with SELECT MAX(ID_Mission), and that value is taken as the id of the row
        ' just inserted.
        Dim mission = CLng(Scalar("INSERT INTO Salary_Mission (EMP, YearMonth, Date_Start, Time_Start, Date_End, Time_End, Per_Roz, Per_Beytote, Masafat, Matn_Mission) " &
                                  "VALUES (1401, '" & month & "', '" & month & "/02', '08:00', '" & month & "/02', '16:00', 100, 0, 0, 'پیش از ویرایش') SELECT MAX(ID_Mission) FROM Salary_Mission"))
        Dim arrival = CLng(Scalar("INSERT INTO Salary_Arrival (EMP, Date_Arrival, Time_Start, Time_End, IS_Ezafe, IS_Gheybat, T_Ezafe, T_Kasr) " &
                                  "VALUES (1401, '" & month & "/02', '08:00', '16:00', 0, 0, 0, 0) SELECT MAX(ID_Arrival) FROM Salary_Arrival"))
        ' The same list form opens on missions here and, with EN_Noe_Form.Vorod below, on
        ' attendance.
        Using f As New frm_S_List_M(frm_S_List_M.EN_Noe_Form.Mamoriat)
            f.Show()
            ' Pick makes the inserted record the current row by its "کد" column, so CmdEdit opens
            ' that record; the test fails if the list does not show it.
            Assert.True(Pick(f.MSH, "کد", mission) >= 0)
            ' Click returns one text per modal window. Assert.Single means the editor was the only
            ' window, so saving raised no message box.
            Assert.Single(Click(f.CmdEdit, Answer(Of frm_S_Mamoriat)(
                Sub(d)
                    d.txtMatn.Text = "پس از ویرایش"
                    d.CmdSave.PerformClick()
                End Sub)))
        End Using
        ' The text is read back from the table, so the check proves the edit was written, not only
        ' shown.
        Assert.Equal("پس از ویرایش", Scalar("SELECT Matn_Mission FROM Salary_Mission WHERE ID_Mission = " & mission))
        Using f As New frm_S_List_M(frm_S_List_M.EN_Noe_Form.Vorod)
            f.Show()
            Assert.True(Pick(f.MSH, "کد", arrival) >= 0)
            Assert.Single(Click(f.CmdEdit, Answer(Of frm_T_Vorod)(
                Sub(d)
                    ' Only the end of the day changes, from 16:00 to 17:30.
                    d.Z_Time_END.Text = "17:30"
                    ' The official day, typed after the times, is what the overtime is reckoned against.
                    d.Z_Time_S_In.Text = "08:00" : d.Z_Time_S_Out.Text = "17:00"
                    d.CmdSave.PerformClick()
                End Sub)))
        End Using
        ' With the day ending at 17:30 and the official end at 17:00, T_Ezafe must hold 30 minutes
        ' of overtime.
        Assert.Equal("17:30,30", Scalar("SELECT Time_End + ',' + CAST(T_Ezafe AS varchar) FROM Salary_Arrival WHERE ID_Arrival = " & arrival))
    End Sub

    <Fact>
    Public Sub AttendanceList_AsksTheAttendanceRight_NotTheMissionsOne()
        ' The rights array is kept so that Finally can put it back; opened records whether the
        ' attendance editor appeared.
        Dim rights = SC_ZObU, opened = False
        ' Every right equal to H_Mamoriat is removed and all others are kept, so New on the
        ' attendance list must not depend on the missions right.
        SC_ZObU = rights.Where(Function(c) Val(c) <> Z_SH.Ze_Noe_Main.H_Mamoriat).ToArray()
        Try
            Using f As New frm_S_List_M(frm_S_List_M.EN_Noe_Form.Vorod)
                f.Show()
                ' The answer sets no DialogResult, so Run cancels the editor after noting its
                ' type.
                Assert.Single(Click(f.CmdNew, Sub(w) opened = TypeOf w Is frm_T_Vorod))
            End Using
        Finally
            ' Restoring in Finally keeps the trimmed rights from reaching later tests even when
            ' the form throws.
            SC_ZObU = rights
        End Try
        Assert.True(opened)
    End Sub

    <Fact>
    Public Sub Mission_IsPricedFromTheDailyAndPerKilometreRatesOfTheEmploymentType()
        ' Employment types 1 and 2 get rates of their own; each employee's mission is priced from his type's.
        Using f As New frmConstantHokm
            f.Show()
            ' Each tuple is an employment type, the constant's AF_ID and its value.
            For Each constant In {(1, 115, "500000"), (1, 109, "2000"), (2, 115, "300000"), (2, 109, "1000")}
                ' Choosing the type comes first, so that the grid shows that type's constants
                ' before the row is picked.
                f.cboNezamType.SelectedValue = constant.Item1
                Assert.True(Pick(f.grdConstantHokm, "AF_ID", constant.Item2) >= 0)
                f.grdConstantHokm.CurrentDataRow("Value") = constant.Item3
                ' The working-day count and type are filled in before every save, together with
                ' the constant.
                f.txtNumWorkday.Text = "30" : f.cboWorkdayType.SelectedIndex = 1
                ' Save must raise exactly one message box, answered OK, and its text must contain
                ' "با موفقیت".
                Assert.Contains("با موفقیت", Click(f.btnSave, Reply(DialogResult.OK)).Single())
            Next
        End Using
        SalaryJobsTests.Employee(1411, "کارمند چهارده ماموریت", MeDate)
        ' The fourth argument gives 1412 employment type 2; 1411 takes the default, which the
        ' checks below price at type 1's rates.
        SalaryJobsTests.Employee(1412, "کارمند چهارده ماموریت پیمانی", MeDate, 2)
        For Each emp In {"1411", "1412"}
            Using f As New frm_S_List_M(frm_S_List_M.EN_Noe_Form.Mamoriat)
                f.Show()
                Assert.Single(Click(f.CmdNew, Answer(Of frm_S_Mamoriat)(
                    Sub(d)
                        ' z_ID chooses the mission's employee by number, once for each employee.
                        d.Z_SH1.z_ID = emp
                        d.txtRoz.Text = "200" : d.txtBey.Text = "50" : d.txtMasafat.Text = "120"
                        d.CmdSave.PerformClick()
                    End Sub)))
            End Using
        Next
        ' 200% and 50% of the daily rate; 120 km at the rate per kilometre.
        Dim priced = "SELECT CAST(Price_D AS varchar) + ',' + CAST(Price_N AS varchar) + ',' + CAST(Price_C AS varchar) FROM Salary_Mission WHERE EMP = "
        ' For type 1, 200% of 500000 is 1000000, 50% of it is 250000, and 120 km × 2000 is 240000.
        Assert.Equal("1000000,250000,240000", Scalar(priced & 1411))
        ' For type 2, 200% of 300000 is 600000, 50% of it is 150000, and 120 km × 1000 is 120000.
        Assert.Equal("600000,150000,120000", Scalar(priced & 1412))
    End Sub
End Class
