''' <summary>
''' Application entry point that runs a fixed startup order: load folders, check the server folder,
''' set the current date, open the database and create the backup helper, then load settings, the
''' lock and the shortcut list. Failure of the server-folder check or the database open ends the
''' process, and a failed lock check returns without showing any form. The command line then chooses
''' between a direct user login and the splash dialog before showing the main MDI form.
''' </summary>
Module subMain
    Dim xCount_IS_Debug_MSG As Integer
    Public Sub IS_Debug_MSG(ByVal Title As String)

        ' Only counts calls; the title argument is not used.
        xCount_IS_Debug_MSG += 1
    End Sub
    Public Sub Main()

        IsMe = False
        IS_Debug_MSG("First")
        IS_Debug_MSG("Mdl_Setting_File_Load")
        Mdl_Dir_LoadDir()

        If Not E_Data.Dir_Server(-1) Then End
        MeDate = Mdl_Date_Load(Now)
        If Not E_Data.Database_Open(E_Data.db_Name, E_Data.db_Name, "\", True, Nothing) Then End
        E_Back = New RALVELIN.Data.BackUP(E_Data.Con, E_Data.IS_Server)

        Dim E_base = New RALVELIN.BaseClass.Public_New(E_Data)
        IS_Debug_MSG("Mdl_DB_Open_First")

        Mdl_Setting_Update_Dore()
        IS_Debug_MSG("Mdl_Setting_Update_Dore")
        If Not Mdl_LockLoad(frm_ST_Load) Then Exit Sub
        IS_Debug_MSG("Mdl_LockLoad")
        Mdl_Back_UP_Setting()
        Mdl_Graphic_Setting_Load()
        MDL_Short_Load()
        IS_Debug_MSG("MDL_Short_Load")

        ' The command line is split on "&"; for "x&U,a,b,c,d" the second piece starts with "U", so
        ' its comma fields a, b, c and d become the four user-check arguments.
        Dim Comand() = Split(Command, "&")
        If Comand.Length > 1 Then
            If Left(Comand(1), 1) = "U" Then
                IsMe = True
                Dim Userinfo() As String = Split(Comand(1), ",")
                ' The "U" piece needs at least five comma-separated fields, or indexing
                ' Userinfo(4) throws.
                If Mdl_UserCheck(frm_ST_Load, Userinfo(1), Userinfo(2), Userinfo(3), Userinfo(4), True) Then
                    MdiMainForm.Show()
                End If

            Else
                ' The main form opens only when the splash dialog returns Yes.
                If frm_Splash.ShowDialog = Windows.Forms.DialogResult.Yes Then
                    MdiMainForm.Show()
                End If
            End If
        Else
            If frm_Splash.ShowDialog = Windows.Forms.DialogResult.Yes Then
                MdiMainForm.Show()
            End If
        End If
    End Sub
End Module
