' Logs a user in against the User_Setting table and keeps that user's identity, level and
' permission flags in the module-wide z_User for the rest of the program. Mdl_UserCheck decrypts
' the stored permission lists into SC_ZObU, then asks Mdl_User_FormS about fixed permission names
' to fill the Boolean flags; other code also calls Mdl_User_FormS to gate forms. The Mdl_User_*
' wrappers read those flags and show a refusal message. MDL_User_Log writes an audit row for the
' logged-in user, and the level helpers turn ZS_User_Levle values into display names.
' Mdl_UserCheck must succeed before the flags, the level list or logging mean anything.
Imports RALVELIN.Class_Pub.RALVELIN2_Pub
Imports System.Data
Imports System.Data.SqlClient
Imports Salary.My.Resources
Imports RALVELIN.Error
Imports RALVELIN_Data.RALVELIN2_Data
Imports Salary.MdlsPoblic
Module MdlUser

#Region "F_Var"
    ''' <summary>
    ''' Lower numbers are higher levels: Mdl_Lelvel_Local lists from the user's own value down to
    ''' zUser_Karbar, so a user sees only their own level and those below it.
    ''' </summary>
    Public Enum ZS_User_Levle
        zUser_Admin = 1
        zUser_ModirMaly = 2
        zUser_Hesabdar = 3
        zUser_Karbar = 4
    End Enum
    ''' <summary>
    ''' Filled by Mdl_UserCheck; the Boolean fields come from Mdl_User_FormS lookups on the names of
    ''' those fields, not from columns of the user row.
    ''' </summary>
    Public Structure ZS_User
        Dim Code_User As Int64
        Dim Name_User As String
        Dim Pass_User As String
        Dim DateSart_User As DateTime
        Dim Level_User As ZS_User_Levle
        Dim User_Delete, User_BGN, User_Edit, User_New As Boolean
        Dim User_Short, User_Report As Boolean
        Dim User_SMS As Boolean
        Dim User_Report_Edit As Boolean
        Dim User_Report_Save As Boolean
    End Structure
    ''' <summary>
    ''' MDL_User_Log stores these numbers as Noe_SU in User_Opr, so changing them changes the
    ''' meaning of rows already written.
    ''' </summary>
    Public Enum ZS_User_Log
        User_In = 0
        User_Out = 1
        User_Report = 2
        User_Delete = 3
        User_Save = 4
        User_Report_Edit = 5
    End Enum
    Public Isme As Boolean
    Public z_User As ZS_User
