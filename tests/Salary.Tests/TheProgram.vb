Imports System.Configuration
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO

''' <summary>
''' The program on the test server: Salary.exe started as a user starts it, and the program opened in this
''' process with the steps of subMain.Main, up to the sign-in of the seeded administrator (100 / 1).
''' </summary>
Public Module TheProgram
    Public ReadOnly Connection As String = "Data Source=" & ConfigurationManager.AppSettings("SqlServer") & ";Initial Catalog=EHS_SALARY;User ID=SA;Password=x;Pooling=false"
    Public ObjectsAfterFirstStart As String
    Private _started, _open As Boolean

    Public Function Scalar(sql As String) As Object
        Using c As New SqlConnection(Connection), cmd As New SqlCommand(sql, c)
            c.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Public Function ObjectNames() As String
        Dim names As New List(Of String)
        Using c As New SqlConnection(Connection), cmd As New SqlCommand("SELECT name FROM sysobjects ORDER BY name", c)
            c.Open()
            Using r = cmd.ExecuteReader()
                Do While r.Read()
                    names.Add(r.GetString(0))
                Loop
            End Using
        End Using
        Return String.Join(",", names)
    End Function

    Public Function SignIns() As Integer
        Try
            Return CInt(Scalar("SELECT COUNT(*) FROM User_Opr WHERE Code_User = 100 AND Noe_SU = 0"))
        Catch ex As SqlException
            Return -1
        End Try
    End Function

    ''' <summary>Runs Salary.exe with the command-line sign-in "&amp;U,company,period,user,password" and ends it once the sign-in is logged.</summary>
    Public Sub StartAndSignIn()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Salary.exe")
        Dim config = ConfigurationManager.OpenExeConfiguration(exe)
        config.AppSettings.Settings("SqlServer").Value = ConfigurationManager.AppSettings("SqlServer")
        config.Save()
        Dim before = Math.Max(SignIns(), 0)
        Dim info As New ProcessStartInfo("mono", """" & exe & """ ""x&U,0,0,100,1""") With {.UseShellExecute = False}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(info)
            Dim until = Now.AddMinutes(3)
            Do While SignIns() <= before AndAlso Not p.HasExited AndAlso Now < until
                Threading.Thread.Sleep(500)
            Loop
            If Not p.HasExited Then p.Kill()
        End Using
    End Sub

    ''' <summary>The first start of the program, on a new database.</summary>
    Public Sub EnsureStarted()
        If _started Then Return
        _started = True
        StartAndSignIn()
        ObjectsAfterFirstStart = ObjectNames()
    End Sub

    ''' <summary>subMain.Main's steps in this process on the started database, then the administrator's sign-in.</summary>
    Public Sub Open()
        EnsureStarted()
        If Not _open Then
            _open = True
            ' Mono's file dialogs open on the folder last used, else on the desktop folder, and refuse one that is missing.
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop))
            Mdl_Dir_LoadDir()
            Assert.True(E_Data.Dir_Server(-1))
            MeDate = Mdl_Date_Load(Now)
            Assert.True(E_Data.Database_Open(E_Data.db_Name, E_Data.db_Name, "\", True, Nothing))
            E_Back = New RALVELIN.Data.BackUP(E_Data.Con, E_Data.IS_Server)
            MDL_Short_Load()
            Assert.True(Mdl_UserCheck(New frm_ST_Load, 0, 0, 100, "1", True))
        End If
        Dim base = New RALVELIN.BaseClass.Public_New(E_Data)
    End Sub

    ''' <summary>What a user fills in frmAddPersonely for a new employee of the employment type (1 unless given), and Save.</summary>
    Public Sub DefineEmployee(d As frmAddPersonely, emp As Long, family As String, Optional started As String = "", Optional type As Long = 1)
        d.txtEMP.Text = emp : d.txtName.Text = "آزمون" : d.txtFamily.Text = family : d.txtBime.Text = "10" & emp
        d.cboNezam.SelectedValue = type
        If started <> "" Then d.zStart.z_Text = started : d.zBirth.z_Text = "1370/05/05"
        d.zWorkshop.z_ID = Scalar("SELECT MIN(Code_Workshop) FROM S_Workshop").ToString()
        d.CmdSave.PerformClick()
    End Sub

    ''' <summary>A new employee saved in frmAddPersonely; returns his PEOPLE.ID.</summary>
    Public Function NewEmployee(emp As Long, family As String, Optional started As String = "", Optional type As Long = 1) As Long
        Using d As New frmAddPersonely(RALVELIN.BaseClass.Common.TypeMode.Add_New, 0, -1)
            d.Show()
            Assert.Empty(Run(Sub() DefineEmployee(d, emp, family, started, type)))
        End Using
        Return CLng(Scalar("SELECT ID FROM PEOPLE WHERE EMP = " & emp))
    End Function

    ''' <summary>A user, with no rights, added by the administrator in the users list of the menu (frm_MSH -> frm_ST_User).</summary>
    Public Sub NewUser(code As Long, name As String, password As String)
        Dim seen = Run(Sub() MDL_Short_Run("zn_ST_User"), Answer(Of frm_MSH)(Sub(l) l.CmdNew.PerformClick()), Answer(Of frm_ST_User)(
            Sub(d)
                d.TextBox1.Text = code : d.TextBox2.Text = name : d.txtPass.Text = password : d.txtPass2.Text = password
                d.CmdSave.PerformClick()
            End Sub))
        Assert.Equal(2, seen.Count)
    End Sub

    ''' <summary>A draft decree executed on the date, issued as frmIssueHokm_DTL issues it.</summary>
    Public Sub IssueDecree(peopleId As Long, emp As Long, executed As String)
        Dim type = Scalar("SELECT MIN(ID) FROM BaseInfo WHERE DOMI_ID = 20")
        Assert.Equal("", New clsPeople().ComputeHokm(peopleId, emp, executed, executed, type))
    End Sub
End Module
