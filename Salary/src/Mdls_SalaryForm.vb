''' <summary>
''' Helpers of the salary forms (time card, fixed items, computation, payslip, rewards, tax table).
''' </summary>
Module Mdls_SalaryForm
    ''' <summary>
    ''' Year and month pickers: years are BaseInfo domain 45 (TITLE = year), months domain 46 (CODE
    ''' 1-12), and cboMonth.Tag holds the chosen month as "yyyy/mm".
    ''' </summary>
    Public Sub Mdl_Month_Load(ByVal cboYear As ComboBox, Optional ByVal cboMonth As ComboBox = Nothing)
        Dim _clsBaseinfo As New clsBaseinfo
        Dim YearMonth As String = ""
        ' With no month set yet (Salary_Confg code 5 empty) the month of today is offered.
        Try
            YearMonth = New clsSalaryHeader().SalaryCurrentMonth()
        Catch ex As Exception
        End Try
        If Len(YearMonth) <> 7 Then YearMonth = Left(MeDate, 7)
        cboYear.Initialize(_clsBaseinfo.GetDomBaseInfo(45, " ID, TITLE "), "ID", "TITLE", False, "")
        If cboYear.DataSource IsNot Nothing Then
            Dim Dr() As DataRow = CType(cboYear.DataSource, DataTable).Select("TITLE='" & YearMonth.Substring(0, 4) & "'")
            If Dr.Length > 0 Then cboYear.SelectedValue = Dr(0)("ID")
        End If
        If cboMonth Is Nothing Then Exit Sub
        cboMonth.Initialize(_clsBaseinfo.GetDomBaseInfo(46, " CODE, TITLE "), "CODE", "TITLE", False, "")
        cboMonth.SelectedValue = Val(YearMonth.Substring(5, 2))
        cboMonth.Tag = YearMonth
    End Sub

    ''' <summary>
    ''' Rebuilds cboMonth.Tag from the combos, e.g. year 1403 and the third month give "1403/03".
    ''' </summary>
    Public Function Mdl_Month_Tag(ByVal cboYear As ComboBox, ByVal cboMonth As ComboBox) As String
        cboMonth.Tag = cboYear.Text & "/" & Format(cboMonth.SelectedIndex + 1, "00")
        Return cboMonth.Tag
    End Function

    ''' <summary>
    ''' The grid's table with every typed value in it: the row still being edited holds its values
    ''' as proposed until it is left.
    ''' </summary>
    Public Function Mdl_Grid_Table(ByVal Grd As RALVELINDataGridView) As DataTable
        Dim Dt As DataTable = Grd.DataSource
        If Dt Is Nothing Then Return Nothing
        For Each Dr As DataRow In Dt.Rows
            If Dr.HasVersion(DataRowVersion.Proposed) Then Dr.EndEdit()
        Next
        Return Dt
    End Function
End Module
