Imports System.Windows.Forms

''' <summary>J1/J2: the start on a new database (base schema, every upgrade block and script) and the sign-in.</summary>
<Collection("Database")>
Public Class StartupTests
    Public Sub New(server As SqlServerFixture)
        EnsureStarted()
    End Sub

    <Fact>
    Public Sub FirstStart_BuildsTheDatabaseAndSignsIn()
        Assert.True(SignIns() >= 1)
        For Each name In {"PEOPLE", "Salary_Reward", "vwPEO_PSTHokm", "vwBaseValues", "SP_ComputeSalary", "SP_ComputeHokm", "SHAMSI_DATE", "Get_Value_Hokm", "FN_AccTitle", "Del_Filde"}
            Assert.Contains("," & name & ",", "," & ObjectsAfterFirstStart & ",")
        Next
        Assert.Equal("1403/09/04", MdlsLock.Mdl_DecryptStr(Scalar("SELECT UPD11 FROM Setting").ToString, Update_Enc))
    End Sub

    <Fact>
    Public Sub SecondStart_ChangesNothingButTheSignInLog()
        Dim objects = ObjectNames()
        Dim stamp = Scalar("SELECT UPD11 FROM Setting")
        Dim signed = SignIns()
        StartAndSignIn()
        Assert.Equal(objects, ObjectNames())
        Assert.Equal(stamp, Scalar("SELECT UPD11 FROM Setting"))
        Assert.Equal(signed + 1, SignIns())
    End Sub
End Class

''' <summary>The main window: each menu item that runs a job opens the program's form for it, not a message.</summary>
<Collection("Database")>
Public Class MainWindowTests
    Public Sub New(server As SqlServerFixture)
        Open()
    End Sub

    <Fact>
    Public Sub EveryJobMenuItem_OpensItsForm()
        Dim main = Global.Salary.My.MyProject.Forms.MdiMainForm
        main.Show()
        For Each item In main.MenuStrip1.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)).Where(Function(i) i.Tag IsNot Nothing).ToList()
            Dim before = Application.OpenForms.Cast(Of Form).ToList()
            Dim windows As New List(Of Form)
            Dim seen = Run(AddressOf item.PerformClick, Enumerable.Repeat(Of Action(Of Form))(AddressOf windows.Add, 5).ToArray())
            windows.AddRange(Application.OpenForms.Cast(Of Form).Except(before))
            Assert.True(windows.Count > 0, item.Tag.ToString())
            Assert.All(windows, Sub(f) Assert.True(f.GetType().Assembly Is main.GetType().Assembly, item.Tag & ": " & String.Join(" | ", seen)))
            windows.ForEach(Sub(f) If f.Visible AndAlso Not f.Modal Then f.Close())
        Next
        main.Hide()
    End Sub
End Class
