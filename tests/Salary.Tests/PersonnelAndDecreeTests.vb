Imports System.Windows.Forms

''' <summary>
''' An employee defined in frmlstPersonely (frmAddPersonely), his personnel number changed
''' (frmEdit_EMP), and his decrees issued (frmIssueHokm_DTL), finalised and un-finalised in frmIssueHokm.
''' </summary>
<Collection("Database")>
Public Class PersonnelAndDecreeTests
    ''' <summary>
    ''' Open runs before every fact, because xUnit creates a new instance of the class for each one.
    ''' </summary>
    Public Sub New(server As SqlServerFixture)
        Open()
    End Sub

    <Fact>
    Public Sub Employee_IsDefinedAndListed_ThenHisNumberChanged()
        Using f As New frmlstPersonely(False)
            f.Show()
            ' Assert.Single means the add dialog for 7701 closed without raising any message box.
            Assert.Single(Click(f.CmdNew, Answer(Of frmAddPersonely)(Sub(d) DefineEmployee(d, 7701, "کارمند هفت یک"))))
            Assert.True(Pick(f.grdLstPeople, "EMP", 7701) >= 0)
            ' One mission, one reward and one attendance row are written under 7701, so the number
            ' change can be checked for carrying them over.
            Scalar("INSERT INTO Salary_Mission (EMP, YearMonth, Date_Start, Time_Start, Date_End, Time_End, Per_Roz, Per_Beytote, Masafat, Matn_Mission) VALUES (7701, '1403/01', '1403/01/02', '08:00', '1403/01/02', '16:00', 1, 0, 10, '') " &
                   "INSERT INTO Salary_Reward (EMP, YearMonth, Price_Reward) VALUES (7701, '1403/01', 1000) " &
                   "INSERT INTO Salary_Arrival (EMP, Date_Arrival, Time_Start, Time_End, IS_Ezafe, IS_Gheybat, T_Ezafe, T_Kasr) VALUES (7701, '1403/01/02', '08:00', '16:00', 0, 0, 0, 0)")
            ' frmEdit_EMP works on the current row, which Pick has just made 7701.
            Assert.Single(Click(f.cmdEdit_EMP, Answer(Of frmEdit_EMP)(
                Sub(d)
                    d.txtEMP_NEW.Text = "7702"
                    d.CmdSave.PerformClick()
                End Sub)))
            ' Pick returns -1 when no listed row holds the value, so the old number must be gone
            ' from the refreshed list.
            Assert.Equal(-1, Pick(f.grdLstPeople, "EMP", 7701))
            Assert.True(Pick(f.grdLstPeople, "EMP", 7702) >= 0)
            ' The preceding Pick made 7702 current, so CurrentDataRow reads the renumbered
            ' employee's family name.
            Assert.Equal("کارمند هفت یک", f.grdLstPeople.CurrentDataRow("FAMILY"))
            ' His missions, rewards and attendance follow the new number.
            Assert.Equal(3, CInt(Scalar("SELECT (SELECT COUNT(*) FROM Salary_Mission WHERE EMP = 7702) + (SELECT COUNT(*) FROM Salary_Reward WHERE EMP = 7702) + (SELECT COUNT(*) FROM Salary_Arrival WHERE EMP = 7702)")))
        End Using
    End Sub

    <Fact>
    Public Sub Decree_IsIssuedListedAndFinalised()
        ' NewEmployee's result is the person's ID, as the POST count in the deletion test shows.
        NewEmployee(7711, "کارمند هفت حکم")
        Using f As New frmIssueHokm
            f.Show()
            Assert.True(Pick(f.grdPerson, "EMP", 7711) >= 0)
            ' With drafts hidden, the new draft is still listed and opened.
            f.chBoxPishNevis.Checked = False
            ' The answers go in order: the decree dialog saves with the first decree type, the
            ' message box gets OK, and the third window is cancelled.
            Dim seen = Click(f.CmdIssueHokm, Answer(Of frmIssueHokm_DTL)(
                Sub(d)
                    d.cboTypeHokm.SelectedIndex = 0
                    d.CmdSave.PerformClick()
                End Sub), Reply(DialogResult.OK), Reply(DialogResult.Cancel))
            Assert.Equal(3, seen.Count)
            ' seen(1) is the message box that followed the save.
            Assert.Contains("با موفقیت صادر شد", seen(1))
            ' A new decree is a draft, with status 1.
            Assert.Equal(1, Status(f))
            ' Finalising opens no window and turns the listed decree's status to 2.
            Assert.Empty(Click(f.CmdDefinite))
            Assert.Equal(2, Status(f))
        End Using
    End Sub

    <Fact>
    Public Sub Search_FindingFewerPeopleThanTheChosenRow_ListsTheFoundOnesDecree_AndFindingNoneLeavesNoOneToIssueFor()
        IssueDecree(NewEmployee(7751, "کارمند هفت جستجو"), 7751, MeDate)
        NewEmployee(7752, "کارمند هفت دیگر")
        Using f As New frmIssueHokm
            f.Show()
            ' The last row is made current before the search, so the search leaves fewer rows than
            ' that row's position.
            f.grdPerson.Grid.Row = f.grdPerson.Rows.Length - 1
            f.txtfind.Text = "کارمند هفت جستجو"
            Assert.Empty(Click(f.CMD_find))
            ' The found employee's one decree is still listed, as a draft.
            Assert.Equal(1, Status(f))
            f.txtfind.Text = "کارمند ناموجود"
            Assert.Empty(Click(f.CMD_find))
            ' With no one found, issuing a decree opens no window at all.
            Assert.Empty(Click(f.CmdIssueHokm))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteEmployee_RefusedWhileHeHasDecrees_OtherwiseDoneOnYes()
        IssueDecree(NewEmployee(7721, "کارمند هفت دارای حکم"), 7721, MeDate)
        Dim unissued = NewEmployee(7722, "کارمند هفت بی حکم")
        Dim posts = "SELECT COUNT(*) FROM POST WHERE PEO_ID = " & unissued
        ' A new employee has exactly one POST row under his ID.
        Assert.Equal(1, CInt(Scalar(posts)))
        Using f As New frmlstPersonely(False)
            f.Show()
            Pick(f.grdLstPeople, "EMP", 7721)
            ' Deleting an employee with a decree gives one message, answered OK, and he stays
            ' listed.
            Assert.Contains("دارای حکم", Click(f.cmdDelete, Reply(DialogResult.OK)).Single())
            Assert.True(Pick(f.grdLstPeople, "EMP", 7721) >= 0)
            Pick(f.grdLstPeople, "EMP", 7722)
            ' Yes confirms the deletion and OK acknowledges the message that follows it.
            Dim seen = Click(f.cmdDelete, Reply(DialogResult.Yes), Reply(DialogResult.OK))
            Assert.Equal(2, seen.Count)
            Assert.Contains("با موفقیت", seen(1))
            Assert.Equal(-1, Pick(f.grdLstPeople, "EMP", 7722))
        End Using
        ' His post goes with him, so the next decree, which takes his freed ID, gets no post of his.
        Assert.Equal(0, CInt(Scalar(posts)))
    End Sub

    <Fact>
    Public Sub DecreePrint_WithNoDecreeListed_SaysNoneIsChosen()
        NewEmployee(7741, "کارمند هفت بی چاپ")
        Using f As New frmIssueHokm
            f.Show()
            Pick(f.grdPerson, "EMP", 7741)
            ' With both filters cleared no decree is listed, so printing reports that no person is
            ' chosen.
            f.chBoxQatee.Checked = False : f.chBoxPishNevis.Checked = False
            ' Run is used because TM_PrintHokm is a menu item, and Click accepts only a Button.
            Assert.Contains("پرسنلی برای چاپ حکم انتخاب نشده است", Run(AddressOf f.TM_PrintHokm.PerformClick, Reply(DialogResult.OK)).Single())
        End Using
    End Sub

    <Fact>
    Public Sub Unfinalise_UndoesTheFinalDecree_UnlessAComputedSalaryUsedIt()
        IssueDecree(NewEmployee(7731, "کارمند هفت حقوق"), 7731, MeDate)
        ' The decree is finalised through clsPeople, without going through the form.
        Call New clsPeople().HokmDefinite("7731", True)
        Using f As New frmIssueHokm
            f.Show()
            Pick(f.grdPerson, "EMP", 7731)
            ' Un-finalising is offered by the decree list's context menu.
            Assert.Empty(Run(AddressOf f.TM_cmdNotDefinite.PerformClick))
            Assert.Equal(1, Status(f))
            ' The decree is finalised again, so the next attempt meets a salary built from a final
            ' decree.
            Assert.Empty(Click(f.CmdDefinite))
            ' A submitted salary computed from that decree.
            Scalar("INSERT INTO Salary_Header (ID, YearMonth, Compute_Type, Voucher_NO, Status) VALUES (7731, '1390/01', 23, 0, 27) " &
                   "INSERT INTO Salary_Details (SH_ID, EMP, PEO_ID) SELECT 7731, EMP, MAX(ID) FROM PEOPLE WHERE EMP = 7731 AND Status_H = 2 GROUP BY EMP")
            ' Now un-finalising is refused with one message containing "غیرقطعی", and the decree
            ' stays final.
            Assert.Contains("غیرقطعی", Run(AddressOf f.TM_cmdNotDefinite.PerformClick, Reply(DialogResult.OK)).Single())
            Assert.Equal(2, Status(f))
        End Using
        ' The cleanup runs only if every assertion passed, since it is not in a Finally block.
        Scalar("DELETE FROM Salary_Details WHERE SH_ID = 7731 DELETE FROM Salary_Header WHERE ID = 7731")
    End Sub

    ''' <summary>Status_H of the one decree listed for the chosen person: 1 draft, 2 final.</summary>
    Private Shared Function Status(f As frmIssueHokm) As Integer
        ' Single throws unless exactly one decree is listed for the chosen person.
        Return CInt(CType(f.grdHokms.Rows.Single().DataRow, DataRowView)("Status_H"))
    End Function
End Class
