''' <summary>
''' Computes monthly salaries for ticked employees and opens voucher creation for them. SMA loads
''' the month's employee list, optionally narrowed to the chosen group. It adds a Sel column ticked
''' on every row and hides Compute once the month is definitive. The compute and voucher handlers
''' both take the ticked EMP values from Checked_EMP as one comma list. After computing, the message
''' also names extra codes and negative balances, and SMA reloads the grid.
''' </summary>
Public Class frm_H_Fish
    Private _clsSalaryHeader As New clsSalaryHeader
    Private _clsPeople As New clsPeople
    Private isLoad As Boolean = False

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        Mdl_Month_Load(cboFinanceYear, cboPayMonth)
        grdPeople.Initialize2("انتخاب:Sel:50::CheckBox;شناسایی:EMP:70;نام:NAME:80;نام خانوادگی:FAMILY:120;نوع حکم:Hokm_Title:120;" & _
                              "کارکرد بیمه:WorkDayIns:80;جمع مزایا:SumEarning:110:Num;جمع کسور:SumReduce:110:Num;" & _
                              "جمع وام:SumLoan:110:Num;خالص پرداختی:EarningPay:120:Num", False)
        ' Sel is made editable so that rows can be unticked before computing.
        grdPeople.ReadOnly("Sel") = False
        SMA()
        isLoad = True
    End Sub

    ''' <summary>
    ''' A definitive month shows its stored results and can no longer be computed.
    ''' </summary>
    Public Sub SMA()
        Dim YearMonth As String = cboPayMonth.Tag
        ' Months are compared as strings, so a month at or before the last definitive one counts
        ' as definitive and its stored results are loaded.
        Dim Is_Definite As Boolean = YearMonth <= _clsSalaryHeader.SalaryMonthLastDefinite()
        Dim Filter As String = ""
        ' A group ID of 0 means no group filter; otherwise only rows whose HozeKhedmat is in the
        ' group's list are kept.
        If Val(Z_Groh1.ID) <> 0 Then Filter = " AND HozeKhedmat in (" & Get_List_Groh(Me, Val(Z_Groh1.ID)) & ")"
        Dim Dt As DataTable = _clsSalaryHeader.SelListperCompute(YearMonth, Filter, Is_Definite)
        Dt.Columns.Add("Sel", GetType(Boolean))
        For Each Dr As DataRow In Dt.Rows
            Dr("Sel") = True
        Next
        grdPeople.DataSource = Dt
        CmdCompute.Visible = Not Is_Definite
    End Sub

    Private Sub cboPayMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPayMonth.SelectedIndexChanged, cboFinanceYear.SelectedIndexChanged
        If Not isLoad Then Exit Sub
        Mdl_Month_Tag(cboFinanceYear, cboPayMonth)
        SMA()
    End Sub

    Private Sub Z_Groh1_Z_Change(ByVal sender As Object) Handles Z_Groh1.Z_Change
        If isLoad Then SMA()
    End Sub

    ''' <summary>
    ''' EMP values of the ticked rows as "101,102".
    ''' </summary>
    Public Function Checked_EMP() As String
        Dim EMP As String = ""
        Dim Dt As DataTable = Mdl_Grid_Table(grdPeople)
        If Dt Is Nothing Then Return ""
        ' Each match adds a leading comma, and Mid(EMP, 2) drops the first one; with no ticked
        ' rows, or no table, the result is empty.
        For Each Dr As DataRow In Dt.Select("Sel = True")
            EMP &= "," & Dr("EMP")
        Next
        Return Mid(EMP, 2)
    End Function

    Public Sub CmdCompute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCompute.Click
        Dim YearMonth As String = cboPayMonth.Tag
        Dim EMP As String = Checked_EMP()
        If EMP = "" Then
            E_Error.EmptyError(grdPeople, "پرسنل", "")
            Exit Sub
        End If
        ' Employees whose last decree is not yet in a definitive salary are named in the result.
        Dim Old_Hokm As String = "," & Replace(_clsPeople.ControlHokmInComputeSalary(EMP), " ", "") & ","
        Dim New_Hokm As String = ""
        ' Old_Hokm has its spaces stripped and commas at both ends, so a code only matches as a
        ' whole: ",101,205," contains ",101," but not ",10,". Codes missing from that list are
        ' collected in New_Hokm for the message.
        For Each Code As String In EMP.Split(",")
            If Not Old_Hokm.Contains("," & Code & ",") Then New_Hokm &= " " & Code
        Next
        Mdl_Wait(Me, "در حال محاسبه حقوق...")
        Try
            _clsSalaryHeader.SalaryCompute(z_User.Code_User, YearMonth, EMP)
        Catch ex As Exception
            ' On failure the wait indicator is removed before the error box, and the handler stops
            ' without reloading the grid.
            Mdl_Wait_Remove(Me)
            E_Error.Error_Box(ex, Me, True, "", Nothing)
            Exit Sub
        End Try
        Mdl_Wait_Remove(Me)
        Dim Msg As String = "محاسبه حقوق ماه " & YearMonth & " انجام شد"
        If New_Hokm <> "" Then Msg &= vbCrLf & "پرسنل با حکم جدید:" & New_Hokm
        ' Errors while listing negative balances are ignored, so the salaries already computed are
        ' still reported.
        Try
            For Each Dr As DataRow In _clsSalaryHeader.BedehiManfi(YearMonth).Rows
                Msg &= vbCrLf & Dr("EMP") & " " & Dr("Name") & " " & Dr("Family") & " : مانده منفی " & Dr("MandeManfi")
            Next
        Catch ex As Exception
        End Try
        E_Error.MDL_MsgBox(Msg, 0, "", 0)
        SMA()
    End Sub

    Public Sub cmdVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoucher.Click
        Dim EMP As String = Checked_EMP()
        If EMP = "" Then
            E_Error.EmptyError(grdPeople, "پرسنل", "")
            Exit Sub
        End If
        Dim Frm As New frmCreateVoucherIterim(cboPayMonth.Tag, EMP)
        MDL_Form_Load(Me, Frm, Nothing, Nothing, False, True)
        Frm.Dispose()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
