''' <summary>
''' Windows form that builds a report of staff reward payments over a range of pay months in one
''' finance year, optionally filtered by service area and employment system. The constructor fills
''' the year, two month lists and the system list, then presets them from the current salary month.
''' The selection handler keeps each month list's Tag as a "yyyy/mm" string. The report button reads
''' those Tags to query Salary_Reward, loads the supporting tables into one DataSet and passes it to
''' the report loader.
''' </summary>
Public Class frmReport_Padash

#Region "Define All Class And Variables"
    Dim _clsRowAllFieldsInfo As New clsAllFieldsInfo.clsRow
    Dim _clsAllFieldsInfo As New clsAllFieldsInfo

    Dim _clsDomItems As New clsDomItems
    Dim _clsBasePeople As New clsBasePeople
    Dim _clsSalaryHeader As New clsSalaryHeader
    Dim _clsBaseInfo As New clsBaseinfo
    Dim _clsReports As New clsReports
#End Region
    Public Sub New()
        InitializeComponent()
        ' The year is read from characters 0–3 and the month from characters 5–6, so the value
        ' must be shaped like yyyy/mm.
        Dim LastDate As String = _clsSalaryHeader.SalaryCurrentMonth()
        cboFinanceYear.Initialize(_clsBaseInfo.GetDomBaseInfo(45, " ID, TITLE "), "ID", "TITLE", False, "")
        ' Picks the year row whose TITLE equals the year text; if no row matches, indexing (0)
        ' throws.
        cboFinanceYear.SelectedValue = CType(cboFinanceYear.DataSource, DataTable).Select("TITLE=" & LastDate.Substring(0, 4))(0)("ID")
        cboPayMonth.Initialize(_clsBaseInfo.GetDomBaseInfo(46, " CODE, TITLE "), "CODE", "TITLE", False, "")
        ' Val turns a month such as "07" into 7, matching the numeric CODE column of the month
        ' list.
        cboPayMonth.SelectedValue = Val(LastDate.Substring(5, 2))
        cboPayMonth2.Initialize(_clsBaseInfo.GetDomBaseInfo(46, " CODE, TITLE "), "CODE", "TITLE", False, "")
        cboPayMonth2.SelectedValue = Val(LastDate.Substring(5, 2))
        Dim DT As New DataTable
        DT = _clsBaseInfo.GetDomBaseInfo(14, "  Code,TITLE")
        cboNezamType.Initialize(DT, "Code", "TITLE", True, "")
        ' Seeds both Tags with the current month so a report can run before any selection changes.
        cboPayMonth.Tag = LastDate
        cboPayMonth2.Tag = LastDate
    End Sub

    Private Sub cboFinanceYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPayMonth.SelectedIndexChanged, cboFinanceYear.SelectedIndexChanged, cboPayMonth2.SelectedIndexChanged
        ' The month comes from the list position, not from CODE: index 2 gives "03", and index 9
        ' gives "10" unpadded.
        cboPayMonth.Tag = cboFinanceYear.Text & "/" & IIf(cboPayMonth.SelectedIndex + 1 < 10, "0" & (cboPayMonth.SelectedIndex + 1).ToString, cboPayMonth.SelectedIndex + 1)
        cboPayMonth2.Tag = cboFinanceYear.Text & "/" & IIf(cboPayMonth2.SelectedIndex + 1 < 10, "0" & (cboPayMonth2.SelectedIndex + 1).ToString, cboPayMonth2.SelectedIndex + 1)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub cmdReward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReward.Click
        Dim DS As New DataSet
        Try
            Dim GR_List As String = Get_List_Groh(Me, Val(Z_Groh1.ID))
            Dim d As New SqlClient.SqlDataAdapter
            Dim SQL = "SELECT ID_Reward ,SR.EMP,SR.YearMonth,Price_Reward " & _
                "FROM " & _
                "Salary_Reward SR Inner Join vwPEO_PST_Last PEO On SR.EMP = PEO.EMP "
            ' YearMonth is compared as text, which orders correctly only because both bounds are
            ' zero-padded "yyyy/mm".
            SQL &= " WHERE SR.YearMonth >='" & cboPayMonth.Tag.ToString.Replace("'", "''") & "'"
            SQL &= " AND SR.YearMonth <='" & cboPayMonth2.Tag.ToString.Replace("'", "''") & "'"
            ' A value of "-1" means no service-area filter.
            If GR_List <> "-1" Then SQL &= "AND PEO.HozeKhedmat in(" & GR_List & ")"
            ' A value of -1 means no employment-system filter.
            If cboNezamType.SelectedValue <> -1 Then SQL &= "AND PEO.EMPLOYEE_NEZAM in(" & cboNezamType.SelectedValue & ")"

            Call Mdl_DB_Open_Data(Me, DS, SQL, d, "Salary_Reward")

            ' Adds a one-row Titr table holding the chosen area text, or an empty string when no
            ' area is chosen.
            If Not E_Data.Fill_Adapter(Me, d, DS, " Select case when '" & GR_List & "' = '-1' then '' else '" & Replace(Z_Groh1.Text, "'", "''") & "' end as [حوزه محل خدمت]", "Titr") Then Exit Sub

            Dim PEO_WHERE = ""
            Dim PRO_WHERE = ""

            ' The same area ID restricts both the people table and their properties.
            If Val(Z_Groh1.ID) > 0 Then PEO_WHERE = " WHERE HozeKhedmat = " & CLng(Val(Z_Groh1.ID))
            If Val(Z_Groh1.ID) > 0 Then PRO_WHERE = String.Format("  WHERE PEO_ID IN(SELECT ID FROM vwPEO_PSTHokm WHERE HozeKhedmat = {0} )", CLng(Val(Z_Groh1.ID)))
            If Not E_Data.Fill_Adapter(Me, d, DS, "Select * From vwPEO_PST_Last" & PEO_WHERE, "PEOPLE") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, d, DS, "Select * From PEOPLE_PROP" & PRO_WHERE, "PEOPLE_PROP") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, d, DS, "Select * From BaseInfo", "BaseInfo") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, d, DS, "Select * From BaseValue", "BaseValue") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, d, DS, "Select * From S_Workshop", "S_Workshop") Then Exit Sub
            ' The title uses the end month from the second month list and the payment month from
            ' the current salary month.
            Dim TITLE = "لیست پاداش کارکنان منتهی به " & _
                Mdl_Date_Mah(cboPayMonth2.Tag.ToString.Substring(5, 2), True) & _
                " پرداختی در " & Mdl_Date_Mah(_clsSalaryHeader.SalaryCurrentMonth.Substring(5, 2), True) & _
                " سال " & Strings.Left(cboPayMonth2.Tag.ToString, 4)
            Call Mdl_Reprot_Load(Me, DS, "Salary_Reward", TITLE, "")
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
    End Sub

End Class
