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
