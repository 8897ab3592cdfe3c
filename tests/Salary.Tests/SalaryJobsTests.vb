Imports System.Windows.Forms
Imports RALVELIN.BaseClass

''' <summary>
''' The salary jobs of the main window. A month is worked as a new user works it: the tax table,
''' the time card, a fixed item, the computation with its voucher, the payslip and the definitive month;
''' then the rewards, the restore of a backup and the backup window's encrypted backup.
''' </summary>
<Collection("Database")>
Public Class SalaryJobsTests
    Private ReadOnly _server As SqlServerFixture

    ''' <summary>
    ''' xUnit builds a new instance for each test, so Open runs before every test, and the injected
    ''' fixture is kept for its DataFolder.
    ''' </summary>
    Public Sub New(server As SqlServerFixture)
        _server = server
        Open()
    End Sub

    <Fact>
    Public Sub Month_IsComputedFromDecreeFixedItemAndTimeCard_ShownOnThePayslip_AndMadeDefinitive()
        ' The month is read before anything is saved; frm_Definitive must later show this same
        ' month, and the prior and next months are derived from it.
        Dim month As String = New clsSalaryHeader().SalaryCurrentMonth()
        ' A decree benefit, an earning over it and the days worked, and a fixed allowance, as frmListFields defines them.
        Field("PAY_T8", "پایه آزمون هشت", 8101, Common.NatureFields.MAZ, "30000000")
        ' The earning scales the decree benefit by days worked over 30, so the 20 days typed on
        ' the time card give 30,000,000 × 20 / 30 = 20,000,000.
        Field("HGH_T8", "حقوق آزمون هشت", 8102, Common.NatureFields.BNF, "PP.PAY_T8 * ST.WorkDay / 30")
        ' The returned ID is chosen as the salary type in frmAddSalFields, and the account "8103"
        ' is the voucher's debit line checked later.
        Dim fixedItem = Field("FIX_T8", "ثابت آزمون هشت", 8103, Common.NatureFields.ConstBNF, "", "8103")
        Employee(8001, "کارمند هشت حقوق", month & "/01")

        Using f As New frm_S_Maliat
            f.Show()
            Bracket(f, month, 10000000, 20000000, 10)
            Bracket(f, month, 20000000, 100000000, 20)
            ' Each bracket shows the tax due up to its top.
            Dim fees = CType(f.grdTax.DataSource, DataTable).Select("", "MIN_BOUND").Select(Function(r) CDbl(r("TAX_FEE")))
            Assert.Equal({1000000.0, 17000000.0}, fees)
        End Using

        Using f As New frm_H_Time
            f.Show()
            ' Pick selects the employee's row and returns its index; a negative result would mean
            ' the row is not in the grid.
            Assert.True(Pick(f.grdTimeCard, "EMP", 8001) >= 0)
            ' The edit goes into the bound row itself, and the save persists it. This value is the
            ' WorkDay the earning formula reads.
            f.grdTimeCard.CurrentDataRow("WorkDay") = 20
            ' Click returns the text of each message box it answers. Single requires exactly one,
            ' acknowledged with OK.
            Assert.Contains("با موفقیت", Click(f.CmdSave, Reply(DialogResult.OK)).Single())
        End Using

        Using f As New frm_H_Mazaya
            f.Show()
            Dim seen = Click(f.CmdNew, Answer(Of frmAddSalFields)(
                Sub(d)
                    d.Z_SH1.z_ID = "8001"
                    d.cboSalaryType.SelectedValue = fixedItem
                    d.Z_Price1.z_Price = 5000000
                    d.CmdSave.PerformClick()
                End Sub), Reply(DialogResult.OK))
            ' One entry for the editor answered in the lambda and one for the confirmation message
            ' after it.
            Assert.Equal(2, seen.Count)
            Assert.True(Pick(f.grdMazaya, "EMP", 8001) >= 0)
            Assert.Equal(5000000.0, CDbl(f.grdMazaya.CurrentDataRow("ReturnPrice")))
        End Using

        Using f As New frm_H_Fish
            f.Show()
            For Each r As DataRow In CType(f.grdPeople.DataSource, DataTable).Rows
                ' Only this employee is ticked, so the computation and its totals involve no other
                ' person.
                r("Sel") = CLng(r("EMP")) = 8001
            Next
            Assert.Contains("محاسبه حقوق ماه " & month & " انجام شد", Click(f.CmdCompute, Reply(DialogResult.OK)).Single())
            Pick(f.grdPeople, "EMP", 8001)
            ' 30,000,000 for 20 of 30 days, the fixed 5,000,000; tax 10% of 10,000,000 and 20% of 5,000,000.
            Dim row = f.grdPeople.CurrentDataRow
            ' The total earning is 20,000,000 + 5,000,000 = 25,000,000. Tax runs through both
            ' brackets, 1,000,000 + 1,000,000. The net pay is 25,000,000 − 2,000,000.
            Assert.Equal({25000000.0, 2000000.0, 23000000.0}, {CDbl(row("SumEarning")), CDbl(row("SumReduce")), CDbl(row("EarningPay"))})
            Dim voucher As DataTable = Nothing
            ' The voucher table is captured inside the answer, while its dialog is still open;
            ' Single requires that no message box follows.
            Assert.Single(Click(f.cmdVoucher, Answer(Of frmCreateVoucherIterim)(Sub(d) voucher = CType(d.grdVoucher.Grid.DataSource, DataTable))))
            ' The fixed item's account carries its 5,000,000 as a debit.
            Assert.Equal(5000000.0, CDbl(voucher.Select("[کد حساب] = '8103'").Single()("بدهکار")))
        End Using

        Using f As New frm_BijackPrint
            f.Show()
            f.Z_SH1.z_ID = "8001"
            Assert.Empty(Click(f.CmdShow))
            ' The dictionary is keyed by the Persian field title. A repeated title would make
            ' ToDictionary throw.
            Dim lines = CType(f.grdBijack.DataSource, DataTable).Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("Field_Frs_Name")), Function(r) CDbl(r("Price")))
            Assert.Equal(20000000.0, lines("حقوق آزمون هشت"))
            Assert.Equal(5000000.0, lines("ثابت آزمون هشت"))
            Assert.Equal(2000000.0, lines("مالیات"))
            Dim report As frm_ST_Report = Nothing
            Assert.Single(Click(f.cmdPrint, Answer(Of frm_ST_Report)(Sub(r) report = r)))
            Assert.Equal("Salary_Bijack", report.Rpt_Name)
            ' The net pay in the report's info table must equal the one in the computation grid.
            Assert.Equal(23000000.0, CDbl(report.Rpt_Dataset.Tables("BijackInfo").Rows.Cast(Of DataRow).Single(Function(r) CLng(r("EMP")) = 8001)("EarningPay")))
            ' The report carries one row for each payslip line shown in the grid.
            Assert.Equal(lines.Count, report.Rpt_Dataset.Tables("BijackSalary").Rows.Count)
        End Using

        ' The month before, computed and then deleted (status 28), was never made definitive.
        Dim prior = MonthAfter(month, -1), nextMonth = MonthAfter(month, 1)
        ' The new header takes MAX(ID) + 1 as its ID. It puts the prior month in status 28, which
        ' frm_Definitive checks before accepting the current month.
        Scalar("INSERT INTO Salary_Header (ID, YearMonth, Compute_Type, Voucher_NO, Status) SELECT MAX(ID) + 1, '" & prior & "', 23, 0, 28 FROM Salary_Header")
        Using f As New frm_Definitive
            f.Show()
            Assert.EndsWith(month, f.lblMonth.Text)
            ' While the prior month stays at 28, saving is refused with a single message.
            Assert.Contains("ماه قبل", Click(f.CmdSave, Reply(DialogResult.OK)).Single())
            ' Moving the prior month out of status 28 lets the next save proceed.
            Scalar("UPDATE Salary_Header SET Status = 27 WHERE YearMonth = '" & prior & "'")
            ' Yes confirms the question and OK acknowledges the result. seen(1) is that result.
            Dim seen = Click(f.CmdSave, Reply(DialogResult.Yes), Reply(DialogResult.OK))
            Assert.Equal(2, seen.Count)
            Assert.Contains("قطعی شد", seen(1))
            ' After the month is made definitive, the window advances to the following month.
            Assert.EndsWith(nextMonth, f.lblMonth.Text)
        End Using
        ' The next month is open with the fixed item carried on.
        Assert.Equal(5000000.0, CDbl(Scalar("SELECT SC.ReturnPrice FROM Salary_Constant SC INNER JOIN Salary_Header SH ON SH.ID = SC.SH_ID " &
                                            "WHERE SH.YearMonth = '" & nextMonth & "' AND SC.EMP = 8001")))
    End Sub

    <Fact>
    Public Sub Reward_IsSavedForTheMonth_AndRemovedWhenZero()
        Employee(8011, "کارمند هشت پاداش", MeDate)
        Using f As New frm_H_Reward
            f.Show()
            ' The query is built once, with the month key from cboPayMonth.Tag. It is reused at
            ' the end with the price condition removed, to count any reward row at all.
            Dim saved = "SELECT COUNT(*) FROM Salary_Reward WHERE EMP = 8011 AND Price_Reward = 7000000 AND YearMonth = '" & f.cboPayMonth.Tag & "'"
            Pick(f.grdReward, "EMP", 8011)
            f.grdReward.CurrentDataRow("Price_Reward") = 7000000
            Assert.Contains("با موفقیت", Click(f.CmdSave, Reply(DialogResult.OK)).Single())
            Assert.Equal(1, CInt(Scalar(saved)))
            ' The row is picked again so the value read is the one shown after the save.
            Pick(f.grdReward, "EMP", 8011)
            Assert.Equal(7000000.0, CDbl(f.grdReward.CurrentDataRow("Price_Reward")))
            f.grdReward.CurrentDataRow("Price_Reward") = 0
            Click(f.CmdSave, Reply(DialogResult.OK))
            ' Saving a zero price leaves no reward row for the employee and month.
            Assert.Equal(0, CInt(Scalar(saved.Replace("AND Price_Reward = 7000000", ""))))
        End Using
    End Sub

    <Fact>
    Public Sub Restore_BringsBackTheDataOfTheBackup()
        Dim file = IO.Path.Combine(_server.DataFolder, "Salary8.BAK")
        ' Insert returns the new ID. This row exists before the backup, so it must survive the
        ' restore.
        Dim kept As Long = New clsBaseinfo.clsRow().Insert(5, 41, 0, 8801, "پیش از پشتیبان")
        E_Back.Back_Data(Nothing, E_Data.db_Name, file, False)
        ' This row is added after the backup, so the restore must remove it.
        Dim lost As Long = New clsBaseinfo.clsRow().Insert(5, 41, 0, 8802, "پس از پشتیبان")
        Using f As New frm_MD_Restore_Data
            f.Show()
            f.txtDir.Text = file
            Dim seen = Click(f.CmdSave, Reply(DialogResult.Yes), Reply(DialogResult.OK))
            Assert.Equal(2, seen.Count)
            Assert.Contains("با موفقیت", seen(1))
        End Using
        ' The program's own connection works on the restored database.
        Assert.Equal("پیش از پشتیبان", New clsBaseinfo.clsRow().GetTitle(kept))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BaseInfo WHERE ID = " & lost)))
    End Sub

    <Fact>
    Public Sub BackupWindow_WithEncryptionOn_WritesTheEncryptedBackup_ThatRestoreReads()
        ' The path has no extension; the backup window writes it with ".EBF" appended, as the
        ' later reads show.
        Dim file = IO.Path.Combine(_server.DataFolder, "Salary16")
        Using d As New frm_ST_Back_UP_Setting
            d.Show()
            ' Encryption is turned on with both password boxes matching, and saving shows no
            ' message.
            d.txt_Dir.Text = _server.DataFolder : d.Che_Enc.Checked = True : d.txtPass1.Text = "16" : d.txtPass2.Text = "16"
            Assert.Empty(Click(d.CmdSave))
        End Using
        Dim kept As Long = New clsBaseinfo.clsRow().Insert(5, 41, 0, 8816, "پیش از پشتیبان رمزدار")
        Using f As New frm_ST_Back_Up
            f.Show()
            f.txtDir.Text = file
            Assert.Contains("با موفقيت", Click(f.CmdSave, Reply(DialogResult.OK)).Single())
        End Using
        ' DotNetZip opens the archive, which must hold a single entry encrypted with WinZip
        ' AES-256.
        Using archive = Ionic.Zip.ZipFile.Read(file & ".EBF")
            Assert.Equal(Ionic.Zip.EncryptionAlgorithm.WinZipAes256, archive.Entries.Single().Encryption)
        End Using
        Dim lost As Long = New clsBaseinfo.clsRow().Insert(5, 41, 0, 8817, "پس از پشتیبان رمزدار")
        Using f As New frm_MD_Restore_Data
            f.Show()
            f.txtDir.Text = file & ".EBF"
            Assert.Contains("با موفقیت", Click(f.CmdSave, Reply(DialogResult.Yes), Reply(DialogResult.OK))(1))
        End Using
        Assert.Equal("پیش از پشتیبان رمزدار", New clsBaseinfo.clsRow().GetTitle(kept))
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BaseInfo WHERE ID = " & lost)))
    End Sub

    ''' <summary>A tax bracket of the month's year typed in frm_S_Maliat and saved.</summary>
    Private Shared Sub Bracket(f As frm_S_Maliat, month As String, min As Long, max As Long, rate As Integer)
        f.CmdNew.PerformClick()
        ' The brackets cover the whole year of the month, from 01/01 to 12/29.
        f.datStart.z_Text = Left(month, 4) & "/01/01" : f.datEnd.z_Text = Left(month, 4) & "/12/29"
        f.Z_Min.z_Price = min : f.Z_Max.z_Price = max : f.txtRate.Text = rate
        ' A bracket saved without a message box is taken as accepted.
        Assert.Empty(Click(f.CmdSave))
    End Sub

    ''' <summary>A salary or decree field of employment type 1, taxed, as frmListFields saves it; returns its ID.</summary>
    Private Shared Function Field(name As String, title As String, code As Long, type As Common.NatureFields, formula As String, Optional account As String = "") As Integer
        Dim fields As New clsAllFieldsInfo
        With fields.Row
            .Reset()
            .FieldEngName = name : .FieldFrsName = title : .Code = code : .Systemtype = type : .FieldType = Common.FieldType._Decimal
            .CalculationType = Common.NatureFields.Number : .EmployeeNezam = 1 : .IncludeTax = 1 : .IncludeInsurance = 1
            .HasFormula = formula <> "" : .Formulatext = formula : .Has_Print = True : .AccCodeBed = account
        End With
        Dim id As Integer = fields.Row.Insert()
        ' The field also gets a decimal column through clsBasePeople, with DomainItem for MAZ
        ' fields and Code for all other types.
        Call New clsBasePeople().AlterColumn(name, Common.FieldType._Decimal, If(type = Common.NatureFields.MAZ, Common.DomTypeFields.DomainItem, Common.DomTypeFields.Code))
        Return id
    End Function

    ''' <summary>An employee of the employment type (1 unless given) saved in frmAddPersonely, with a decree executed on the date and finalised, as frmIssueHokm does it.</summary>
    Friend Shared Sub Employee(emp As Long, family As String, executed As String, Optional type As Long = 1)
        IssueDecree(NewEmployee(emp, family, type:=type), emp, executed)
        ' HokmDefinite returns an empty string when finalising the decree raises no complaint.
        Assert.Equal("", New clsPeople().HokmDefinite(emp, True))
    End Sub

    Private Shared Function MonthAfter(month As String, n As Integer) As String
        ' Months are counted from zero across years. For Y/12 with n = 1, m = Y×12 + 12, which
        ' gives year Y+1 and month 01; for Y/01 with n = −1, m = Y×12 − 1, which gives Y−1 and
        ' month 12. The month text must be four digits, a separator, then two digits.
        Dim m = CInt(Left(month, 4)) * 12 + CInt(Right(month, 2)) - 1 + n
        Return m \ 12 & "/" & Format(m Mod 12 + 1, "00")
    End Function
End Class
