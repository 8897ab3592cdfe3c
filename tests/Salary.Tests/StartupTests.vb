Imports System.Windows.Forms

''' <summary>The start on a new database (base schema, every upgrade block and script) and the sign-in.</summary>
<Collection("Database")>
Public Class StartupTests
    ''' <summary>
    ''' The fixture is unused, but injecting it makes xUnit start the server first. The first start
    ''' runs only once per process (guarded by a flag), in whichever test constructor runs first.
    ''' </summary>
    Public Sub New(server As SqlServerFixture)
        EnsureStarted()
    End Sub

    <Fact>
    Public Sub FirstStart_BuildsTheDatabaseAndSignsIn()
        ' SignIns returns -1 if the query fails, so a count of one or more proves the log table
        ' exists and the administrator signed in.
        Assert.True(SignIns() >= 1)
        For Each name In {"PEOPLE", "Salary_Reward", "vwPEO_PSTHokm", "vwBaseValues", "SP_ComputeSalary", "SP_ComputeHokm", "SHAMSI_DATE", "Get_Value_Hokm", "FN_AccTitle", "Del_Filde"}
            ' Commas wrap both the name and the list so only a whole entry matches; "PEOPLE" does
            ' not match "PEOPLE_X". The list is read right after the first start, so objects made
            ' by later tests don't count.
            Assert.Contains("," & name & ",", "," & ObjectsAfterFirstStart & ",")
        Next
        ' UPD11 is stored encrypted with Update_Enc and is compared after decryption.
        Assert.Equal("1403/09/04", MdlsLock.Mdl_DecryptStr(Scalar("SELECT UPD11 FROM Setting").ToString, Update_Enc))
    End Sub

    <Fact>
    Public Sub SecondStart_ChangesNothingButTheSignInLog()
        ' Object names, stamp and sign-in count are taken before the second start, so the only
        ' change allowed afterward is one more sign-in row.
        Dim objects = ObjectNames()
        Dim stamp = Scalar("SELECT UPD11 FROM Setting")
        Dim signed = SignIns()
        StartAndSignIn()
        Assert.Equal(objects, ObjectNames())
        Assert.Equal(stamp, Scalar("SELECT UPD11 FROM Setting"))
        Assert.Equal(signed + 1, SignIns())
    End Sub
End Class

''' <summary>The main window: each menu item that runs a job opens the program's form for it, not a message; the lock and the exit; the user's shortcut buttons.</summary>
<Collection("Database")>
Public Class MainWindowTests
    Private ReadOnly _server As SqlServerFixture

    Public Sub New(server As SqlServerFixture)
        _server = server
        ' xUnit builds a new instance per test, but Open's flag runs the in-process start and the
        ' administrator's sign-in only once.
        Open()
    End Sub

    <Fact>
    Public Sub EveryJobMenuItem_OpensItsForm()
        Dim main = Global.Salary.My.MyProject.Forms.MdiMainForm
        main.Show()
        ' Only the menu items one level down that carry a Tag are run.
        For Each item In main.MenuStrip1.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)).Where(Function(i) i.Tag IsNot Nothing).ToList()
            Dim before = Application.OpenForms.Cast(Of Form).ToList()
            Dim windows As New List(Of Form)
            ' Five handlers are passed, each adding the form it is given to windows; the returned
            ' list goes into the failure message.
            Dim seen = Run(AddressOf item.PerformClick, Enumerable.Repeat(Of Action(Of Form))(AddressOf windows.Add, 5).ToArray())
            ' Forms still open after the click are found by comparing against the snapshot taken
            ' before it.
            windows.AddRange(Application.OpenForms.Cast(Of Form).Except(before))
            Assert.True(windows.Count > 0, item.Tag.ToString())
            Assert.All(windows, Sub(f) Assert.True(f.GetType().Assembly Is main.GetType().Assembly, item.Tag & ": " & String.Join(" | ", seen)))
            ' Only visible, non-modal windows are closed here.
            windows.ForEach(Sub(f) If f.Visible AndAlso Not f.Modal Then f.Close())
        Next
        main.Hide()
    End Sub

    <Fact>
    Public Sub Lock_SignsInAnotherUser_AndExitWithAutomaticBackup_LogsTheSignOutAndWritesTheEncryptedBackup()
        Dim main = Global.Salary.My.MyProject.Forms.MdiMainForm, company = Company_Code
        ' The four Setting columns are read before the test and written back in Finally.
        Dim folder = IO.Path.Combine(_server.DataFolder, "Auto1"), saved = {"Back_Dir", "Back_Auto", "Back_Enc", "Back_Pass"}
        Dim before = saved.ToDictionary(Function(c) c, Function(c) Scalar("SELECT " & c & " FROM Setting"))
        Dim opr = "SELECT COUNT(*) FROM User_Opr WHERE Code_User = {0} AND Noe_SU = {1}"
        IO.Directory.CreateDirectory(folder)
        NewUser(1701, "کاربر آزمون قفل", "17")
        Try
            main.Show()
            ' The automatic backup's file name is put right after the folder, so the folder is typed with its separator.
            Assert.Single(Run(Sub() MDL_Short_Run("frm_ST_Back_UP_Setting"), Answer(Of frm_ST_Back_UP_Setting)(
                Sub(d)
                    d.txt_Dir.Text = folder & IO.Path.DirectorySeparatorChar : d.Che_Auto.Checked = True
                    d.Che_Enc.Checked = True : d.txtPass1.Text = "17" : d.txtPass2.Text = "17"
                    d.CmdSave.PerformClick()
                End Sub)))
            ' Noe_SU 1 rows are counted as sign-outs, so the lock must add exactly one for the
            ' administrator (100).
            Dim adminOut = CInt(Scalar(String.Format(opr, 100, 1))), hidden = False
            Assert.Single(Run(AddressOf main.mnuLock.PerformClick, Answer(Of frm_Splash)(
                Sub(s)
                    ' This is read while the sign-in form is up, proving the main window is hidden
                    ' during the lock.
                    hidden = Not main.Visible
                    s.TextBoxUsername.Text = "1701" : s.TextBoxPassword.Text = "17" : s.cmdOK.PerformClick()
                    ' A refused sign-in would end the process on close; the administrator signs in instead, and the test fails below.
                    If z_User.Code_User <> 1701 Then s.TextBoxUsername.Text = "100" : s.TextBoxPassword.Text = "1" : s.cmdOK.PerformClick()
                End Sub)))
            Assert.True(hidden)
            Assert.Equal(1701, z_User.Code_User)
            Assert.True(main.Visible)
            Assert.Contains("کاربر آزمون قفل", main.lblUser.Text)
            Assert.Equal(adminOut + 1, CInt(Scalar(String.Format(opr, 100, 1))))
            Assert.Equal(1, CInt(Scalar(String.Format(opr, 1701, 0))))

            ' Exit opens no window, disposes the main window, logs the user's sign-out and leaves
            ' one .EBF file in the folder.
            Assert.Empty(Run(AddressOf main.mnuExit.PerformClick))
            Assert.True(main.IsDisposed)
            Assert.Equal(1, CInt(Scalar(String.Format(opr, 1701, 1))))
            Assert.StartsWith(E_Data.db_Name & "(", IO.Path.GetFileName(IO.Directory.GetFiles(folder, "*.EBF").Single()))
        Finally
            ' Parameters write back the values exactly as they were read, nulls included.
            Using c As New SqlClient.SqlConnection(Connection), cmd As New SqlClient.SqlCommand("UPDATE Setting SET " & String.Join(",", saved.Select(Function(n) n & " = @" & n)), c)
                For Each n In saved
                    cmd.Parameters.AddWithValue("@" & n, before(n))
                Next
                c.Open() : cmd.ExecuteNonQuery()
            End Using
            ' The backup settings are reloaded, the administrator signs in again and the company
            ' is restored, so later tests start from the same state.
            MDL_Back_UP_Setting()
            Assert.True(Mdl_UserCheck(New frm_ST_Load, 0, 0, 100, "1", True))
            Company_Code = company
            If Not main.IsDisposed Then main.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub NewShortcut_IsSavedForTheUser_StandsOnTheMainWindow_AndItsClickOpensItsJob()
        Dim main = Global.Salary.My.MyProject.Forms.MdiMainForm, caption = "ثبت جدول مالیات"
        ' The same text is turned into a DELETE in Finally, so the row is removed and the test can
        ' run again.
        Dim row = "SELECT COUNT(*) FROM User_ShortCut WHERE Code_User = 100 AND zName = 'S_Maliat' AND Caption = N'" & caption & "'"
        main.Show()
        Try
            Assert.Single(Run(AddressOf main.mnuShort_New.PerformClick, Answer(Of frm_ST_Shotcut)(
                Sub(d)
                    d.ComboBox1.SelectedItem = caption
                    d.CmdSave.PerformClick()
                End Sub)))
            Assert.Equal(1, CInt(Scalar(row)))
            ' The main window of the next start shows the user's button, and its click opens the tax table.
            main.Close()
            ' A closed default form is disposed, so reading it again builds a new main window from
            ' the saved shortcuts.
            main = Global.Salary.My.MyProject.Forms.MdiMainForm
            main.Show()
            ' Single fails if the button is missing or appears twice.
            Dim button = main.Controls.OfType(Of Button).Single(Function(b) b.Text = caption)
            Dim opened As Form = Nothing
            Assert.Single(Run(AddressOf button.PerformClick, Sub(f) opened = f))
            Assert.IsType(Of frm_S_Maliat)(opened)
        Finally
            Scalar(row.Replace("SELECT COUNT(*)", "DELETE"))
            main.Close()
        End Try
    End Sub
End Class
