#Region " Imports "
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient
Imports RALVELIN.Public


#End Region


''' <summary>
''' Lets the user set filters for a people report, then turns them into a SQL query, shows the rows
''' in a preview form and removes the query afterwards. The constructor fills the lookup lists and
''' sets the default date limits. The Load handler then clears the birth-place choice. The report
''' button joins every active filter into one SELECT over vwPEO_PST_Last and saves it as a view
''' under a temporary name. The preview form opens on that view name, so the view must exist before
''' the preview is built, and it is passed to Del_Filde once the preview closes.
''' </summary>
Public Class frmReports_People

#Region "New settings"

    ''' <summary>
    ''' Each lookup list is filled from GetDomBaseInfo with its own category number. The birth-place
    ''' list is filled only if its query succeeds; otherwise it stays empty.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim Objbase As New clsBaseinfo
        ' This first table is replaced by the first GetDomBaseInfo result, and the variable is
        ' reused for each list after it.
        Dim TBase As New DataTable


        TBase = Objbase.GetDomBaseInfo(19, "  ID,TITLE")
        Me.cboPost.Initialize(TBase, "ID", "TITLE", True, "")

        TBase = Objbase.GetDomBaseInfo(14, "  Code,TITLE")
        Me.cboNezamType.Initialize(TBase, "Code", "TITLE", True, "")

        TBase = Objbase.GetDomBaseInfo(33, "  ID,TITLE")
        Me.cboTypeInsurance.Initialize(TBase, "ID", "TITLE", True, "")

        TBase = Objbase.GetDomBaseInfo(41, "  ID,TITLE")
        Me.cboPersonelStatus.Initialize(TBase, "ID", "TITLE", True, "")

        TBase = Objbase.GetDomBaseInfo(34, "  ID,TITLE")
        Me.cboJobGroup.Initialize(TBase, "ID", "TITLE", True, "")

        TBase = Objbase.GetDomBaseInfo(39, "  ID,TITLE")
        Me.cboMarried.Initialize(TBase, "ID", "TITLE", True, "")

        TBase = Objbase.GetDomBaseInfo(15, "  ID,TITLE")
        Me.cboMadrakTahsili.Initialize(TBase, "ID", "TITLE", True, "")

        TBase = Objbase.GetDomBaseInfo(32, "  ID,TITLE")
        Me.cboReshteTahsili.Initialize(TBase, "ID", "TITLE", True, "")

        Dim Tb As New DataTable
        ' DISTINCT with LTRIM gives one entry for places that differ only by leading spaces.
        If Mdl_DB_Open_Data(Me, Tb, "Select distinct ltrim(BIRTH_LOCATION) as BIRTH_LOCATION from PEOPLE") Then
            Me.cboTavalod.Initialize(Tb, "BIRTH_LOCATION", "BIRTH_LOCATION", False, "")
        End If
        ' The upper limits of the birth-date and start-date ranges start at MeDate, so both
        ' filters are active from the start.
        Me.Z_Date_Start2.z_Text = MeDate
        Me.datBIRTH_DATE2.z_Text = MeDate

        Me.cbmJens.SelectedIndex = 0


    End Sub

#End Region

    Private Sub CmdRportSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRportSelect.Click
        Dim clsRpt As New clsReports

        Try
            Dim Gruh As String = Get_List_Groh(Me, Val(Me.Z_Groh1.ID))

            Dim CMD_Add As String = "Select PEO.*,BI_TypeHokm.TITLE  as TypeHokm_TITLE "
            ' The CASE has no ELSE, so a Status_H other than 1, 2 or 3 gives a NULL title.
            CMD_Add += ",case when  ISNULL(PEO.Status_H ,0)=1 then 'پیش نویس'when ISNULL(PEO.Status_H ,0)=2 then 'قطعی شده' when  ISNULL(PEO.Status_H ,0)=3 then 'اصلاح شده' END as STATUS_H_TITLE "
            CMD_Add += " from vwPEO_PST_Last PEO "
            CMD_Add += " Inner join BaseInfo BI_TypeHokm ON PEO.Type_Hokm =BI_TypeHokm.ID "
            ' Rows whose Status_H is NULL or 0 or below are always left out.
            CMD_Add += " Where Status_H > 0 "

            ' Date text is compared as a string with an inclusive BETWEEN, and quotes are doubled
            ' so the values stay inside their SQL literals.
            CMD_Add += " AND PEO.BIRTH_DATE between '" & Replace(CStr(Me.datBIRTH_DATE1.z_Text), "'", "''") & "' and '" & Replace(CStr(Me.datBIRTH_DATE2.z_Text), "'", "''") & "'"
            CMD_Add += " AND PEO.StartWork between '" & Replace(CStr(Me.Z_Date_Start1.z_Text), "'", "''") & "' and '" & Replace(CStr(Me.Z_Date_Start2.z_Text), "'", "''") & "'"
            ' The end-work filter is skipped while the second end date still shows only its empty
            ' mask.
            If Me.datEndDate_2.Text <> "    /  /" Then

                CMD_Add += " AND PEO.EndWork between '" & Replace(Me.datEndDate_1.Text, "'", "''") & "' and '" & Replace(Me.datEndDate_2.Text, "'", "''") & "'"

            End If
            ' Val turns blank text into 0, so two blank boxes match only rows with 0 children.
            ' Entering 3 and leaving the second box blank gives BETWEEN 3 AND 0, which matches no
            ' rows.
            CMD_Add += " AND PEO.ChildNum between " & Val(Me.txtNumChild_1.Text) & " and " & Val(Me.txtNumChild_2.Text)

            ' Each list filter is added only when its selected value is above -1. A value of -1
            ' leaves that column unfiltered.
            If Me.cboPersonelStatus.SelectedValue > -1 Then CMD_Add &= " AND PEO.PersActive =" & Me.cboPersonelStatus.SelectedValue
            ' A group ID of 0 means no group filter. Any other ID is expanded by Get_List_Groh
            ' into the IN list.
            If Val(Me.Z_Groh1.ID) <> 0 Then
                CMD_Add += " AND PEO.HozeKhedmat in (" & Get_List_Groh(Me, Val(Me.Z_Groh1.ID)) & ")"
            End If
            If Val(Me.Z_SH1.z_ID) <> 0 Then
                CMD_Add += " AND PEO.EMP in (" & Me.Z_SH1.z_ID & ")"
            End If

            If Me.cboPost.SelectedValue > -1 Then CMD_Add &= " AND PEO.PST_TITLE =" & Me.cboPost.SelectedValue
            If Me.cboNezamType.SelectedValue > -1 Then CMD_Add &= " AND PEO.EMPLOYEE_NEZAM =" & Me.cboNezamType.SelectedValue
            If Me.cboJobGroup.SelectedValue > -1 Then CMD_Add &= " AND PEO.JobGroup =" & Me.cboJobGroup.SelectedValue
            ' Birth place is text, so it is quoted with its quotes doubled. It is tested for blank
            ' instead of -1.
            If MDL_Null_Load(Me.cboTavalod.SelectedValue) <> "" Then CMD_Add &= " AND PEO.BIRTH_LOCATION ='" & Replace(CStr(Me.cboTavalod.SelectedValue), "'", "''") & "'"
            If Me.cboMarried.SelectedValue > -1 Then CMD_Add &= " AND PEO.MARITAL_STATUS =" & Me.cboMarried.SelectedValue
            If Me.cbmJens.SelectedValue > -1 Then CMD_Add &= " AND PEO.GENDER =" & Me.cbmJens.SelectedValue
            If Me.cboMadrakTahsili.SelectedValue > -1 Then CMD_Add &= " AND PEO.MadrakTahsili =" & Me.cboMadrakTahsili.SelectedValue
            If Me.cboReshteTahsili.SelectedValue > -1 Then CMD_Add &= " AND PEO.ReshteTahsili =" & Me.cboReshteTahsili.SelectedValue
            If Me.cboTypeInsurance.SelectedValue > -1 Then CMD_Add &= " AND PEO.InsuranceType =" & Me.cboTypeInsurance.SelectedValue

            Dim TMP As String = Get_TMP_Name("HR_", False)
            ' If the view cannot be created, no preview opens.
            If Not Mdl_DB_Sql_Command(Me, "Create View " & TMP & " AS " & CMD_Add, True, "") Then
                Exit Sub
            End If
            ' Starting from Nothing lets the Finally block tell whether the preview was ever
            ' built.
            Dim frm As Salary.frm_Prv = Nothing
            Try
                frm = New Salary.frm_Prv(Salary.frm_Prv.Zen_Noe_Prv.zn_People, Me.Text, TMP, Nothing)
                frm.ShowDialog(Me)
            Finally
                If frm IsNot Nothing Then frm.Dispose()
                ' This runs even when the preview throws, so the temporary view is passed to
                ' Del_Filde on every path after it was created.
                Mdl_DB_Sql_Command(Me, " Del_Filde " & TMP, True, "")
            End Try


        Catch ex As Exception
            ' Any failure while building the query or the view ends up here.
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Load runs after the constructor, so this choice replaces whatever the list's Initialize left
    ''' selected.
    ''' </summary>
    Private Sub frmReports_People_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The birth-place list has no empty entry: it starts with no place chosen, so no birth-place filter applies.
        Me.cboTavalod.SelectedIndex = -1
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

End Class
