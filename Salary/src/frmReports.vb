' Builds the salary reports screen: the user picks a finance year, pay month, system type,
' insurance type, service area and workshop, and the form then loads a multi-table DataSet for the
' "Salary_Reports" report. The constructor fills the combos and seeds the period from the current
' salary month. cboPayMonth.Tag holds the chosen period as a "YYYY/MM" string, and both the combo
' handler and the report query read or write it.
Imports System.Data.SqlClient
Public Class frmReports

    ' ==============================================================
    Private _clsRowAllFieldsInfo As New clsAllFieldsInfo.clsRow
    Private _clsAllFieldsInfo As New clsAllFieldsInfo
    Private _clsDomItems As New clsDomItems
    Private _clsBasePeople As New clsBasePeople
    Private _clsSalaryHeader As New clsSalaryHeader
    Private _clsBaseInfo As New clsBaseinfo
    Private _clsReports As New clsReports


    Public Sub New()


        InitializeComponent()

        ' The current salary month is read as "YYYY/MM": characters 0–3 are the year and
        ' characters 5–6 are the month.
        Dim strMonth As String = _clsSalaryHeader.SalaryCurrentMonth()

        cboFinanceYear.Initialize(_clsBaseInfo.GetDomBaseInfo(45, " ID, TITLE "), "ID", "TITLE", False, "")
        ' The year combo is matched by TITLE and selected by ID, so if no row's title equals the
        ' year, indexing (0) throws.
        cboFinanceYear.SelectedValue = CType(cboFinanceYear.DataSource, DataTable).Select("TITLE=" & strMonth.Substring(0, 4))(0)("ID")

        cboPayMonth.Initialize(_clsBaseInfo.GetDomBaseInfo(46, " CODE, TITLE "), "CODE", "TITLE", False, "")
        cboPayMonth.SelectedValue = Val(strMonth.Substring(5, 2))

        Dim dtebasinfo As New DataTable
        dtebasinfo = _clsBaseInfo.GetDomBaseInfo(14, "  Code,TITLE")
        cboNezamType.Initialize(dtebasinfo, "Code", "TITLE", True, "")
        dtebasinfo = _clsBaseInfo.GetDomBaseInfo(33, "  ID,TITLE")
        cboTypeInsurance.Initialize(dtebasinfo, "ID", "TITLE", True, "")
        ' Set after the combos are selected so that the seeded month wins over any Tag that the
        ' SelectedIndexChanged handler wrote during initialisation.
        cboPayMonth.Tag = strMonth
    End Sub

    Private Sub CmdRportSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRportSelect.Click
        Dim objDs As New DataSet
        Try

            Dim strGroh As String = Mdls_Zaldelor.Get_List_Groh(Me, Val(Z_Groh1.ID))
            ' -1 tells the query builders that no workshop filter applies.
            Dim strWorkShobe As Long = -1
            If Z_WorkShobe.z_ID > 0 Then strWorkShobe = Z_WorkShobe.z_ID
            MdlsDataBank.Mdl_DB_Open_Data(Me, objDs, _clsReports.DS_Taable(cboPayMonth.Tag, chBoxKarfarma.Checked, strGroh, cboNezamType.SelectedValue, cboTypeInsurance.SelectedValue), Nothing, "Taable")
            Dim SqlAdp As SqlDataAdapter = New SqlDataAdapter

            ' Any failed fill jumps to E, which skips the remaining tables and the report.
            If Not MdlsDataBank.E_Data.Fill_Adapter(Me, SqlAdp, objDs, _clsReports.DS_MazayaKosor(cboPayMonth.Tag, strGroh, cboNezamType.SelectedValue, cboTypeInsurance.SelectedValue, strWorkShobe), "MazayaKosor") Then GoTo E
            If Not MdlsDataBank.E_Data.Fill_Adapter(Me, SqlAdp, objDs, _clsReports.DS_Bime(cboPayMonth.Tag, strGroh, cboNezamType.SelectedValue, cboTypeInsurance.SelectedValue, strWorkShobe), "BIME") Then GoTo E
            ' Quotes in the area text are doubled so the SQL literal stays intact, and the title
            ' is blank when no area is chosen.
            If Not MdlsDataBank.E_Data.Fill_Adapter(Me, SqlAdp, objDs, " Select case when '" & strGroh & "' = '-1' then '' else '" & Replace(Z_Groh1.Text, "'", "''") & "' end as [حوزه محل خدمت]", "Titr") Then GoTo E
            Dim sqlGroh = "", sqlPeo = ""
            ' Without a chosen area, people and their properties load unfiltered.
            If Val(Z_Groh1.ID) > 0 Then sqlGroh = " WHERE HozeKhedmat = " & Val(Z_Groh1.ID)
            If Val(Z_Groh1.ID) > 0 Then sqlPeo = String.Format("  WHERE PEO_ID IN(SELECT ID FROM vwPEO_PSTHokm WHERE HozeKhedmat = {0} )", Val(Z_Groh1.ID))
            If Not MdlsDataBank.E_Data.Fill_Adapter(Me, SqlAdp, objDs, "Select * From vwPEO_PSTHokm" & sqlGroh, "PEOPLE") Then GoTo E
            If Not MdlsDataBank.E_Data.Fill_Adapter(Me, SqlAdp, objDs, "Select * From PEOPLE_PROP" & sqlPeo, "PEOPLE_PROP") Then GoTo E
            If Not MdlsDataBank.E_Data.Fill_Adapter(Me, SqlAdp, objDs, "Select * From BaseInfo", "BaseInfo") Then GoTo E
            If Not MdlsDataBank.E_Data.Fill_Adapter(Me, SqlAdp, objDs, "Select * From BaseValue", "BaseValue") Then GoTo E
            If Not MdlsDataBank.E_Data.Fill_Adapter(Me, SqlAdp, objDs, "Select * From S_Workshop", "S_Workshop") Then GoTo E

            ' Builds the heading from the month number and year in Tag, such as "YYYY/07" giving
            ' month 7's name and that year.
            Dim Title As String = MdlsDate.Mdl_Date_Mah(CInt((cboPayMonth.Tag).ToString.Substring(5, 2)), True) & "  سال " & Strings.Left((cboPayMonth.Tag).ToString, 4)
            Mdl_Reprot_Load(Me, objDs, "Salary_Reports", Title, "")
E:
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try

    End Sub
 
    ''' <summary>
    ''' Rebuilds Tag from the year text and the month position, padded to two digits: index 2 gives
    ''' "/03" and index 10 gives "/11". This assumes list position 0 is month 1.
    ''' </summary>
    Private Sub cboFinanceYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFinanceYear.SelectedIndexChanged, cboPayMonth.SelectedIndexChanged
        cboPayMonth.Tag = cboFinanceYear.Text & "/" & IIf((cboPayMonth.SelectedIndex + 1) < 10, "0" & (cboPayMonth.SelectedIndex + 1).ToString, (cboPayMonth.SelectedIndex + 1))
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
  
        Me.Close()

    End Sub

  
End Class