#End Region
    ''' <summary>
    ''' Returns False without touching z_User when no row matches the user code and encrypted
    ''' password; on success it overwrites z_User and SC_ZObU, so a second call switches the session
    ''' to the new user.
    ''' </summary>
    Public Function Mdl_UserCheck(ByVal Meform As Form, ByVal Code_Comp As String, ByVal Code_Dore As String, ByVal zUser As Int64, ByVal zPass As String, Optional ByVal Is_First As Boolean = True) As Boolean
        Dim Sec_Ch As String = Nothing
        Dim Sec_Rl As String = Nothing
        Dim Sec_SMS As String = Nothing
        Dim Sec_Report As String = Nothing
        Dim Sec_Form As String = Nothing
        Dim ShortC_Count As Integer
        Dim SetCaption As String = Nothing
        If Is_First Then
        End If
        Dim Security_Push As String = Nothing
        Dim Set_DataS As New DataSet

        ' The password is encrypted here and compared with the stored ID_S text, so the column
        ' must hold the same encryption of the same password.
        Security_Push = Mdl_EncryptStr(zPass, Encript_Pass)
        MDL_DB_Open_Data(Meform, Set_DataS, "Select Code_User,Name_User,PLW,LVU,EN_H,EN_A,EN_K,EN_M From User_Setting Where Code_User =" & zUser & " And ID_S ='" & Security_Push & "'", Nothing, "DB")
        If Set_DataS.Tables(0).Rows.Count = 0 Then Return False

        With Set_DataS.Tables(0)
            z_User.Code_User = .Rows(0).Item("Code_User").ToString
            z_User.Pass_User = zPass
            z_User.Name_User = .Rows(0).Item("Name_User").ToString

            ' Each column holds an encrypted, space-separated list of permission codes; Trim drops
            ' outer spaces so they don't add empty tokens when the lists are joined and split
            ' below.
            Sec_Ch = Mdl_DecryptStr(.Rows(0).Item("EN_H").ToString, Encript_Level).Trim
            Sec_Rl = Mdl_DecryptStr(.Rows(0).Item("EN_A").ToString, Encript_Level).Trim
            Sec_SMS = Mdl_DecryptStr(.Rows(0).Item("EN_K").ToString, Encript_Level).Trim
            Sec_Report = Mdl_DecryptStr(.Rows(0).Item("EN_M").ToString, Encript_Level).Trim
            Sec_Form = Mdl_DecryptStr(.Rows(0).Item("PLW").ToString, Encript_Level).Trim
            SetCaption = .Rows(0).Item("LVU").ToString
        End With

        ' With all five lists empty, SC_ZObU stays a one-slot array holding Nothing, whose Val is
        ' 0, so every lookup in Mdl_User_FormS is refused.
        ReDim SC_ZObU(0)
        ShortC_Count = Sec_Ch.Length + Sec_Rl.Length + Sec_SMS.Length + Sec_Report.Length + Sec_Form.Length
        If ShortC_Count > 0 Then
            ReDim SC_ZObU(ShortC_Count)
            ' Split with no delimiter splits on spaces, and its result replaces the array sized
            ' above. For example, lists "3 7" and "12" plus three empty ones give "3 7 12   ",
            ' which splits into 3, 7, 12 and three empty strings; empty tokens read as 0 and never
            ' match a nonzero code.
            SC_ZObU = Split(Sec_Ch & " " & Sec_Rl & " " & Sec_SMS & " " & Sec_Report & " " & Sec_Form) 'Security_Check
        End If
        ' These names must appear as zName entries in Short_z_Obj with a nonzero zID_Sc, or the
        ' flag stays False; passing False for is_Msg keeps the login silent.
        z_User.User_Delete = Mdl_User_FormS("User_Delete", False)
        z_User.User_BGN = Mdl_User_FormS("User_BGN", False)
        z_User.User_Edit = Mdl_User_FormS("User_Edit", False)
        z_User.User_New = Mdl_User_FormS("User_New", False)

        z_User.User_Short = Mdl_User_FormS("User_Short", False)
        z_User.User_SMS = Mdl_User_FormS("User_SMS", False)
        z_User.User_Report = Mdl_User_FormS("User_Report", False)
        z_User.User_Report_Edit = Mdl_User_FormS("User_Report_Edit", False)
        z_User.User_Report_Save = Mdl_User_FormS("User_Report_Save", False)
        ' The decrypted level text is converted implicitly to the enum, so it must be numeric
        ' text.
        z_User.Level_User = Mdl_DecryptStr(SetCaption, Encript_Level)
        ' Logged only after z_User is filled, because MDL_User_Log writes nothing while Code_User
        ' is 0.
        MDL_User_Log(ZS_User_Log.User_In, Nothing, Nothing)
        Return True

    End Function
    ''' <summary>
    ''' Maps a form or permission name to its zID_Sc through Short_z_Obj, then grants access when
    ''' that code is among the SC_ZObU tokens. A name that isn't found, or is found with zID_Sc 0,
    ''' is refused. When is_Msg is True, a refusal also shows a message naming FormName.
    ''' </summary>
    Public Function Mdl_User_FormS(ByVal FormName As String, Optional ByVal is_Msg As Boolean = True) As Boolean
        Dim i As Integer
        Dim ShortC As Integer
        Dim Is_OK As Boolean
        ' The calendar form opened by MDL_K_Taghvim is allowed whatever codes the user has.
        If FormName = "frm_K_G_Taghvim" Then Return True
        For i = LBound(Short_z_Obj) To UBound(Short_z_Obj)
            If FormName = Short_z_Obj(i).zName Then
                ShortC = Short_z_Obj(i).zID_Sc
                Exit For
            End If
        Next i
        ' Any nonzero code takes this branch; the scan goes on after a match, which leaves the
        ' result unchanged.
        If ShortC Then
            For i = LBound(SC_ZObU) To UBound(SC_ZObU)
                If Val(SC_ZObU(i)) = ShortC Then
                    Is_OK = True
                End If
            Next
        End If
        If is_Msg = True And Is_OK = False Then
            E_Error.MDL_MsgBox("شما اجازه دسترسي به اين فرم را نداريد" & vbCrLf & FormName, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbinformation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.vbOKOnly)
        End If
        Return Is_OK
    End Function
    ''' <summary>
    ''' Each wrapper shows a refusal message when the flag set at login is False and returns that
    ''' flag, so callers can test it directly in an If.
    ''' </summary>
    Public Function Mdl_User_Delete() As Boolean
        If z_User.User_Delete = False Then E_Error.MDL_MsgBox("شما اجازه حذف اطلاعات را نداريد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.vbOKOnly)
        Return z_User.User_Delete
    End Function
    Public Function Mdl_User_Edit() As Boolean
        If z_User.User_Edit = False Then E_Error.MDL_MsgBox("شما اجازه اصلاح اطلاعات را نداريد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.vbOKOnly)
        Return z_User.User_Edit
    End Function
    Public Function Mdl_User_New() As Boolean
        If z_User.User_New = False Then E_Error.MDL_MsgBox("شما اجازه اضافه كردن اطلاعات را نداريد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.vbOKOnly)
        Return z_User.User_New
    End Function
    ''' <summary>
    ''' Unlike the other wrappers, the message here is off by default and shows only when isMSG is
    ''' True.
    ''' </summary>
    Public Function Mdl_User_SMS(Optional ByVal isMSG As Boolean = False) As Boolean
        If z_User.User_SMS = False Then If isMSG Then E_Error.MDL_MsgBox("شما اجازه ارسال پيامك را نداريد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.vbOKOnly)
        Return z_User.User_SMS
    End Function
    Public Function Mdl_User_BGN() As Boolean
        If z_User.User_BGN = False Then E_Error.MDL_MsgBox("شما اجازه بايگاني اطلاعات را نداريد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.vbOKOnly)
        Return z_User.User_BGN
    End Function
    Public Function Mdl_User_Report() As Boolean
        If z_User.User_Report = False Then E_Error.MDL_MsgBox("شما اجازه گزارشگيري از اطلاعات را نداريد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.vbOKOnly)
        Return z_User.User_Report
    End Function
    Public Function Mdl_User_Report_Edit() As Boolean
        If z_User.User_Report_Edit = False Then E_Error.MDL_MsgBox("شما اجازه اصلاح گزارشات را نداريد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.vbOKOnly)
        Return z_User.User_Report_Edit
    End Function
    Public Function Mdl_User_Report_Save() As Boolean
        If z_User.User_Report_Save = False Then E_Error.MDL_MsgBox("شما اجازه دسترسي به گزارشات ذخيره شده را نداريد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.vbExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.vbOKOnly)
        Return z_User.User_Report_Save
    End Function
    ''' <summary>
    ''' Builds the insert text directly: single quotes are removed from cCode and doubled in
    ''' Description so they can't end the quoted value. DTF gets the Persian date text from
    ''' Mdl_Date_Load and Name_Com the machine name.
    ''' </summary>
    Public Sub MDL_User_Log(ByVal Noe As ZS_User_Log, ByVal cCode As String, ByVal Description As String)
        Dim Command As String = "INSERT INTO User_Opr (Code_User, DTF, Name_Com,Code_SU,Matn_SU ,Noe_SU) VALUES (" & z_User.Code_User & ",'" & Mdl_Date_Load(Now) & "','" & My.Computer.Name & "','" & Replace(cCode, "'", "") & "','" & Replace(Description, "'", "''") & "'," & Noe & ")"
        If z_User.Code_User > 0 Then MDL_DB_Sql_Command(frm_ST_Load, Command, True, "")
    End Sub
    ''' <summary>
    ''' End stops the whole application at once, so the function never returns.
    ''' </summary>
    Public Function Mdl_TryUser() As Boolean

        End
    End Function
    ''' <summary>
    ''' Fills xCombox with level names from the current user's level down to zUser_Karbar, or from
    ''' zUser_Admin when AllUser is True; a level-2 user gets the names for 2, 3 and 4. Returns True
    ''' once an item is added, and False when the start is above 4 and the loop doesn't run.
    ''' </summary>
    Public Function Mdl_Lelvel_Local(ByVal xCombox As ComboBox, Optional ByVal AllUser As Boolean = False) As Boolean
        xCombox.Items.Clear()
        Dim iii As Integer
        Dim First_Level As Integer = z_User.Level_User
        If AllUser Then First_Level = ZS_User_Levle.zUser_Admin
        For iii = First_Level To ZS_User_Levle.zUser_Karbar
            xCombox.Items.Add(Mdl_HS_Noe_Level(iii))
            Mdl_Lelvel_Local = True
        Next
    End Function
    ''' <summary>
    ''' Values outside the four cases fall through and return Nothing.
    ''' </summary>
    Public Function Mdl_HS_Noe_Level(ByVal xNoe_Level As ZS_User_Levle) As String
        Select Case xNoe_Level
            Case ZS_User_Levle.zUser_Admin
                Return "مدير سيستم"
            Case ZS_User_Levle.zUser_ModirMaly
                Return "مدير مالي"
            Case ZS_User_Levle.zUser_Hesabdar
                Return "حسابدار"
            Case ZS_User_Levle.zUser_Karbar
                Return "كاربر"
        End Select
    End Function

End Module
