Imports System.Windows.Forms
Imports RALVELIN.BaseClass

''' <summary>Decree constants (frmConstantHokm) of the decree fields of an employment type.</summary>
<Collection("Database")>
Public Class ConstantHokmTests
    Public Sub New(server As SqlServerFixture)
        Open()
    End Sub

    <Fact>
    Public Sub DecreeConstant_IsAddedForTheEmploymentTypeAndListed()
        ' NewDecreeField inserts a field of employment type 1 that takes a constant, and returns
        ' its id, the value the grid's AF_ID column holds for that field.
        Dim field = NewDecreeField("MAZ_T7A", "حق آزمون هفت الف")
        Using f As New frmConstantHokm
            f.Show()
            ' The form opens on employment type 1, the type of the new field, so the field's row
            ' is among those listed.
            Assert.Equal(1L, CLng(f.cboNezamType.SelectedValue))
            Assert.True(Pick(f.grdConstantHokm, "AF_ID", field) >= 0)
            ' A null ID on the picked row means the field has no constant yet; only Save creates
            ' one.
            Assert.True(IsDBNull(f.grdConstantHokm.CurrentDataRow("ID")))
            Save(f, field, "1500000")
        End Using
        ' A second form loads the grid again, so the value checked here is the one the save
        ' stored, not the first form's edit.
        Using f As New frmConstantHokm
            f.Show()
            Pick(f.grdConstantHokm, "AF_ID", field)
            Assert.Equal("1500000", f.grdConstantHokm.CurrentDataRow("Value"))
            Assert.Equal("30", f.txtNumWorkday.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SavedAgain_TheConstantIsChanged_NotAddedTwice()
        Dim field = NewDecreeField("MAZ_T7B", "حق آزمون هفت ب")
        Using f As New frmConstantHokm
            f.Show()
            Save(f, field, "100")
            Save(f, field, "200")
        End Using
        ' The constant lives in domain 42 under a CODE equal to the field id; a second save of the
        ' same field must leave one row there, holding the later value.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM BaseInfo WHERE DOMI_ID = 42 AND CODE = " & field)))
        Assert.Equal("200", Scalar("SELECT V.Value FROM BaseInfo B INNER JOIN BaseValue V ON V.BSI_ID = B.ID WHERE B.DOMI_ID = 42 AND B.CODE = " & field))
    End Sub

    <Fact>
    Public Sub SavedOnTheBenefitsTab_NoDecreeFieldIsAddedAsABenefitConstant()
        Dim field = NewDecreeField("MAZ_T7C", "حق آزمون هفت ج")
        Using f As New frmConstantHokm
            f.Show()
            ' On the benefits tab the save writes to domain 43, and the field, a decree field,
            ' must get no row there.
            f.Tab.SelectedTab = f.TabPBenefit
            f.txtNumWorkday.Text = "30" : f.cboWorkdayType.SelectedIndex = 1
            Assert.Contains("با موفقیت", Click(f.btnSave, Reply(DialogResult.OK)).Single())
        End Using
        Assert.Equal(0, CInt(Scalar("SELECT COUNT(*) FROM BaseInfo WHERE DOMI_ID = 43 AND CODE = " & field)))
    End Sub

    ''' <summary>The user types the value of the field's constant, the work days of the type, and saves.</summary>
    Private Shared Sub Save(f As frmConstantHokm, field As Long, value As String)
        Pick(f.grdConstantHokm, "AF_ID", field)
        ' Sets the value straight on the grid's data row, as if typed into its Value cell.
        f.grdConstantHokm.CurrentDataRow("Value") = value
        f.txtNumWorkday.Text = "30" : f.cboWorkdayType.SelectedIndex = 1
        ' The click must bring up exactly one message, answered with OK, and it must report
        ' success.
        Assert.Contains("با موفقیت", Click(f.btnSave, Reply(DialogResult.OK)).Single())
    End Sub

    ''' <summary>A decree benefit field of employment type 1 that takes its decree constant, with no constant yet.</summary>
    Private Shared Function NewDecreeField(name As String, title As String) As Long
        Dim fields As New clsAllFieldsInfo
        With fields.Row
            .Reset()
            ' DoConstant together with employment type 1 is what puts the field in the form's grid
            ' of decree constants.
            .FieldEngName = name : .FieldFrsName = title : .Code = 7610 : .Systemtype = Common.NatureFields.MAZ
            .FieldType = Common.FieldType._Decimal : .EmployeeNezam = 1 : .DoConstant = True
        End With
        Dim id As Long = fields.Row.Insert()
        ' The field also gets a decimal column named after it.
        Call New clsBasePeople().AlterColumn(name, Common.FieldType._Decimal, Common.DomTypeFields.DomainItem)
        Return id
    End Function
End Class
