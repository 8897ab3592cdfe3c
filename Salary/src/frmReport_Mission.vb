' Builds a report of staff mission payments over a chosen range of pay months. The year and month
' combos keep a "yyyy/MM" period string in each month combo's Tag. The constructor seeds those
' Tags from the current salary month, and the selection handler rebuilds them. The report button
' reads both Tags, adds the optional group and system filters, and fills one DataSet with the
' mission rows plus lookup tables. It then hands that DataSet and a built title to the shared
' report loader.
Imports System.Data.SqlClient
Public Class frmReport_Mission
    Private _clsRowAllFieldsInfo As clsAllFieldsInfo.clsRow = New clsAllFieldsInfo.clsRow
    Private _clsAllFieldsInfo As clsAllFieldsInfo = New clsAllFieldsInfo
    Private _clsDomItems As clsDomItems = New clsDomItems

    Private _clsBasePeople As clsBasePeople = New clsBasePeople
    Private _clsSalaryHeader As clsSalaryHeader = New clsSalaryHeader
    Private _clsBaseInfo As clsBaseinfo = New clsBaseinfo
    Private _clsReports As clsReports = New clsReports

    Public Sub New()

        InitializeComponent()
        ' The code expects "yyyy/MM" at the start of this string: "1402/07" gives year "1402" from
        ' Substring(0,4) and month 7 from Substring(5,2).
        Dim Current_Date As String = _clsSalaryHeader.SalaryCurrentMonth()

        cboFinanceYear.Initialize(_clsBaseInfo.GetDomBaseInfo(45, " ID, TITLE "), "ID", "TITLE", False, "")
        ' The first row whose TITLE equals the current year is picked; if no row matches, indexing
        ' (0) throws.
        cboFinanceYear.SelectedValue = DirectCast(cboFinanceYear.DataSource, DataTable).Select("TITLE=" & Current_Date.Substring(0, 4))(0).Item("ID")

        cboPayMonth.Initialize(_clsBaseInfo.GetDomBaseInfo(46, " CODE, TITLE "), "CODE", "TITLE", False, "")
        cboPayMonth.SelectedValue = Val(Current_Date.Substring(5, 2))
        cboPayMonth2.Initialize(_clsBaseInfo.GetDomBaseInfo(46, " CODE, TITLE "), "CODE", "TITLE", False, "")
        cboPayMonth2.SelectedValue = Val(Current_Date.Substring(5, 2))
        Dim dtTmp As New DataTable
        dtTmp = _clsBaseInfo.GetDomBaseInfo(14, "  Code,TITLE")
        cboNezamType.Initialize(dtTmp, "Code", "TITLE", True, "")

        ' The Tags are seeded here so a report can run before any combo selection changes.
        cboPayMonth.Tag = Current_Date
        cboPayMonth2.Tag = Current_Date
    End Sub

    Private Sub cboFinanceYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFinanceYear.SelectedIndexChanged, cboPayMonth.SelectedIndexChanged, cboPayMonth2.SelectedIndexChanged
        ' The month comes from list position, not CODE, zero-padded to two digits: index 2 gives
        ' "1402/03", index 10 gives "1402/11".
        cboPayMonth.Tag = cboFinanceYear.Text & "/" & IIf(cboPayMonth.SelectedIndex + 1 < 10, "0" & (cboPayMonth.SelectedIndex + 1).ToString, cboPayMonth.SelectedIndex + 1)
        cboPayMonth2.Tag = cboFinanceYear.Text & "/" & IIf(cboPayMonth2.SelectedIndex + 1 < 10, "0" & (cboPayMonth2.SelectedIndex + 1).ToString, cboPayMonth2.SelectedIndex + 1)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub cmdReward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReward.Click
        Dim Ds_Rpt As New DataSet
        Try
            Dim Str_Groh As String = Get_List_Groh(Me, Val(Z_Groh1.ID))
            Dim Da As New SqlDataAdapter
            Dim Str_Sql_Rpt As String = "SELECT SR.* FROM Salary_Mission SR Inner Join vwPEO_PST_Last PEO On SR.EMP = PEO.EMP "
            ' Fixed-width "yyyy/MM" strings compare in date order, so a text range check gives an
            ' inclusive month range.
            Str_Sql_Rpt &= " WHERE SR.YearMonth >='" & cboPayMonth.Tag & "'"
            Str_Sql_Rpt &= " AND SR.YearMonth <='" & cboPayMonth2.Tag & "'"
            ' A result of "-1" from Get_List_Groh means no group was chosen, so no group filter is
            ' added.
            If Str_Groh <> "-1" Then
                Str_Sql_Rpt &= "AND PEO.HozeKhedmat in(" & Str_Groh & ")"
            End If
            If cboNezamType.SelectedValue <> -1 Then
                Str_Sql_Rpt &= "AND PEO.EMPLOYEE_NEZAM in(" & cboNezamType.SelectedValue & ")"
            End If

            ' Da is filled with the main table here and reused by every Fill_Adapter call below,
            ' each adding one named table to Ds_Rpt.
            MdlsDataBank.Mdl_DB_Open_Data(Me, Ds_Rpt, Str_Sql_Rpt, Da, "Salary_Mission")

            ' A one-row header table holds the chosen group text, or an empty string when no group
            ' is set. Single quotes are doubled so the text stays a valid SQL literal.
            If Not E_Data.Fill_Adapter(Me, Da, Ds_Rpt, " Select case when '" & Str_Groh & "' = '-1' then '' else '" & Replace(Z_Groh1.Text, "'", "''") & "' end as [حوزه محل خدمت]", "Titr") Then Exit Sub

            If Not E_Data.Fill_Adapter(Me, Da, Ds_Rpt, "Select * From vwPEO_PST_Last", "PEOPLE") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, Da, Ds_Rpt, "Select * From PEOPLE_PROP", "PEOPLE_PROP") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, Da, Ds_Rpt, "Select * From BaseInfo", "BaseInfo") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, Da, Ds_Rpt, "Select * From BaseValue", "BaseValue") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, Da, Ds_Rpt, "Select * From S_Workshop", "S_Workshop") Then Exit Sub
            ' The title takes the end month and year from cboPayMonth2.Tag and the payment month
            ' from the current salary month.
            Dim Title As String = "لیست ماموریت کارکنان منتهی به " & Mdl_Date_Mah(CInt(cboPayMonth2.Tag.ToString.Substring(5, 2)), True) & " پرداختی در " & Mdl_Date_Mah(CInt(_clsSalaryHeader.SalaryCurrentMonth().Substring(5, 2)), True) & " سال " & Strings.Left(cboPayMonth2.Tag.ToString, 4)

            Mdl_Reprot_Load(Me, Ds_Rpt, "Salary_Mission", Title, "")
        Catch ex As Exception
            MdlsPoblic.E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
    End Sub

End Class
