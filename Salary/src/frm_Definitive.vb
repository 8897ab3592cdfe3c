''' <summary>
''' Makes the current salary month definitive. SMA shows the current month and the last definitive
''' month, and loads the current month's computed salaries. The Save handler checks that rows exist
''' and that the prior month is definitive, then asks for confirmation and calls Dodefinite. It then
''' runs SMA again to refresh both labels and the grid.
''' </summary>
Public Class frm_Definitive
    Private _clsSalaryHeader As New clsSalaryHeader
    Private YearMonth As String

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        grdSalary.Initialize2("شناسایی:EMP:70;نام:NAME:80;نام خانوادگی:FAMILY:120;نوع حکم:Hokm_Title:120;کارکرد بیمه:WorkDayIns:80;" & _
                              "جمع مزایا:SumEarning:110:Num;جمع کسور:SumReduce:110:Num;جمع وام:SumLoan:110:Num;خالص پرداختی:EarningPay:120:Num", False)
        SMA()
    End Sub

    ''' <summary>
    ''' The current salary month and its computed salaries.
    ''' </summary>
    Public Sub SMA()
        YearMonth = "-1"
        Try
            ' If SalaryCurrentMonth throws, YearMonth keeps "-1" and the labels and grid are
            ' loaded for that value.
            YearMonth = _clsSalaryHeader.SalaryCurrentMonth()
        Catch ex As Exception
        End Try
        lblMonth.Text = "ماه جاری حقوق: " & YearMonth
        lblLast.Text = "آخرین ماه قطعی شده: " & _clsSalaryHeader.SalaryMonthLastDefinite()
        ' The third argument is always True here, the same flag frm_H_Fish passes for a definitive
        ' month.
        grdSalary.DataSource = _clsSalaryHeader.SelListperCompute(YearMonth, "", True)
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' An empty grid means no salaries have been computed for this month yet.
        If grdSalary.RowCount = 0 Then
            E_Error.MDL_MsgBox("حقوق ماه " & YearMonth & " هنوز محاسبه نشده است", 0, "", 0)
            Exit Sub
        End If
        If Not _clsSalaryHeader.CtrlDefinitivePriorMonth(YearMonth) Then
            E_Error.MDL_MsgBox("حقوق ماه قبل هنوز قطعی نشده است", 0, "", 0)
            Exit Sub
        End If
        If E_Error.MDL_MsgBox("حقوق ماه " & YearMonth & " قطعی شود؟" & vbCrLf & "پس از قطعی شدن، اطلاعات این ماه قابل تغییر نیست", Noe_Msgbox.Msg_Yes_No) <> MsgBoxResult.Yes Then Exit Sub
        Mdl_Wait(Me, "در حال قطعی کردن حقوق...")
        Try
            _clsSalaryHeader.Dodefinite(YearMonth)
            ' The wait indicator is removed on both paths before any message box is shown.
            Mdl_Wait_Remove(Me)
            E_Error.MDL_MsgBox("حقوق ماه " & YearMonth & " قطعی شد", 0, "", 0)
        Catch ex As Exception
            Mdl_Wait_Remove(Me)
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
        SMA()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
