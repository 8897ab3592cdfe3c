' Holds the shared period fields and the shortcut table, and opens screens by shortcut name.
' MDL_Short_Load fills Short_z_Obj with each shortcut's id, name, caption and visibility.
' MDL_Short_Run takes one of those names and opens its screen in one of three ways: directly
' through MDL_Form_Load, through the shared list form via MDL_Form_SMA, or by building the form
' with MDL_Short_Form first. Access is checked through Mdl_User_FormS before a screen is shown.
' The module also builds random temp-table names and lists the group codes under a tree node.
' Option Strict Off allows the late-bound member calls on Form and Object values used below.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Data
Imports Ze_Noe_Main = Salary.Z_SH.Ze_Noe_Main

Module Mdls_Zaldelor
    Public Const MeCaption = "نرم افزار جامع حقوق و دستمزد سررسيد"

    ''' <summary>
    ''' Shared state for the open period: code, name, start and end dates and database name. Nothing
    ''' in this module assigns these, so they hold whatever other code last stored.
    ''' </summary>
    Public Dore_Code As Int64
    Public Dore_Name As String
    Public Dore_S_Date As String
    Public Dore_E_Date As String
    Public Dore_DbName As String

    Public Pers_Active As Integer = 102

    ''' <summary>
    ''' Seeds Rnd from the timer and then builds X as a string. The string is ID_SYS followed by the
    ''' first five characters of the random product, and Option Strict Off converts it to Double.
    ''' For example, with ID_SYS = 3 and a product of 87.3901, Left gives "87.39", X becomes 387.39,
    ''' and the name is "#TMP_frmX_387". The "#" prefix makes a SQL Server local temp table name;
    ''' with IsTable False it is left off.
    ''' </summary>
    Function Mdl_TMP_Name(ByVal Name_Form As String, Optional ByVal IsTable As Boolean = True) As String
        Randomize()
        Dim X As Double
        X = CStr(ID_SYS) & Left(Rnd() * 13601 * Rnd() * 112, 5)
        Mdl_TMP_Name = IIf(IsTable, "#", "") & "TMP_" & Name_Form & "_" & Math.Round(X)
    End Function

    Function Mdl_Setting_Data_load(ByVal Conect As SqlConnection) As Boolean
        Return True

    End Function


    Function Mdl_Dore_Open(ByVal Code_Comp As Int64, ByVal Code_Dore As Int64) As Boolean

    End Function

    ''' <summary>
    ''' Opens the screen for a shortcut name. The Case strings must match the zName values written
    ''' by MDL_Short_Load. Names without a Case, such as frmEdit_EMP, frmSubsystem and the User_
    ''' entries, do nothing.
    ''' </summary>
    Sub MDL_Short_Run(ByVal NameForm As String)
        Select Case NameForm
            Case "frm_ST_Back_Up"
                ' MDL_Form_Load runs with its defaults here, so access is checked on the form's
                ' own Name and the form is shown modally.
                MDL_Form_Load(My.Forms.MdiMainForm, frm_ST_Back_Up)
            Case "frm_ST_SQL"
                ' The language is switched to English only while the SQL form is open. Because
                ' that form is modal, the switch back to Farsi runs only after it closes.
                Mdl_Chang_Lang(Zen_Noe_Lang.z_English)
                MDL_Form_Load(My.Forms.MdiMainForm, frm_ST_SQL)
                Mdl_Chang_Lang(Zen_Noe_Lang.z_Farsi)
            Case "zn_ST_Monasebat"
                ' cIs_User defaults to False, so the Monasebat and User lists open without an
                ' access check. The SMS panel and workshop lists pass True and are checked.
                MDL_Form_SMA(My.Forms.MdiMainForm, Ze_Noe_Main.zn_ST_Monasebat, False)
            Case "zn_ST_User"

                MDL_Form_SMA(My.Forms.MdiMainForm, Ze_Noe_Main.zn_ST_User, False)
            Case "frm_ST_Back_UP_Setting"
                MDL_Form_Load(My.Forms.MdiMainForm, frm_ST_Back_UP_Setting)
            Case "frm_ST_setting"
                MDL_Form_Load(My.Forms.MdiMainForm, frm_ST_Setting)
            Case "frm_ST_G_User"
                MDL_Form_Load(My.Forms.MdiMainForm, frm_ST_G_User)
            Case "frm_SMS_Internet"
                MDL_Form_Load(My.Forms.MdiMainForm, frm_SMS_Internet)
            Case "frm_SMS_Setting"
                MDL_Form_Load(My.Forms.MdiMainForm, frm_SMS_Setting)
            Case "zn_SMS_Panel"
                MDL_Form_SMA(My.Forms.MdiMainForm, Ze_Noe_Main.zn_SMS_Panel, False, True)
            Case "S_Workshop"
                MDL_Form_SMA(My.Forms.MdiMainForm, Ze_Noe_Main.S_Workshop, False, True)
            Case "frm_ST_Groh"
                ' The tree form shows itself from its constructor.
                If Mdl_User_FormS(NameForm, True) Then
                    ' Access was checked on the shortcut name just above, because no MDL_Form_Load
                    ' call follows to do it. Code_Groh is passed while still zero.
                    Dim Code_Groh As Long
                    Dim F As New frm_ST_Groh("S_Groh", Code_Groh, "Code_S_GH", "حوزه محل خدمت")
                End If
            ' cIs_User is passed as False so the access check is not repeated on the built form's
            ' own name. Every name listed here needs a matching Case in MDL_Short_Form; otherwise
            ' Nothing is handed to MDL_Form_Load and ShowDialog is called on it.
            Case "S_Setting", "S_Base", "S_ItemP", "S_Zaraeb", "S_Perssnel", "H_Hokm", "H_Report", "H_Export", "H_Report_Hokm",
                 "H_Report_People", "H_Report_Padash", "H_Mamoriat", "H_Report_Mamoriat", "H_Vorod", "H_Report_Vorod",
                 "H_Time", "H_Mazaya", "H_Fish", "H_Reward", "Definitive", "BijackPrint", "S_Maliat", "MD_Restore_Data"
                ' These forms are named apart from their shortcut names, so the check is made on the
                ' shortcut name, before the form is built.
                If Mdl_User_FormS(NameForm, True) Then MDL_Form_Load(My.Forms.MdiMainForm, MDL_Short_Form(NameForm), , , False)
        End Select
    End Sub

    ''' <summary>
    ''' Builds a new form instance on each call, so no state is kept between openings. H_Mamoriat
    ''' and H_Vorod share frm_S_List_M and differ only in the mode passed. Unknown names return
    ''' Nothing.
    ''' </summary>
    Function MDL_Short_Form(ByVal NameForm As String) As Form
        Select Case NameForm
            Case "S_Setting" : Return New frmConfig
            Case "S_Base" : Return New frmBaseInfo
            Case "S_ItemP" : Return New frmListFields
            Case "S_Zaraeb" : Return New frmConstantHokm
            Case "S_Perssnel" : Return New frmlstPersonely(False)
            Case "H_Hokm" : Return New frmIssueHokm
            Case "H_Report" : Return New frmReports
            Case "H_Export" : Return New frmListCreateOutFile
            Case "H_Report_Hokm" : Return New frmReports_Hokm
            Case "H_Report_People" : Return New frmReports_People
            Case "H_Report_Padash" : Return New frmReport_Padash
            Case "H_Mamoriat" : Return New frm_S_List_M(frm_S_List_M.EN_Noe_Form.Mamoriat)
            Case "H_Report_Mamoriat" : Return New frmReport_Mission
            Case "H_Vorod" : Return New frm_S_List_M(frm_S_List_M.EN_Noe_Form.Vorod)
            Case "H_Report_Vorod" : Return New frmReport_Vorod
            Case "H_Time" : Return New frm_H_Time
            Case "H_Mazaya" : Return New frm_H_Mazaya
            Case "H_Fish" : Return New frm_H_Fish
            Case "H_Reward" : Return New frm_H_Reward
            Case "Definitive" : Return New frm_Definitive
            Case "BijackPrint" : Return New frm_BijackPrint
            Case "S_Maliat" : Return New frm_S_Maliat
            Case "MD_Restore_Data" : Return New frm_MD_Restore_Data
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills Short_z_Obj with the index equal to zID_Sc, so the array must reach index 208. Ids
    ''' come in gapped groups: 1-4, 10-13, 20-36, 170-175, 180-182, 190-192 and 200-208. Entries 4,
    ''' 30, 36, 173 and 200-208 are marked not Visible.
    ''' </summary>
    Sub MDL_Short_Load()
        Dim N As Object
        N = 1
        ' Where zName comes from Ze_Noe_Main.ToString, it equals the enum member's name. That is
        ' the same text MDL_Short_Run and MDL_Short_Form test for.
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.S_Setting.ToString
        End With
        Short_z_Obj(N).zCaption = "تنظیمات پایه سیستم"
        Short_z_Obj(N).Visible = True

        N = 2
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.S_Base.ToString
        End With
        Short_z_Obj(N).zCaption = "اطلاعات پایه"
        Short_z_Obj(N).Visible = True

        N = 3
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.S_ItemP.ToString
        End With
        Short_z_Obj(N).zCaption = "آیتمهای پرسنلی و حقوقی"
        Short_z_Obj(N).Visible = True

        N = 4
        Short_z_Obj(N).zID_Sc = N
        ' Some entries set zName as a literal string instead of from the enum. These literals must
        ' still match a Case in MDL_Short_Run for the shortcut to open anything.
        Short_z_Obj(N).zName = "frmEdit_EMP"
        Short_z_Obj(N).zCaption = "اصلاح مشخصات پرسنل"
        Short_z_Obj(N).Visible = False

        N = 10
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.S_Zaraeb.ToString
        End With
        Short_z_Obj(N).zCaption = "ضرایب حکمی و حقوقی"
        Short_z_Obj(N).Visible = True

        N = 11
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.S_Perssnel.ToString
        End With
        Short_z_Obj(N).zCaption = "تعریف پرسنل"
        Short_z_Obj(N).Visible = True

        N = 12
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.S_Maliat.ToString
        End With
        Short_z_Obj(N).zCaption = "ثبت جدول مالیات"
        Short_z_Obj(N).Visible = True

        N = 13
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "frm_ST_Groh"
        Short_z_Obj(N).zCaption = "حوزه محل خدمت"
        Short_z_Obj(N).Visible = True

        N = 20
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Hokm.ToString
        End With
        Short_z_Obj(N).zCaption = "صدور حکم"
        Short_z_Obj(N).Visible = True

        N = 21
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Time.ToString
        End With
        Short_z_Obj(N).zCaption = "ورود تایم کارت"
        Short_z_Obj(N).Visible = True

        N = 22
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Mazaya.ToString
        End With
        Short_z_Obj(N).zCaption = "ثبت مزایا و کسور ثابت"
        Short_z_Obj(N).Visible = True

        N = 23
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Fish.ToString
        End With
        Short_z_Obj(N).zCaption = "محاسبه حقوق"
        Short_z_Obj(N).Visible = True

        N = 24
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Report.ToString
        End With
        Short_z_Obj(N).zCaption = "گزارشات"
        Short_z_Obj(N).Visible = True

        N = 25
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Export.ToString
        End With
        Short_z_Obj(N).zCaption = "تهیه فایلهای خروجی"
        Short_z_Obj(N).Visible = True

        N = 26
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Report_Hokm.ToString
        End With
        Short_z_Obj(N).zCaption = "گزارشات احکام"
        Short_z_Obj(N).Visible = True

        N = 27
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Reward.ToString
        End With
        Short_z_Obj(N).zCaption = "ورود پاداش"
        Short_z_Obj(N).Visible = True

        N = 28
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Report_People.ToString
        End With
        Short_z_Obj(N).zCaption = "گزارشات پرسنل"
        Short_z_Obj(N).Visible = True

        N = 29
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Report_Padash.ToString
        End With
        Short_z_Obj(N).zCaption = "گزارشات پاداشها"
        Short_z_Obj(N).Visible = True

        N = 30
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "BijackPrint"
        Short_z_Obj(N).zCaption = "چاپ فیش حقوقی"
        Short_z_Obj(N).Visible = False

        N = 31
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Mamoriat.ToString
        End With
        Short_z_Obj(N).zCaption = "ماموریتها"
        Short_z_Obj(N).Visible = True

        N = 32
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Report_Mamoriat.ToString
        End With
        Short_z_Obj(N).zCaption = "گزارشات ماموریتها"
        Short_z_Obj(N).Visible = True

        N = 33
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Vorod.ToString
        End With
        Short_z_Obj(N).zCaption = "ثبت ورود و خروج"
        Short_z_Obj(N).Visible = True

        N = 34
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.H_Report_Vorod.ToString
        End With
        Short_z_Obj(N).zCaption = "گزارشات ورود و خروج"
        Short_z_Obj(N).Visible = True

        N = 35
        Short_z_Obj(N).zID_Sc = N
        With Short_z_Obj(N)
            .zName = Ze_Noe_Main.S_Workshop.ToString
        End With
        Short_z_Obj(N).zCaption = "تعریف کارگاهها"
        Short_z_Obj(N).Visible = True

        N = 36
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "Definitive"
        Short_z_Obj(N).zCaption = "قطعی کردن حقوق"
        Short_z_Obj(N).Visible = False

        N = 170
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "frm_ST_setting"
        Short_z_Obj(N).zCaption = "تنظيمات برنامه"
        Short_z_Obj(N).Visible = True

        N = 171
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "zn_ST_Monasebat"
        Short_z_Obj(N).zCaption = "تعريف مناسبتها"
        Short_z_Obj(N).Visible = True

        N = 172
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "frm_ST_SQL"
        Short_z_Obj(N).zCaption = "SQL پردازشگر فرامين"
        Short_z_Obj(N).Visible = True

        N = 173
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "frm_SMS_Setting"
        Short_z_Obj(N).zCaption = "تنظیمات مودم"
        Short_z_Obj(N).Visible = False

        N = 174
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "zn_SMS_Panel"
        Short_z_Obj(N).zCaption = "تعريف پنل اينترنتي"
        Short_z_Obj(N).Visible = True

        N = 175
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "frm_SMS_Internet"
        Short_z_Obj(N).zCaption = "تنظیمات سامانه اينترنتي"
        Short_z_Obj(N).Visible = True

        N = 180
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "frm_ST_Back_UP_Setting"
        Short_z_Obj(N).zCaption = "تنظيمات پشتيانگيري"
        Short_z_Obj(N).Visible = True

        N = 181
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "frm_ST_Back_Up"
        Short_z_Obj(N).zCaption = "پشتيبانگيري از اطلاعات"
        Short_z_Obj(N).Visible = True

        N = 182
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "MD_Restore_Data"
        Short_z_Obj(N).zCaption = "بازيابي اطلاعات"
        Short_z_Obj(N).Visible = True

        N = 190
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "zn_ST_User"
        Short_z_Obj(N).zCaption = "تعريف كاربران"
        Short_z_Obj(N).Visible = True


        N = 191
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "frmSubsystem"
        Short_z_Obj(N).zCaption = "زير سيستمها"
        Short_z_Obj(N).Visible = True


        N = 192
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "frm_ST_G_User"
        Short_z_Obj(N).zCaption = "گزارش كاربران"
        Short_z_Obj(N).Visible = True

        ' Entries 200-208 use names with no Case in MDL_Short_Run, so running them opens nothing.
        N = 200
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "User_Delete"
        Short_z_Obj(N).zCaption = "اجازه حذف اطلاعات"
        Short_z_Obj(N).Visible = False

        N = 201
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "User_BGN"
        Short_z_Obj(N).zCaption = "اجازه بايگاني اطلاعات"
        Short_z_Obj(N).Visible = False

        N = 202
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "User_Edit"
        Short_z_Obj(N).zCaption = "اجازه اصلاح اطلاعات"
        Short_z_Obj(N).Visible = False

        N = 203
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "User_New"
        Short_z_Obj(N).zCaption = "اجازه ايجاد اطلاعات"
        Short_z_Obj(N).Visible = False

        N = 204
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "User_Short"
        Short_z_Obj(N).zCaption = "اجازه مديريت ميانبرها"
        Short_z_Obj(N).Visible = False

        N = 205
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "User_Report"
        Short_z_Obj(N).zCaption = "اجازه گزارشگيري"
        Short_z_Obj(N).Visible = False

        N = 206
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "User_SMS"
        Short_z_Obj(N).zCaption = "اجازه ارسال پيامك"
        Short_z_Obj(N).Visible = False

        N = 207
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "User_Report_Edit"
        Short_z_Obj(N).zCaption = "اجازه اصلاح گزارشات"
        Short_z_Obj(N).Visible = False

        N = 208
        Short_z_Obj(N).zID_Sc = N
        Short_z_Obj(N).zName = "User_Report_Save"
        Short_z_Obj(N).zCaption = "اجازه مديريت گزارشات"
        Short_z_Obj(N).Visible = False

    End Sub


    ''' <summary>
    ''' MF_Sotoh is 1 and Noe_car follows as 2; neither is used in this module.
    ''' </summary>
    Enum Zen_Noe_Select
        MF_Sotoh = 1
        Noe_car
    End Enum

    ''' <summary>
    ''' Shows NewForm after optionally passing it a table code and name and checking access.
    ''' TableCode and TableName are set late-bound through CObj, so NewForm must expose those
    ''' members when they are given. Returns the ShowDialog result when modal. When the form is
    ''' shown non-modally or access is refused, it returns the default DialogResult.None.
    ''' </summary>
    Function MDL_Form_Load(ByVal MeForm As Form, ByVal NewForm As Form, Optional ByVal TableCode As String = Nothing, Optional ByVal TableName As String = Nothing, Optional ByVal cIs_User As Boolean = True, Optional ByVal IS_Modal As Boolean = True) As System.Windows.Forms.DialogResult
        With CObj(NewForm)
            ' A String compared with Nothing in VB treats Nothing as "", so an empty TableCode is
            ' skipped as well. Val turns a non-numeric code into 0.
            If TableCode <> Nothing Then
                .TableCode = Val(TableCode)
            End If
            If TableName <> Nothing Then
                .TableName = TableName
            End If

            If cIs_User = True Then
                ' Access is judged by the form's Name property, not by any shortcut name.
                If Mdl_User_FormS(.name, True) = False Then
                    Exit Function
                End If

            End If

            If IS_Modal = True Then

                ' With no owner, ShowDialog falls back to the active window as owner.
                If MeForm Is Nothing Then
                    MDL_Form_Load = NewForm.ShowDialog()
                Else
                    MDL_Form_Load = NewForm.ShowDialog(MeForm)
                End If


            Else
                ' Show returns at once, so the caller continues while the form stays open. The
                ' return value stays DialogResult.None.
                NewForm.Show(MeForm)

            End If


        End With


    End Function


    ''' <summary>
    ''' Opens the shared frm_MSH list in the mode cNoe_Form. The value returned is not the dialog
    ''' result but whatever MSH_Code holds after OK, converted to DialogResult under Option Strict
    ''' Off. On cancel, or when access is refused, the return value is 0.
    ''' </summary>
    Function MDL_Form_SMA(ByVal MeForm As Form, ByVal cNoe_Form As Ze_Noe_Main, Optional ByVal Main_IS_Select As Boolean = False, Optional ByVal cIs_User As Boolean = False) As DialogResult

        If cIs_User Then
            If Mdl_User_FormS(cNoe_Form.ToString, True) = False Then
                Exit Function
            End If


        End If
        ' pub_Noe_Form is written before the form is built and shown, so the global holds this
        ' mode while the form runs.
        pub_Noe_Form = cNoe_Form
        Dim Frm As Object = New frm_MSH
        With Frm
            .Main_Noe = cNoe_Form
            .MainIsSelect = Main_IS_Select

        End With
        ' VariantType.Empty is 0, so MSH_Code starts from 0 and an old selection cannot leak into
        ' this call.
        MSH_Code = VariantType.Empty
        Try
            If Frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The value is copied before MSH_Code is cleared, so the caller gets it and the
                ' next call still starts from 0.
                Dim aXR = MSH_Code
                MSH_Code = VariantType.Empty


                Return aXR

            End If
        Finally
            ' Finally disposes the form whether ShowDialog returns normally or throws.
            Frm.Dispose()
        End Try


    End Function

    ''' <summary>
    ''' Returns a comma-separated list of Code_S_Groh values for the node and every row whose NG
    ''' begins with the node's NG. For example, NG "0102" matches "0102" and "010201". Returns "-1"
    ''' when ID_Groh is 0, when the NG is not found or empty, or when the query fails.
    ''' </summary>
    Function Get_List_Groh(Meform As Form, ID_Groh As Long) As String
        Get_List_Groh = "-1"
        If Val(ID_Groh) = 0 Then
            Exit Function
        End If
        ' The node's NG is read first; its length sets how many leading characters of each row's
        ' NG are compared.
        Dim vNG As String = MDL_DB_Find_Data(Meform, "Select NG From S_Groh Where Code_S_Groh = " & Val(ID_Groh))
        Dim TMP_Dt As New DataTable
        If vNG = Nothing Then
            Exit Function
        End If
        ' Single quotes in NG are doubled so the value stays one SQL string literal.
        If Not MDL_DB_Open_Data(Meform, TMP_Dt, "Select Code_S_Groh From S_Groh Where LEFT(NG," & Len(vNG) & ") = '" & vNG.Replace("'", "''") & "'") Then
            Exit Function
        End If
        ' The list is built onto the "-1" seed. With codes 5 and 7 it becomes "-1, 5, 7".
        For i = 0 To TMP_Dt.Rows.Count - 1
            Get_List_Groh = Get_List_Groh & ", " & TMP_Dt.Rows(i).Item(0).ToString
        Next
        ' The test is always true because the text starts as "-1", so Mid always runs from the
        ' fourth character. That drops the "-1, " seed: "-1, 5, 7" becomes "5, 7". With no rows,
        ' Mid("-1", 4) returns "".
        If Get_List_Groh <> "" Then Get_List_Groh = Mid(Get_List_Groh, 4)
    End Function

    ''' <summary>
    ''' Builds the same kind of name as Mdl_TMP_Name but without the ID_SYS prefix. For example, a
    ''' product of 87.3901 gives Left "87.39", which rounds to 87, so the name is "#TMP_frmX_87".
    ''' </summary>
    Public Function Get_TMP_Name(ByVal Name_Form As String, Optional ByVal IsTable As Boolean = True) As String
        Randomize()
        Dim X As Double
        X = Left(Rnd() * 13601 * Rnd() * 112, 5)

        Get_TMP_Name = IIf(IsTable, "#", "") & "TMP_" & Name_Form & "_" & Math.Round(X)
    End Function


End Module
