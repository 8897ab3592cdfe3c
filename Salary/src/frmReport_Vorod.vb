' Builds an employee arrival and departure report for a date range. The constructor fills the
' category combo and sets the dates to run from day one of the current month to today. The report
' button builds SQL over Salary_Arrival, joined to the latest person records, and narrows it by
' optional employee IDs, service-area groups and category. It then adds lookup tables to the same
' DataSet and hands it to the report loader.
Imports Janus.Windows
Public Class frmReport_Vorod

#Region "Dom"
    Private _clsRowAllFieldsInfo As New clsAllFieldsInfo.clsRow()
    Private _clsAllFieldsInfo As New clsAllFieldsInfo()
    Private _clsDomItems As New clsDomItems
    Private _clsBasePeople As New clsBasePeople()
    Private _clsSalaryHeader As New clsSalaryHeader()
    Private _clsBaseInfo As New clsBaseinfo
    Private _clsReports As New clsReports()
#End Region
    Sub New()

        InitializeComponent()
        Dim _Month As String = _clsSalaryHeader.SalaryCurrentMonth

        Dim Dom_NezamType As New DataTable
        Dom_NezamType = _clsBaseInfo.GetDomBaseInfo(14, "  Code,TITLE")
        cboNezamType.Initialize(Dom_NezamType, "Code", "TITLE", True, "")

        ' Keeps the first eight characters of the current date and appends "01", which replaces
        ' the day part of a ten-character date.
        Z_Date_1.z_Text = Mid(MeDate, 1, 8) & "01"
        Z_Date_2.z_Text = MeDate
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub cmdReward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReward.Click
        Dim Ds As New DataSet
        Try
            ' "-1" is the marker for no group filter, and both the WHERE clause and the Titr
            ' caption test for it.
            Dim ListGroh As String = ToIdList(Get_List_Groh(Me, Val(Z_Groh1.ID)))
            '----------------------------------------------------------------------------------------
            Dim SA As New SqlClient.SqlDataAdapter
            Dim SQL = "SELECT SR.*,dbo.Get_Time_Vorod(ID_Arrival,0) as [ساعت مجاز] ,dbo.Get_Time_Vorod(ID_Arrival,1) as [کارکرد] ,dbo.Get_Time_Vorod(ID_Arrival,10) as [ساعت مجاز دقیقه] ,dbo.Get_Time_Vorod(ID_Arrival,11) as [کارکرد دقیقه] FROM Salary_Arrival SR Inner Join vwPEO_PST_Last PEO On SR.EMP = PEO.EMP "
            ' The dates are compared as strings, so the range is correct only when both bounds
            ' share one zero-padded format.
            SQL &= " WHERE SR.Date_Arrival Between '" & Replace(Z_Date_1.z_Text, "'", "''") & "' AND '" & Replace(Z_Date_2.z_Text, "'", "''") & "'"
            If Val(Z_SH1.z_ID) <> 0 Then
                SQL &= " AND SR.EMP in (" & ToIdList(Z_SH1.z_ID) & ")"
            End If
            If ListGroh <> "-1" Then
                SQL &= "AND PEO.HozeKhedmat in(" & ListGroh & ")"
            End If
            ' A selected value of -1 skips the category filter.
            If cboNezamType.SelectedValue <> -1 Then
                SQL &= "AND PEO.EMPLOYEE_NEZAM in(" & cboNezamType.SelectedValue & ")"
            End If

            Mdl_DB_Open_Data(Me, Ds, SQL, SA, "Salary_Arrival")

            ' Titr is a single-row caption table that is empty when no group is chosen. If any
            ' Fill_Adapter returns False, the handler stops without showing the report.
            If Not E_Data.Fill_Adapter(Me, SA, Ds, " Select case when '" & ListGroh & "' = '-1' then '' else '" & Replace(Z_Groh1.Text, "'", "''") & "' end as [حوزه محل خدمت]", "Titr") Then Exit Sub

            If Not E_Data.Fill_Adapter(Me, SA, Ds, "Select * From vwPEO_PST_Last", "PEOPLE") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, SA, Ds, "Select * From PEOPLE_PROP", "PEOPLE_PROP") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, SA, Ds, "Select * From BaseInfo", "BaseInfo") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, SA, Ds, "Select * From BaseValue", "BaseValue") Then Exit Sub
            If Not E_Data.Fill_Adapter(Me, SA, Ds, "Select * From S_Workshop", "S_Workshop") Then Exit Sub

            Dim Title As String = "لیست ورود و خروج کارکنان از " & Z_Date_1.z_Text & " الی " & Z_Date_2.z_Text

            Mdl_Reprot_Load(Me, Ds, "Salary_Arrival", Title, "")
        Catch ex As Exception
            ' Any exception, including a FormatException from ToIdList, ends here and no report is
            ' shown.
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Parses each comma-separated part as an invariant-culture Long and rejoins them, so " 12,
    ''' 007" becomes "12,7". An empty part, including an empty input, throws instead.
    ''' </summary>
    Private Function ToIdList(ByVal Ids As String) As String
        Dim Parts As New System.Collections.Generic.List(Of String)
        For Each Part As String In Ids.Split(","c)
            Dim Id As Long
            If Not Long.TryParse(Part.Trim(), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, Id) Then
                Throw New FormatException(Part)
            End If
            Parts.Add(Id.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        Return String.Join(",", Parts.ToArray())
    End Function


End Class
