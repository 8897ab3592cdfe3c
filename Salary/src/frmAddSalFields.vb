' Lets a user add or edit one employee's constant salary item for a single salary header: an
' allowance, or a deduction that may be a debt paid back in installments. The constructor builds
' the item list for the chosen nature and prepares the people grid. It then either loads one row
' into the fields through setData or, in mode 1, also lists every employee's value for that item
' through EditAll. Changing the item in cboSalaryType shows or hides the loan panel and reloads
' the fields through setData. CmdSave_Click checks the inputs and then calls Save_Benifit or
' Save_Reduces, which edit the record when vSalaryId is positive and insert a new one otherwise.
Imports RALVELIN.BaseClass
Imports RALVELIN.Z_SH
Imports RALVELIN.Z_Price

Public Class frmAddSalFields

    ''' <summary>
    ''' Row object queried in the constructor for item definitions, filtered by SystemType and
    ''' CALCULATION_Type.
    ''' </summary>
    Dim _clsRowAllFieldsInfo As New clsAllFieldsInfo.clsRow
    Dim _clsAllFieldsInfo As New clsAllFieldsInfo


    Dim _clsDomItems As New clsDomItems

    Dim _clsBaseinfo As New clsBaseinfo

    Dim _clsBasePeople As New clsBasePeople

    Dim _clsPeople As New clsPeople

    ''' <summary>
    ''' Salary header id; it scopes the YEARMonth lookup, the constant lookups and every saved row.
    ''' </summary>
    Dim vSH_ID As Long

    Public vSalary_Type As Common.NatureFields
    Public dtPeople As DataTable

    ''' <summary>
    ''' -1 marks a new record; setData sets it to the stored ID when one exists, and the save
    ''' functions then call Edit instead of Insert.
    ''' </summary>
    Dim vSalaryId As Long = -1

    ''' <summary>
    ''' Filled once on the first setData call and reused afterwards, so the header is read only once
    ''' per form.
    ''' </summary>
    Dim vCurentYearMonth As String
    ''' <summary>
    ''' Item id last accepted by the combo handler, used to revert a declined change and to skip
    ''' reloading when the value did not really change.
    ''' </summary>
    Dim vSalaryFieldsType As Integer
    Dim vMode_EdiAll As Integer

    ''' <summary>
    ''' False for the whole constructor, so txtCode_KeyDown ignores keys until loading ends.
    ''' </summary>
    Dim vLoad As Boolean
    Private vFlag_pnEmploy As Boolean = False
    Private _clsSalaryConstant As New clsSalaryConstant

    Private _clsRowSalaryHeader As New clsSalaryHeader.clsRow

    ''' <summary>
    ''' The grid is initialized before its ReadOnly flags are set, and the combo is filled before
    ''' SelectedValue is assigned, because assigning it runs cboSalaryType_SelectedIndexChanged and
    ''' that handler reads the combo's data row.
    ''' </summary>
    Public Sub New(ByVal _SH_ID As Long, ByVal Salary_Type As RALVELIN.BaseClass.Common.NatureFields, ByVal SalaryTypeIndex As Integer, ByVal dr As DataRow, ByVal EMP As String, ByVal vMode As Integer)
        ' This call is required by the designer.
        InitializeComponent()
        vSalary_Type = Salary_Type
        vLoad = False
        vSH_ID = _SH_ID
        ' Add any initialization after the InitializeComponent() call.
        vMode_EdiAll = vMode
        If dr IsNot Nothing Then
            Z_SH1.z_ID = dr("EMP")
        End If
        ' The ReadOnly and Columns calls below refer to the field names in this spec string, so
        ' renaming a field here requires the same change there.
        grdPeoples.Initialize2("ردیف:ROW:50;شناسایی:EMPLOYMENT_CODE:60;نام:NAME:80;نام خانوادگی:FAMILY:100;اصل وام:TotalPrice:80::###,###,###,###:::1;مقدار:ReturnPrice:80::###,###,###,###:::1;مبلغ پرداختی:PaymentPrice:80::###,###,###,###:::1;باقی مانده:Remainder:80::###,###,###,###:::1;شماره قسط:PAYMENT_NUMBER:80::###,###,###,###:::1;شماره حساب:LoanNumber:100;فعال؟:SALARY_STATUS:50::CheckBox", False)

        Dim dtdata As New DataTable

        Select Case Salary_Type
            Case RALVELIN.BaseClass.Common.NatureFields.Allowance
                dtdata = _clsRowAllFieldsInfo.Select(" SystemType=" & Common.NatureFields.Allowance & " AND CALCULATION_Type= " & Common.NatureFields.Number, " * ", "")
                cboSalaryType.Initialize(dtdata, "ID", "Field_Frs_Name", True, "")
                Me.Text = "اضافات"
            Case RALVELIN.BaseClass.Common.NatureFields.Deduction
                ' Deductions also list Debt items, and only those items use the loan panel and the
                ' loan grid columns.
                dtdata = _clsRowAllFieldsInfo.Select(" SystemType in(" & Common.NatureFields.Deduction & "," & Common.NatureFields.Debt & ")  AND CALCULATION_Type= " & Common.NatureFields.Number, " * ", "")
                cboSalaryType.Initialize(dtdata, "ID", "Field_Frs_Name", True, "")
                Me.Text = "کسورات"

                If SalaryTypeIndex > 0 Then
                    ' The filter is applied only to read the preselected item's SystemType, then
                    ' cleared so the combo still lists every item. Rows(0) requires that the id is
                    ' present in the list.
                    dtdata.DefaultView.RowFilter = " ID=" & SalaryTypeIndex
                    If dtdata.DefaultView.ToTable().Rows(0)("SystemType") = Common.NatureFields.Debt And pnlLoan.Visible = False Then
                        ' The form is enlarged by the panel's height before the panel is shown,
                        ' and the Visible check keeps it from growing twice.
                        Me.Height = Me.Height + pnlLoan.Height
                        pnlLoan.Visible = True
                    End If
                    dtdata.DefaultView.RowFilter = ""
                End If
        End Select

        ChBoxSequential.Visible = True

        If SalaryTypeIndex > 0 Then
            cboSalaryType.SelectedValue = SalaryTypeIndex
        End If

        grdPeoples.ReadOnly("TotalPrice") = False
        grdPeoples.ReadOnly("ReturnPrice") = False
        grdPeoples.ReadOnly("PaymentPrice") = False
        grdPeoples.ReadOnly("PAYMENT_NUMBER") = False

        grdPeoples.ReadOnly("LoanNumber") = False

        grdPeoples.ReadOnly("SALARY_STATUS") = False

        ' An existing row edits exactly one record, so sequential entry is unchecked and hidden.
        If dr IsNot Nothing Then
            ChBoxSequential.Checked = False
            ChBoxSequential.Visible = False
        End If
        setgrdColumn()
        ' Mode 1 needs a non-null dr, because EditAll reads DR("AI_ID").
        If vMode = 1 Then
            EditAll(dr)
        Else
            setData(dr)
        End If
        Z_SH1.Focus()
        cboSalaryType.Refresh()
        vLoad = True
    End Sub

    ''' <summary>
    ''' The loan-only columns follow pnlLoan.Visible, so this is called again each time the panel is
    ''' shown or hidden.
    ''' </summary>
    Private Sub setgrdColumn()
        grdPeoples.Columns("TotalPrice").Visible = pnlLoan.Visible
        grdPeoples.Columns("PaymentPrice").Visible = pnlLoan.Visible
        grdPeoples.Columns("PAYMENT_NUMBER").Visible = pnlLoan.Visible
        grdPeoples.Columns("Remainder").Visible = pnlLoan.Visible
        grdPeoples.Columns("LoanNumber").Visible = pnlLoan.Visible
    End Sub

    ''' <summary>
    ''' With dr Nothing, SelConstant looks up the stored constant for the current employee, header
    ''' and item. If nothing is found, the fields are cleared and vSalaryId becomes -1. With a row
    ''' supplied, the fields are filled from it, and the employee, item and code are locked so the
    ''' key of the record cannot change.
    ''' </summary>
    Private Sub setData(ByVal dr As DataRow)
        If vCurentYearMonth = "" Then
            ' Rows(0) requires that the header row exists.
            vCurentYearMonth = _clsRowSalaryHeader.Select(" ID=" & vSH_ID, " YEARMonth ", "").Rows(0).Item("YEARMonth")
        End If

        ' Default start is the header month's first day, for example "YYYY/MM" becomes
        ' "YYYY/MM/01"; a stored FromDate overwrites it below.
        datStartDate.Text = vCurentYearMonth & "/01"
        If dr Is Nothing Then
            Dim dtConstant As DataTable = _clsSalaryConstant.SelConstant(vSalary_Type, vSH_ID, cboSalaryType.SelectedValue, Z_SH1.z_ID)

            ' A null result, an empty table, or an ID that is null or 0 are all treated as having
            ' no stored record.
            If dtConstant Is Nothing OrElse dtConstant.Rows.Count = 0 OrElse NVL(dtConstant.Rows(0).Item("ID"), 0) = 0 Then
                txtPaymentNumber.Text = ""
                txtPaymentTotal.Text = ""
                Z_Price1.Clear()
                txtRemainder.Text = ""
                txtTotalPrice.Text = ""
                txtDescInBijack.Text = ""
                datTodate.Text = ""
                chkActiveCompute.Checked = True
                vSalaryId = -1
                Z_SH1.Focus()

            Else
                vSalaryId = NVL(dtConstant.Rows(0).Item("ID"), -1)
                cboSalaryType.SelectedValue = NVL(dtConstant.Rows(0).Item("AI_ID"), -1)
                txtPaymentTotal.Text = NVL(dtConstant.Rows(0).Item("PaymentPrice"), "")
                Z_Price1.z_Price = Val(NVL(dtConstant.Rows(0).Item("ReturnPrice"), ""))
                txtRemainder.Text = NVL(dtConstant.Rows(0).Item("Remainder"), "")
                txtTotalPrice.Text = NVL(dtConstant.Rows(0).Item("TotalPrice"), "")
                datStartDate.Text = NVL(dtConstant.Rows(0).Item("FromDate"), "")
                datTodate.Text = NVL(dtConstant.Rows(0).Item("ToDate"), "")
                txtDescInBijack.Text = NVL(dtConstant.Rows(0).Item("DescInBijack"), "")

                ' A null STATUS becomes 0, so the checkbox is left unchecked.
                chkActiveCompute.Checked = NVL(dtConstant.Rows(0).Item("STATUS"), 0)
            End If
        Else

            vSalaryId = dr("ID")
            vFlag_pnEmploy = True
            vFlag_pnEmploy = False
            cboSalaryType.SelectedValue = dr("AI_ID")
            txtPaymentTotal.Text = NVL(dr("PaymentPrice"), "")
            Z_Price1.z_Price = Val(NVL(dr("ReturnPrice"), ""))
            txtRemainder.Text = NVL(dr("Remainder"), "")
            txtTotalPrice.Text = NVL(dr("TotalPrice"), "")

            datStartDate.Text = NVL(dr("FromDate"), "")
            datTodate.Text = NVL(dr("ToDate"), "")
            txtDescInBijack.Text = NVL(dr("DescInBijack"), "")
            chkActiveCompute.Checked = NVL(dr("STATUS"), 0)

            Z_SH1.Enabled = False
            cboSalaryType.Enabled = False
            txtCode.Enabled = False
            txtCode.TabStop = False
        End If

    End Sub

    Private Sub EditAll(ByVal DR As DataRow)
        ' The row's item is shown with every employee's stored value for it in the people grid.
        setData(DR)
        ' dtPeople is bound to the grid, and CmdSave_Click later reads its row count.
        dtPeople = _clsSalaryConstant.SelListConstant(vSalary_Type, vSH_ID, DR("AI_ID"), "", "-1", Nothing)
        grdPeoples.DataSource = dtPeople
        pnlPeople.Visible = True
    End Sub

    ''' <summary>
    ''' Reset runs first so values from an earlier save on this shared row object do not carry into
    ''' this one. Any exception rolls back the "BT" transaction, shows the message and returns
    ''' False.
    ''' </summary>
    Private Function Save_Benifit() As Boolean

        Try
            E_Data.Begin_Transaction("BT")

            With _clsSalaryConstant.Row
                _clsSalaryConstant.Row.Reset()
                .ShId = vSH_ID
                .Fromdate = datStartDate.Text
                .DescInBijack = txtDescInBijack.Text
                ' A blank date pattern means no end date was entered, and it is stored as an empty
                ' string.
                If datTodate.Text.Contains("    /  /") Then
                    .Todate = ""
                Else
                    .Todate = datTodate.Text
                End If
                .AI_ID = cboSalaryType.SelectedValue
                ' IIf maps the checkbox to 1 or 0.
                .Status = IIf(chkActiveCompute.Checked, 1, 0)
                .Returnprice = Z_Price1.z_Price
                .Emp = Z_SH1.z_ID

                If vSalaryId > 0 Then
                    .Edit(vSalaryId)
                Else
                    .Insert()
                End If
                E_Data.Commit_Transaction("BT")
                Return True
            End With
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            E_Error.MDL_MsgBox("عملیات در ثبت با خطا مواجه شد." & vbCrLf & ex.Message, 0, "", 0)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Same steps as Save_Benifit, and for Debt items it also writes the total, paid and remaining
    ''' amounts. Val turns blank or non-numeric text into 0.
    ''' </summary>
    Private Function Save_Reduces() As Boolean

        Try
            E_Data.Begin_Transaction("BT")
            With _clsSalaryConstant.Row
                _clsSalaryConstant.Row.Reset()
                .ShId = vSH_ID
                .Fromdate = datStartDate.Text
                .DescInBijack = txtDescInBijack.Text
                If datTodate.Text.Contains("    /  /") Then
                    .Todate = ""
                Else
                    .Todate = datTodate.Text
                End If
                .AI_ID = cboSalaryType.SelectedValue
                .Status = IIf(chkActiveCompute.Checked, 1, 0)
                .Returnprice = Z_Price1.z_Price
                .Emp = Z_SH1.z_ID

                ' A null SystemType becomes -1, so that item is not treated as Debt.
                If NVL(cboSalaryType.SelectedDataRow("SystemType"), -1) = Common.NatureFields.Debt Then

                    .Totalprice = Val(txtTotalPrice.Text)
                    .Paymentprice = Val(txtPaymentTotal.Text)
                    .Remainder = Val(txtRemainder.Text)
                End If

                If vSalaryId > 0 Then
                    .Edit(vSalaryId)
                Else
                    .Insert()
                End If

                E_Data.Commit_Transaction("BT")
                Return True
            End With
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            E_Error.MDL_MsgBox("عملیات در ثبت با خطا مواجه شد." & vbCrLf & ex.Message, 0, "", 0)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Checks run in this order: item, employee, date range, non-zero amount, debt balance, start
    ''' date. The first failure reports the problem and exits without saving.
    ''' </summary>
    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click

        If cboSalaryType.SelectedValue = -1 Then
            E_Error.EmptyError(cboSalaryType, " نوع آیتم ", "")
            Exit Sub
        End If

        Dim Flag As Boolean = False

        If Z_SH1.z_Text = "" Then
            E_Error.EmptyError(Z_SH1, " پرسنل ", "")
            Exit Sub
        End If

        ' This is a string comparison, so the order is correct only when both dates use the same
        ' zero-padded layout.
        If Not datTodate.Text.Contains("    /  /") AndAlso datStartDate.Text > datTodate.Text Then
            E_Error.EmptyError(datStartDate, "تاریخ پایان کمتر از تاریخ شروع نمی تواند باشد", "")
            Exit Sub
        End If

        If Z_Price1.z_Price = 0 Then
            E_Error.EmptyError(Z_Price1, " مقدار ", "")

            Exit Sub
        End If

        If NVL(cboSalaryType.SelectedDataRow("SystemType"), -1) = Common.NatureFields.Debt Then

            ' Example: total 1,000,000 with 900,000 already paid; an installment of 150,000 gives
            ' -50,000 and is rejected, while 100,000 gives 0 and is accepted.
            If Val(txtTotalPrice.Text) - (Val(txtPaymentTotal.Text) + Val(Z_Price1.z_Price)) < 0 Then
                E_Error.EmptyError(Z_Price1, "مانده منفی می شود", "")
                Exit Sub
            End If
        End If

        If datStartDate.Text.Contains("    /  /") Then
            E_Error.EmptyError(datStartDate, " تاریخ شروع ", "")
            Exit Sub
        End If


        ' The save functions catch their own exceptions, so the wait indicator is always removed
        ' below.
        Call Mdl_Wait(Me, "سیستم در حال ثبت اطلاعات است.لطفاٌ کمی صبر کنید")

        ' Only Allowance and Deduction are handled; any other type leaves Flag False and nothing
        ' is saved.
        Select Case vSalary_Type
            Case Common.NatureFields.Allowance
                Flag = Save_Benifit()
            Case Common.NatureFields.Deduction

                Flag = Save_Reduces()

        End Select
        Call Mdl_Wait_Remove(Me)
        If Flag Then
            If ChBoxSequential.Checked = False Then
                E_Error.MDL_MsgBox("عملیات ثبت با موفقیت انجام شد.", 0, "", 0)
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            Else
                ' If the people list has more than one row, the form closes even when sequential
                ' entry is checked.
                If dtPeople IsNot Nothing AndAlso dtPeople.Rows.Count > 1 Then
                    E_Error.MDL_MsgBox("عملیات ثبت با موفقیت انجام شد.", 0, "", 0)
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Exit Sub
                Else
                    ' Sequential entry keeps the item and dates. setData(Nothing) then sets
                    ' vSalaryId again for the cleared employee, so the next entry is inserted
                    ' unless a stored record is found.
                    CleanForm()
                    setData(Nothing)
                    Z_SH1.Focus()

                    Exit Sub
                End If

            End If

        End If
    End Sub


    ''' <summary>
    ''' The item, dates, description and status are left as they are, so they carry over to the next
    ''' sequential entry.
    ''' </summary>
    Private Sub CleanForm()
        txtPaymentNumber.Text = ""
        txtPaymentTotal.Text = ""
        Z_Price1.Clear()
        txtRemainder.Text = ""
        txtTotalPrice.Text = ""
        txtCode.Text = ""
        Z_SH1.Clear()
    End Sub


    ''' <summary>
    ''' When the people panel is shown, a change must be confirmed. Setting the value back raises
    ''' this handler again, and it then exits at the equality check. An accepted change switches the
    ''' loan layout, drops dtPeople and reloads the fields through setData.
    ''' </summary>
    Private Sub cboSalaryType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSalaryType.SelectedIndexChanged
        If cboSalaryType.SelectedDataRow Is Nothing Then
            Exit Sub
        End If

        If cboSalaryType.SelectedValue <> -1 AndAlso pnlPeople.Visible AndAlso cboSalaryType.SelectedValue <> vSalaryFieldsType AndAlso E_Error.MDL_MsgBox("آیا جهت تغییر نوع مطمئن هستید؟" & vbCrLf & "توجه داشته باشید که با تغییر نوع اطلاعات تغییر یافته ثبت نخواهد شد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Exclamation_Msgbox, "هشدار", 0) <> MsgBoxResult.Yes Then
            cboSalaryType.SelectedValue = vSalaryFieldsType
            Exit Sub
        End If
        If pnlPeople.Visible AndAlso cboSalaryType.SelectedValue = vSalaryFieldsType Then
            Exit Sub
        End If
        If cboSalaryType.SelectedDataRow IsNot Nothing Then
            txtCode.Text = NVL(cboSalaryType.SelectedDataRow("CODE"), "")
        End If


        ' Debt items use installments, so the end date is cleared and disabled, and the amount
        ' caption changes both on the form and in the grid.
        If NVL(cboSalaryType.SelectedDataRow("SystemType"), -1) = Common.NatureFields.Debt Then
            If pnlLoan.Visible = False Then
                Me.Height = Me.Height + pnlLoan.Height
                pnlLoan.Visible = True
            End If
            lblPay.Text = "مبلغ قسط :"
            grdPeoples.Columns("ReturnPrice").Caption = "مبلغ قسط"
            datTodate.Text = ""
            datTodate.Enabled = False
            txtTotalPrice.Enabled = True

        Else
            txtTotalPrice.Enabled = True
            datTodate.Enabled = True
            If pnlLoan.Visible = True Then
                Me.Height = Me.Height - pnlLoan.Height
                pnlLoan.Visible = False
            End If
            lblPay.Text = "مقدار :"
            grdPeoples.Columns("ReturnPrice").Caption = "مقدار"
        End If
        vSalaryFieldsType = cboSalaryType.SelectedValue
        ' After this, the list row count no longer affects the sequential check in CmdSave_Click.
        dtPeople = Nothing
        setData(Nothing)
        setgrdColumn()
    End Sub


    ''' <summary>
    ''' Pressing Enter in the item combo moves the focus to the amount.
    ''' </summary>
    Private Sub txtReturnPrice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboSalaryType.KeyDown
        If e.KeyCode = Keys.Enter Then
            Z_Price1.Focus()
        End If
    End Sub

    Private Sub txtCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCode.KeyDown
        If vLoad = False Then Exit Sub

        If txtCode.Text.Trim = "" Then Exit Sub
        If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Enter Then
            ' The typed code is matched against the combo's own table. A match selects that item,
            ' which runs the change handler; no match selects -1.
            Dim drV() As DataRow = CType(cboSalaryType.DataSource, DataTable).Select("CODE=" & txtCode.Text.Trim)
            If drV.Length > 0 Then
                cboSalaryType.SelectedValue = drV(0)("ID")
            Else
                cboSalaryType.SelectedValue = -1
            End If
        End If
    End Sub


    ''' <summary>
    ''' Together with the handler below, this moves the focus from the employee to the item, and
    ''' from the amount to the save button.
    ''' </summary>
    Private Sub Z_Price1_Z_KeyLost(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Price1.Z_KeyLost
        CmdSave.Focus()
    End Sub

    Private Sub Z_SH1_Z_KeyLost(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_SH1.Z_KeyLost
        cboSalaryType.Focus()
    End Sub

End Class
