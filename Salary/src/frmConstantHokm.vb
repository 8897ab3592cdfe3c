' Edits the constants, benefits and deductions stored under domain items 42, 43 and 44, one per
' tab, together with the workday, insurance and tax settings of the type chosen in cboNezamType.
' The constructor fills the combos and grids, then setData loads the type's settings and the
' constants grid filtered by the chosen year. After loading, the combo and tab change handler
' reruns setData. New and Edit go through frmDefineDomains and the transactional Save_DomainItems
' overload, while Save writes every row of the current tab's grid plus the type record in one
' transaction. Both save paths share _clsRowBaseInfo and _clsRowBaseValue, which are reset before
' each use.
Imports RALVELIN
Public Class frmConstantHokm
    Private _clsRowDomItems As New clsDomItems.clsRow
    Private _clsRowDomainItems As New clsDomainItems.clsRow

    Private _clsRowBaseInfo As New clsBaseinfo.clsRow
    Private _clsBaseInfo As New clsBaseinfo

    Private _clsRowBaseValue As New clsBasevalue.clsRow
    Private _clsBaseValue As New clsBasevalue
    Private _clsEmployeetype As New clsEmployeetype
    Private _clsRowEmployeetype As New clsEmployeetype.clsRow

    ''' <summary>
    ''' Stays False until the constructor ends, so SelectedIndexChanged events raised while the
    ''' combos are filled and preset do not run setData early; the constructor calls setData once
    ''' itself.
    ''' </summary>
    Private isLoad As Boolean = False


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Dim _dt As New DataTable
        ' Each GetDomBaseInfo call takes a lookup number and a column list and replaces _dt; the
        ' year combo binds TITLE as both value and text, and setData splices that TITLE into its
        ' SQL as the year.
        _dt = _clsBaseInfo.GetDomBaseInfo(45, "  ID,TITLE")
        cboFinanceYear.Initialize(_dt, "TITLE", "TITLE", True, "")

        grdConstantHokm.Initialize2("شناسه:ID:1;کد:CODE:70;عنوان:TITLE:100;تاریخ شروع:From_Date:100;تاریخ پایان:To_Date:100;" & _
                                    "مقدار:VALUE:100", False)
        ' Only the dates and value of the constants grid become editable; SaveConstant reads these
        ' edited cells back from the grid's DataTable.
        grdConstantHokm.ReadOnly("From_Date") = False
        grdConstantHokm.ReadOnly("To_Date") = False
        grdConstantHokm.ReadOnly("VALUE") = False

        grdBenefits.Initialize2("شناسه:ID:1;کد:CODE:70;عنوان:TITLE:100;مقدار:VALUE:100:###,###,###,###:::1;" & _
                                    "تاریخ شروع:From_Date:100;تاریخ پایان:To_Date:100", False)

        grdReduces.Initialize2("شناسه:ID:1;کد:CODE:70;عنوان:TITLE:100;مقدار:VALUE:100:###,###,###,###:::1;" & _
                           "تاریخ شروع:From_Date:100;تاریخ پایان:To_Date:100", False)

        _dt = _clsBaseInfo.GetDomBaseInfo(14, " ID, Code,TITLE")
        cboNezamType.Initialize(_dt, "Code", "TITLE", False, "")
        ' Presets the first type so setData has a selection; the lookup must return at least one
        ' row, since Rows(0) is read.
        cboNezamType.SelectedValue = _dt.Rows(0)("Code")

        _dt = _clsBaseInfo.GetDomBaseInfo(47, "  ID,TITLE")
        cboWorkdayType.Initialize(_dt, "ID", "TITLE", True, "")
        setData()
        isLoad = True
    End Sub
    ''' <summary>
    ''' Inserts a new item under the current tab's domain item from a blank frmDefineDomains dialog.
    ''' The grid is refreshed whether or not the save succeeded, and the refresh uses selBaseValue
    ''' filtered only by DOMI_ID, so setData's year and type filters apply again only when setData
    ''' next runs.
    ''' </summary>
    Private Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        Dim _frm As New frmDefineDomains(Nothing, "DOMITEM", 42)
        Select Case Tab.SelectedTab.Name
            Case "TabPConstantHokm"
                _frm.Text = " تعریف ثوابت حکمی "
                If _frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Me.Save_DomainItems(_frm, -1, -1, 42, RALVELIN.BaseClass.Common.TypeMode.Insert)
                    grdConstantHokm.DataSource = _clsBaseValue.selBaseValue(" DOMI_ID=" & 42, " * ")
                End If

            Case "TabPBenefit"
                _frm.Text = " تعریف ثوابت مزایا "
                If _frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Me.Save_DomainItems(_frm, -1, -1, 43, RALVELIN.BaseClass.Common.TypeMode.Insert)
                    grdBenefits.DataSource = _clsBaseValue.selBaseValue(" DOMI_ID=" & 43, " * ")
                End If

            Case "TabPReduce"
                _frm.Text = " تعریف ثوابت کسور "
                If _frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Me.Save_DomainItems(_frm, -1, -1, 44, RALVELIN.BaseClass.Common.TypeMode.Insert)
                    grdReduces.DataSource = _clsBaseValue.selBaseValue(" DOMI_ID=" & 44, " * ")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Nothing happens when no type is selected. Otherwise the type's settings are looked up by
    ''' Code, with -1, 0 and unchecked boxes when no row matches, and then the constants grid is
    ''' rebound whichever tab is showing.
    ''' </summary>
    Private Sub setData()
        Dim vstrFill As String = ""
        If cboNezamType.SelectedIndex = -1 Then
            Exit Sub
        End If
        Dim dt As DataTable = _clsEmployeetype.Row.Select(" Code=" & cboNezamType.SelectedDataRow("Code"), "*", "")
        If dt.Rows.Count > 0 Then
            cboWorkdayType.SelectedValue = dt.Rows(0)("TypeWorkDay")
            txtNumWorkday.Text = dt.Rows(0)("Num_WorkDay")
            ' Flags are stored as 1 or 0; any value other than 1 leaves the box unchecked.
            chBoxInsuranceStatus.Checked = IIf(dt.Rows(0)("InsuranceStatus") = 1, True, False)
            chBoxTax.Checked = IIf(dt.Rows(0)("TaxStatus") = 1, True, False)
        Else
            cboWorkdayType.SelectedValue = -1
            txtNumWorkday.Text = "0"
            chBoxInsuranceStatus.Checked = False
            chBoxTax.Checked = False
        End If

        ' Index 0 gives no year filter (1=1). Otherwise a row passes if its start year is at or
        ' before the chosen year and its end year at or after it, and a null or blank masked date
        ' counts as the year itself. For example, with year 1400, From_Date '1399/05/01' gives
        ' 1399 <= 1400 and an empty To_Date gives 1400 >= 1400, so the row is kept.
        If cboFinanceYear.SelectedIndex > 0 Then
            Dim vFinancial As String = cboFinanceYear.SelectedDataRow("TITLE")
            vstrFill = " Case isnull(From_Date,'') When '' then " & vFinancial & " When '    /  /' then " & vFinancial & _
                " else left(From_Date,4) end <=" & vFinancial

            vstrFill &= " AND Case isnull(To_Date,'') When '' then " & vFinancial & " When '    /  /' then " & vFinancial & _
                       " else left(To_Date,4) end >=" & vFinancial
        Else
            vstrFill = " 1=1 "
        End If

        ' The last clause treats AF.Employee_Nezam as a bit mask. With selected code 4, a value of
        ' 6 passes because 6 & 4 = 4, and a value of 3 does not because 3 & 4 = 0.
        grdConstantHokm.DataSource = _clsBaseValue.selConstantHokm(" AND  BV.DOMI_ID=" & 42, cboNezamType.SelectedDataRow("CODE"), RALVELIN.BaseClass.Common.NatureFields.Code, vstrFill & " and AF.Employee_Nezam & " & cboNezamType.SelectedValue & " =" & cboNezamType.SelectedValue)


    End Sub
    ''' <summary>
    ''' Wraps the field-level overload in transaction BT, taking code, title, value and dates from
    ''' the dialog and the selected type's ID. The inner overload reports its own errors and returns
    ''' False, which leads to the rollback here.
    ''' </summary>
    Private Function Save_DomainItems(ByVal _frm As frmDefineDomains, ByVal vID As Long, ByVal vBV_ID As Long, ByVal vDomiId As Long, ByVal vMode As RALVELIN.BaseClass.Common.TypeMode) As Boolean
        E_Data.Begin_Transaction("BT")
        If Me.Save_DomainItems(_frm.txtCodeItem.Text, _frm.txtTitleItems.Text, _frm.txtValue.Text, _frm.txtFromDate.Text, _frm.txtToDate.Text, cboNezamType.SelectedDataRow("ID"), vID, vBV_ID, vDomiId, vMode) Then
            E_Data.Commit_Transaction("BT")
            Return True
        Else
            E_Data.RollBack_Transaction()
            Return False
        End If

    End Function
    ''' <summary>
    ''' Writes one item as a base-info row under domain 5 with the given domain item, plus its
    ''' base-value row. It opens no transaction itself, so callers do. Any exception is shown to the
    ''' user and returned as False rather than rethrown.
    ''' </summary>
    Friend Function Save_DomainItems(ByVal CodeItem As String, ByVal TitleItems As String, _
                                     ByVal vValue As String, ByVal FromDate As String, ByVal ToDate As String, _
                                     ByVal vTypeEmploee As Long, _
                                     ByVal vID As Long, ByVal vBV_ID As Long, ByVal vDomiId As Long, _
                                     ByVal vMode As RALVELIN.BaseClass.Common.TypeMode) As Boolean


        _clsRowBaseInfo.Reset()
        _clsRowBaseInfo.DomId = 5
        _clsRowBaseInfo.DomiId = vDomiId
        _clsRowBaseInfo.biId = vTypeEmploee
        _clsRowBaseInfo.Code = CodeItem
        _clsRowBaseInfo.Title = TitleItems


        _clsRowBaseValue.Reset()

        Try
            If vMode = RALVELIN.BaseClass.Common.TypeMode.Insert Then
                ' Insert returns the new base-info key, which links the base-value row, so the
                ' base-info insert must come first.
                Dim PBiId As Long = _clsRowBaseInfo.Insert

                _clsRowBaseValue.BsiId = PBiId
                _clsRowBaseValue.Value = vValue

                _clsRowBaseValue.FromDate = FromDate
                _clsRowBaseValue.ToDate = ToDate

                _clsRowBaseValue.Insert()
            Else

                ' In update mode vID selects the base-info row and vBV_ID the base-value row;
                ' callers pass -1 for both only with Insert.
                _clsRowBaseInfo.Edit(vID)
                _clsRowBaseValue.Value = vValue
                _clsRowBaseValue.FromDate = FromDate
                _clsRowBaseValue.ToDate = ToDate

                _clsRowBaseValue.Edit(vBV_ID)

            End If

            Return True

        Catch ex As Exception
            MessageBox.Show("عملیات ثبت با خطا مواجه شد" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' One handler serves the year combo, the type combo and the tab control, so changing any of
    ''' them reloads the data once isLoad is set.
    ''' </summary>
    Private Sub cboFinanceYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFinanceYear.SelectedIndexChanged, cboNezamType.SelectedIndexChanged, Tab.SelectedIndexChanged
        If Not isLoad Then Exit Sub
        setData()


    End Sub
    ''' <summary>
    ''' Edits the current row of the visible tab's grid, so a row must be selected because its ID
    ''' and BV_ID are read. After OK the grid is rebound from selBaseValue by that tab's DOMI_ID.
    ''' </summary>
    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        Select Case Tab.SelectedTab.Name
            Case "TabPConstantHokm"
                Dim _frm As New frmDefineDomains(grdConstantHokm.CurrentDataRow, "DOMITEM", 42)
                _frm.Text = " اصلاح ثوابت حکمی "
                If _frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Me.Save_DomainItems(_frm, grdConstantHokm.CurrentDataRow("ID"), grdConstantHokm.CurrentDataRow("BV_ID"), 42, RALVELIN.BaseClass.Common.TypeMode.Update)
                    grdConstantHokm.DataSource = _clsBaseValue.selBaseValue(" DOMI_ID=" & 42, " * ")
                End If
            Case "TabPBenefit"
                Dim _frm As New frmDefineDomains(grdBenefits.CurrentDataRow, "DOMITEM", 42)
                _frm.Text = " اصلاح ثوابت مزایا "
                If _frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Me.Save_DomainItems(_frm, grdBenefits.CurrentDataRow("ID"), grdBenefits.CurrentDataRow("BV_ID"), 43, RALVELIN.BaseClass.Common.TypeMode.Update)
                    grdBenefits.DataSource = _clsBaseValue.selBaseValue(" DOMI_ID=" & 43, " * ")
                End If

            Case "TabPReduce"
                Dim _frm As New frmDefineDomains(grdReduces.CurrentDataRow, "DOMITEM", 42)
                _frm.Text = " اصلاح ثوابت کسور "
                If _frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    Me.Save_DomainItems(_frm, grdReduces.CurrentDataRow("ID"), grdReduces.CurrentDataRow("BV_ID"), 44, RALVELIN.BaseClass.Common.TypeMode.Update)
                    grdReduces.DataSource = _clsBaseValue.selBaseValue(" DOMI_ID=" & 44, " * ")
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Saves the current tab's grid and the selected type's settings in transaction BT. A failure
    ''' rolls back everything, including rows already written in this pass.
    ''' </summary>
    Private Function SaveConstant(ByVal TypeCostant As RALVELIN.BaseClass.Common.DomBaseInfoPersonely) As Boolean
        E_Data.Begin_Transaction("BT")
        Try
            ' The grid of the saved tab; the benefit and reduction grids hold no table until New or Edit fills them.
            Dim grdTab As RALVELINDataGridView = If(TypeCostant = RALVELIN.BaseClass.Common.DomBaseInfoPersonely.ConstantBenefit, grdBenefits, If(TypeCostant = RALVELIN.BaseClass.Common.DomBaseInfoPersonely.ConstantReduce, grdReduces, grdConstantHokm))
            For Each themRow As DataRow In If(CType(grdTab.DataSource, DataTable), New DataTable).Rows


                ' A row without an ID is new. It is inserted with AF_ID as its code and the
                ' current type's ID, and a False result aborts the whole save. Rows with an ID get
                ' only their value and dates rewritten through BV_ID, leaving code and title
                ' unchanged.
                If IsDBNull(themRow("ID")) Then

                    If Not Me.Save_DomainItems(themRow("AF_ID"), themRow("TITLE") _
                                        , RALVELIN.BaseClass.Common.NVL(themRow("Value"), 0), _
                                         RALVELIN.BaseClass.Common.NVL(themRow("From_Date"), ""), _
                                        RALVELIN.BaseClass.Common.NVL(themRow("To_Date"), ""), cboNezamType.SelectedDataRow("ID"), -1, -1, TypeCostant, RALVELIN.BaseClass.Common.TypeMode.Insert) Then
                        E_Data.RollBack_Transaction()
                        Return False
                    End If


                Else

                    _clsRowBaseValue.Reset()
                    ' NVL supplies 0 for a missing value and an empty string for missing dates,
                    ' the same defaults the insert path passes.
                    _clsRowBaseValue.Value = RALVELIN.BaseClass.Common.NVL(themRow("Value"), 0)
                    _clsRowBaseValue.FromDate = RALVELIN.BaseClass.Common.NVL(themRow("From_Date"), "")
                    _clsRowBaseValue.ToDate = RALVELIN.BaseClass.Common.NVL(themRow("To_Date"), "")

                    _clsRowBaseValue.Edit(themRow("BV_ID"))
                End If


            Next

            _clsRowEmployeetype.Reset()
            _clsRowEmployeetype.Typeworkday = cboWorkdayType.SelectedValue
            _clsRowEmployeetype.NumWorkday = RALVELIN.BaseClass.Common.NVL(txtNumWorkday.Text, 0)

            _clsRowEmployeetype.Insurancestatus = IIf(chBoxInsuranceStatus.Checked, 1, 0)
            _clsRowEmployeetype.Taxstatus = IIf(chBoxTax.Checked, 1, 0)

            ' The type record is keyed by BInfo_ID. It is inserted with its ID and code when
            ' absent and edited otherwise, so saving twice does not add a second record.
            Dim dt As DataTable = _clsEmployeetype.Row.Select(" BInfo_ID=" & cboNezamType.SelectedDataRow("ID"), "*", "")
            If dt.Rows.Count = 0 Then
                _clsRowEmployeetype.BinfoId = cboNezamType.SelectedDataRow("ID")
                _clsRowEmployeetype.Code = cboNezamType.SelectedDataRow("Code")
                _clsRowEmployeetype.Insert()
            Else
                _clsRowEmployeetype.Edit(" BInfo_ID =" & cboNezamType.SelectedDataRow("ID"))
                _clsRowEmployeetype.Code = cboNezamType.SelectedDataRow("Code")

            End If
            E_Data.Commit_Transaction("BT")
            ' Reloaded so that the rows just added carry their IDs and a second save edits them.
            setData()
            MessageBox.Show(" ثبت با موفقیت انجام شد ")
            Return True
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            MessageBox.Show("عملیات ثبت با خطا مواجه شد" & vbCrLf & ex.Message)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Rejects an empty or literal 0 workday count before saving. The tab name picks 42, 43 or 44,
    ''' which SaveConstant receives as its DomBaseInfoPersonely value and passes on as DomiId for
    ''' new rows.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtNumWorkday.Text.Trim = "" Or txtNumWorkday.Text.Trim = "0" Then
            MessageBox.Show(" تعداد کارکرد نامعتبر است ")
            txtNumWorkday.Focus()
            Exit Sub
        End If
        Select Case Tab.SelectedTab.Name
            Case "TabPConstantHokm"
                SaveConstant(42)
            Case "TabPBenefit"

                SaveConstant(43)

            Case "TabPReduce"
                SaveConstant(44)

        End Select
    End Sub
End Class
