''' <summary>
''' Lists, adds, edits and deletes employees' monthly salary items, either allowances or deductions
''' with loans, and copies an item to the next month. The type combo, month combos, employee box and
''' group box all feed SMA, which queries the items under the month's salary header. Adding goes
''' through SH_ID with IsNew so the header exists first, while edits take the header and item IDs
''' from the current row. Each change handler checks the user's permission, and add and edit end by
''' reloading with SMA.
''' </summary>
Public Class frm_H_Mazaya
    Private _clsSalaryConstant As New clsSalaryConstant
    Private _clsSalaryHeader As New clsSalaryHeader
    Private isLoad As Boolean = False

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        Mdl_Month_Load(cboFinanceYear, cboPayMonth)
        ' A two-row table built in code supplies the type choices, and Allowance is preselected.
        Dim Dt As New DataTable
        Dt.Columns.Add("ID", GetType(Integer))
        Dt.Columns.Add("TITLE", GetType(String))
        Dt.Rows.Add(NatureFields.Allowance, "مزایا")
        Dt.Rows.Add(NatureFields.Deduction, "کسور و وام")
        cboType.Initialize(Dt, "ID", "TITLE", False, "")
        cboType.SelectedValue = NatureFields.Allowance
        grdMazaya.Initialize2("شناسایی:EMP:70;نام:NAME:80;نام خانوادگی:FAMILY:120;کد:Code:50;آیتم:Field_Frs_Name:150;" & _
                              "مبلغ:ReturnPrice:100:Num;از تاریخ:FromDate:90;تا تاریخ:ToDate:90;اصل وام:TotalPrice:100:Num;" & _
                              "پرداختی:PaymentPrice:100:Num;مانده:Remainder:100:Num;فعال:Status:50::CheckBox;شرح در فیش:DescInBijack:150", False)
        SMA()
        isLoad = True
    End Sub

    ''' <summary>
    ''' Loans are listed and entered with the deductions, as frmAddSalFields does.
    ''' </summary>
    Private Function Salary_Type() As NatureFields
        ' Any selected value other than Deduction gives Allowance.
        If Val(cboType.SelectedValue) = NatureFields.Deduction Then Return NatureFields.Deduction
        Return NatureFields.Allowance
    End Function

    ''' <summary>
    ''' The month's Salary_Header row; a new entry creates it (interim, monthly) when missing.
    ''' </summary>
    Private Function SH_ID(ByVal YearMonth As String, Optional ByVal IsNew As Boolean = False) As Long
        Dim ID As Long = _clsSalaryHeader.GetSalaryH_ID(YearMonth, TypeSalaryCompute.ComputeMonthly)
        ' A result of 0 from GetSalaryH_ID means the month has no header. Only with IsNew is one
        ' inserted, as an interim monthly header, and its new ID returned.
        If ID = 0 AndAlso IsNew Then ID = New clsSalaryHeader.clsRow().Insert(YearMonth, TypeSalaryCompute.ComputeMonthly, 0, TypeStatus.interim)
        Return ID
    End Function

    Public Sub SMA()
        Dim Types As String = NatureFields.Allowance
        ' Deductions also bring in the Debt nature, passed as a comma list of the two enum values.
        If Salary_Type() = NatureFields.Deduction Then Types = NatureFields.Deduction & "," & NatureFields.Debt
        Dim EMP As String = ""
        ' An empty EMP is passed when no employee is chosen in Z_SH1.
        If Val(Z_SH1.z_ID) > 0 Then EMP = Z_SH1.z_ID
        Dim SQL_Return As String = Nothing
        ' SH_ID is called without IsNew, so viewing a month never creates its header; a missing
        ' header gives ID 0.
        grdMazaya.DataSource = _clsSalaryConstant.SelListConstant(Types, SH_ID(cboPayMonth.Tag), -1, EMP, Get_List_Groh(Me, Val(Z_Groh1.ID)), SQL_Return)
    End Sub

    Private Sub cboPayMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPayMonth.SelectedIndexChanged, cboFinanceYear.SelectedIndexChanged, cboType.SelectedIndexChanged
        If Not isLoad Then Exit Sub
        Mdl_Month_Tag(cboFinanceYear, cboPayMonth)
        SMA()
    End Sub

    Private Sub Z_SH1_Z_Change(ByVal sender As Object) Handles Z_SH1.Z_Change, Z_Groh1.Z_Change
        If isLoad Then SMA()
    End Sub

    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        If Not Mdl_User_New() Then Exit Sub
        ' IsNew makes sure the month's header exists before the dialog, which receives its ID.
        Dim Frm As New frmAddSalFields(SH_ID(cboPayMonth.Tag, True), Salary_Type(), 0, Nothing, "", 0)
        MDL_Form_Load(Me, Frm, Nothing, Nothing, False, True)
        Frm.Dispose()
        SMA()
    End Sub

    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        Dim Dr As DataRow = grdMazaya.CurrentDataRow
        If Dr Is Nothing Then Exit Sub
        If Not Mdl_User_Edit() Then Exit Sub
        Dim Frm As New frmAddSalFields(Dr("SH_ID"), Salary_Type(), Dr("AI_ID"), Dr, Dr("EMP"), 0)
        MDL_Form_Load(Me, Frm, Nothing, Nothing, False, True)
        Frm.Dispose()
        SMA()
    End Sub

    Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim Dr As DataRow = grdMazaya.CurrentDataRow
        If Dr Is Nothing Then Exit Sub
        If Not Mdl_User_Delete() Then Exit Sub
        ' The grid reloads only when Mdl_MsgBox_Delete reports that the Salary_Constant row was
        ' removed.
        If Mdl_MsgBox_Delete(Me, "Salary_Constant", "ID", Dr("ID")) Then SMA()
    End Sub

    ''' <summary>
    ''' Copies the chosen item of every employee of this month to the next month, once that month is
    ''' open (making this month definitive opens it and carries the items that go on).
    ''' </summary>
    Public Sub cmdNextMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNextMonth.Click
        Dim Dr As DataRow = grdMazaya.CurrentDataRow
        If Dr Is Nothing Then Exit Sub
        If Not Mdl_User_New() Then Exit Sub
        ' Appending "/01" turns the tag into a full date for AddNMonth, and the first seven
        ' characters of the result give the following month in the tag's form.
        Dim Next_Month As String = New RALVELIN.BaseClass.Common().AddNMonth(cboPayMonth.Tag & "/01", 1).Substring(0, 7)
        ' Without IsNew the next month's header is never created here, so 0 means that month is
        ' not open yet.
        Dim Next_ID As Long = SH_ID(Next_Month)
        If Next_ID = 0 Then
            E_Error.MDL_MsgBox("ماه " & Next_Month & " هنوز باز نشده است", 0, "", 0)
            Exit Sub
        End If
        If E_Error.MDL_MsgBox("آیتم «" & Dr("Field_Frs_Name") & "» همه پرسنل به ماه " & Next_Month & " منتقل شود؟", Noe_Msgbox.Msg_Yes_No) <> MsgBoxResult.Yes Then Exit Sub
        Try
            ' The row supplies the source header and item ID; Next_ID is the target header.
            _clsSalaryConstant.Send_Next_Month(Dr("SH_ID"), Next_ID, Dr("AI_ID"))
            E_Error.MDL_MsgBox("انتقال با موفقیت انجام شد", 0, "", 0)
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
