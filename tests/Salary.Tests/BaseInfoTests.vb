Imports System.Windows.Forms

''' <summary>Base information (frmBaseInfo with its dialog frmDefineDomains); the basic settings (frmConfig); the service areas (frm_ST_Groh).</summary>
<Collection("Database")>
Public Class BaseInfoTests
    Public Sub New(server As SqlServerFixture)
        Open()
    End Sub

    <Fact>
    Public Sub DomainAndItemWithValue_AreAddedAndListed()
        Using f As New frmBaseInfo
            f.Show()
            Assert.Single(Click(f.CmdNew, Answer(Of frmDefineDomains)(
                Sub(d)
                    d.txtCode.Text = "7601" : d.txtTitle.Text = "دامنه آزمون هفت"
                    d.CmdSave.PerformClick()
                End Sub)))
            Assert.True(Pick(f.grdDomains, "TITLE", "دامنه آزمون هفت") >= 0)
            Assert.Single(Click(f.btnNewItems, Answer(Of frmDefineDomains)(
                Sub(d)
                    d.txtCodeItem.Text = "1" : d.txtTitleItems.Text = "قلم آزمون هفت"
                    d.txtValue.Text = "2500" : d.txtFromDate.Text = "1403/01/01"
                    d.CmdSave.PerformClick()
                End Sub)))
            ' The form keeps the chosen domain across the save, so its items, with the new one, stay listed.
            Assert.Equal("دامنه آزمون هفت", f.lblDomName.Text)
            Assert.True(Pick(f.grdDomItems, "TITLE", "قلم آزمون هفت") >= 0)
            Assert.Equal("2500", f.grdDomItems.CurrentDataRow("VALUE"))
            Assert.Equal("1403/01/01", f.grdDomItems.CurrentDataRow("From_Date"))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteItem_RefusedWhileDecreeConstantsUseIt_OtherwiseDoneOnYes()
        Dim used = NewItem(14, 512, "نظام آزمون هفت الف"), unused = NewItem(14, 1024, "نظام آزمون هفت ب")
        Call New clsBaseinfo.clsRow().Insert(5, 42, used, 7602, "ثابت آزمون هفت")
        Using f As New frmBaseInfo
            f.Show()
            Pick(f.grdDomains, "ID", 14)
            Pick(f.grdDomItems, "ID", used)
            Assert.Contains("استفاده شده", Click(f.btnDelItems, Reply(DialogResult.OK)).Single())
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM BaseInfo WHERE ID = " & used)))
            Pick(f.grdDomItems, "ID", unused)
            Assert.Contains("حذف", Click(f.btnDelItems, Reply(DialogResult.Yes)).Single())
            Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BaseInfo WHERE ID = " & unused)))
        End Using
    End Sub

    <Fact>
    Public Sub ServiceArea_UnitAddedUnderAnother_IsDeletedWithItsNode()
        Scalar("INSERT INTO S_Groh SELECT 1901, 'شعبه آزمون نوزده', 0, NG + '-1901' FROM S_Groh WHERE Code_S_Groh = 0")
        Dim parent As TreeNode = Nothing, unit As TreeNode = Nothing
        ' The menu item's job shows the tree as a dialog; its context menu adds and deletes units.
        Run(Sub() MDL_Short_Run("frm_ST_Groh"), Answer(Of frm_ST_Groh)(
            Sub(f)
                parent = f.TRV.Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) n.Text = "شعبه آزمون نوزده")
                f.TRV.SelectedNode = parent
                f.TMI_New.PerformClick()
                unit = parent.LastNode
                f.TRV.SelectedNode = unit
                f.TMI_Delete.PerformClick()
            End Sub), Answer(Of frm_ST_Groh_DTL)(
            Sub(d)
                d.txtName.Text = "واحد آزمون نوزده"
                d.CmdSave.PerformClick()
            End Sub), Reply(DialogResult.Yes))
        Assert.Equal("واحد آزمون نوزده", unit.Text)
        Assert.Empty(parent.Nodes)
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM S_Groh WHERE Name_S_Groh = 'واحد آزمون نوزده'")))
    End Sub

    <Fact>
    Public Sub BasicSettings_FirstMonthOfTheComputations_AndAReportFormula_EditedInTheGrid_AreSaved()
        ' The row's fields that a save writes, put back afterwards: the month decides the current month of other jobs.
        Dim fields = {"ItemVALUE", "Start_DATE", "END_Date", "Descriptions"}
        Dim before = fields.Select(Function(c) Scalar("SELECT " & c & " FROM Salary_Confg WHERE CODE = 5")).ToArray()
        Dim formula = CStr(Scalar("SELECT Formula FROM Proc_Formula WHERE ID = 4"))
        Try
            ' The menu item's frmConfig lists the first list; the month is typed in its cell, and leaving the row saves it.
            ' Then the report formula list, and a formula typed in the same way.
            Run(Sub() MDL_Short_Run("S_Setting"), Answer(Of frmConfig)(
                Sub(f)
                    Dim type = Sub(key As String, value As Integer, field As String, text As String)
                                   Dim rows = f.grdConfig.Grid.Controls.OfType(Of DataGridView).Single(), row = Pick(f.grdConfig, key, value)
                                   rows.CurrentCell = rows.Rows(row).Cells.Cast(Of DataGridViewCell).Single(Function(c) c.OwningColumn.DataPropertyName = field)
                                   rows.BeginEdit(True)
                                   rows.EditingControl.Text = text
                                   rows.EndEdit()
                                   rows.CurrentCell = rows.Rows(If(row = 0, 1, 0)).Cells(rows.CurrentCell.ColumnIndex)
                               End Sub
                    type("CODE", 5, "ItemVALUE", "1402/07")
                    ' The grid lays out the other list's columns once the window has handled its messages.
                    f.cboConfig.SelectedValue = 2
                    Application.DoEvents()
                    type("ID", 4, "Formula", formula & "; مبلغ:Price:80")
                End Sub))
            Assert.Equal("1402/07", Scalar("SELECT ItemVALUE FROM Salary_Confg WHERE CODE = 5"))
            Assert.Equal(formula & "; مبلغ:Price:80", Scalar("SELECT Formula FROM Proc_Formula WHERE ID = 4"))
        Finally
            Scalar("UPDATE Salary_Confg SET " & String.Join(", ", fields.Select(Function(c, i) c & " = " & If(IsDBNull(before(i)), "NULL", "'" & before(i).ToString() & "'"))) & " WHERE CODE = 5")
            Scalar("UPDATE Proc_Formula SET Formula = '" & formula & "' WHERE ID = 4")
        End Try
    End Sub

    Private Shared Function NewItem(domain As Integer, code As Integer, title As String) As Long
        Dim id As Long = New clsBaseinfo.clsRow().Insert(5, domain, 0, code, title)
        Call New clsBasevalue.clsRow().Insert(id, code, "", "")
        Return id
    End Function
End Class
