' Lists salary field definitions for one system type and lets the user add, edit or delete them.
' Comb_List picks that system type from one of two combo boxes, depending on the active tab, and
' is read again by listing, saving and deletion, so the active tab decides which category each
' action touches. Saving copies the frmAddFields dialog values into the shared _clsAllFieldsInfo
' row. It then writes the row and a matching column change through _clsBasePeople inside one named
' transaction. Deletion is refused while the field holds data or appears in another field's
' formula.
Imports RALVELIN
Imports RALVELIN.BaseClass.Common
Public Class frmListFields
    Dim _clsRowAllFieldsInfo As New clsAllFieldsInfo.clsRow
    Dim _clsAllFieldsInfo As New clsAllFieldsInfo
    Dim _clsDomItems As New clsDomItems
    Dim _clsBasePeople As New clsBasePeople
    Dim _clsPeople As New clsPeople
    Dim isLoad As Boolean = False
    Sub New()
        InitializeComponent()
        ' Each semicolon-separated entry pairs a caption with a column name and a width; the last
        ' entry also carries a number format for the sort column.
        grdlistFields.Initialize2("ردیف:ROW:50;کد:Code:70;نام لاتین:Field_Eng_Name:100;نام فیلد:Field_Frs_Name:150;الویت اجرا:Calculate_Sort:90:###,###,###,###::::1", False)
        cboFieldSystemType.Initialize(_clsDomItems.GetDomains(1, "ID, TITLE"), "ID", "TITLE", False, "")
        ' The defaults are set before setData runs, so the first load lists Debit fields on the
        ' first tab and Personalitem fields on the second.
        cboFieldSystemType.SelectedValue = NatureFields.Debit
        cboFieldSystemType2.Initialize(_clsDomItems.GetDomains(2, "ID, TITLE"), "ID", "TITLE", False, "")
        cboFieldSystemType2.SelectedValue = NatureFields.Personalitem
        setData()
        isLoad = True
    End Sub
    Private Sub setData()
        ' The single value from Comb_List is concatenated into an IN clause; a selected value of 3
        ' gives the filter " SystemType in(3)  ".
        grdlistFields.DataSource = _clsRowAllFieldsInfo.Select(" SystemType in(" & Comb_List() & ")  ", " * ", "")
        grdlistFields.Refresh()
    End Sub
    Private Function Comb_List()
        ' The first tab reads the first combo, the second tab reads the second, and any other tab
        ' falls back to the first. No return type is declared, so the value comes back as Object.
        Select Case List_Tab.SelectedTab.Name
            Case TabPage1.Name : Return cboFieldSystemType.SelectedValue
            Case TabPage2.Name : Return cboFieldSystemType2.SelectedValue
            Case Else : Return cboFieldSystemType.SelectedValue
        End Select
    End Function

    Private Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click

        ' Add passes no row; SaveAllFields gets -1 as the ID, which is only read in edit mode.
        Dim _frm As New frmAddFields(TypeMode.Add, Comb_List(), Nothing)
        If (_frm.ShowDialog() = DialogResult.OK) Then
            SaveAllFields(_frm, -1, TypeMode.Add)
        End If

    End Sub
    Private Sub CmdEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CmdEdit.Click
        Dim _frm As New frmAddFields(TypeMode.edit, Comb_List(), grdlistFields.CurrentDataRow)
        If (_frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            ' Relies on a current grid row; its ID column identifies the record that Edit
            ' overwrites.
            SaveAllFields(_frm, grdlistFields.CurrentDataRow("ID"), TypeMode.edit)
        End If
    End Sub
    Private Function SaveAllFields(ByVal _frm As frmAddFields, ByVal aIDFields As Long, ByVal vMode As TypeMode) As Boolean
        Try
            ' Every write from here to Commit shares the "BT" transaction, so any exception rolls
            ' back both the row and the column change.
            MdlsDataBank.E_Data.Begin_Transaction("BT")

            ' _clsAllFieldsInfo lives for the whole form, so Reset clears values left by an
            ' earlier save before the new ones are copied in.
            _clsAllFieldsInfo.Row.Reset()
            _clsAllFieldsInfo.Row.FieldEngName = _frm.txtEngName.Text
            _clsAllFieldsInfo.Row.FieldFrsName = _frm.txtFrsName.Text
            _clsAllFieldsInfo.Row.Code = Val(_frm.txtCode.Text)
            _clsAllFieldsInfo.Row.CalculateSort = Val(_frm.txtSort.Text)
            _clsAllFieldsInfo.Row.Systemtype = Comb_List()
            _clsAllFieldsInfo.Row.FieldType = _frm.cboFieldType.SelectedValue
            If _frm.cboFieldType.SelectedValue = FieldType.FieldDomain Then
                ' DomId and DomiId are filled only for domain-typed fields; other field types keep
                ' the values left by Reset.
                _clsAllFieldsInfo.Row.DomId = 5
                _clsAllFieldsInfo.Row.DomiId = _frm.cboDomainTypes.SelectedValue
            End If
            ' The wait message is removed on both exits: in the Catch block and after the Try
            ' block.
            MdlsPoblic.Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
            _clsAllFieldsInfo.Row.HasFormula = IIf(_frm.chBoxHas_Formula.Checked = True, 1, 0)
            _clsAllFieldsInfo.Row.DoConstant = IIf(_frm.chBoxConstantZarayeb.Checked = True, 1, 0)
            ' Single quotes are doubled, so a'b is stored as a''b for use inside a quoted literal.
            _clsAllFieldsInfo.Row.Formulatext = _frm.txtFormula.Text.Trim.Replace("'", "''")
            _clsAllFieldsInfo.Row.Fromdate = MdlsPoblic.MDL_Null_Load(_frm.txtFromDate.Text)
            ' A date box showing only its mask "    /  /" counts as empty before the null
            ' conversion.
            _clsAllFieldsInfo.Row.Todate = MdlsPoblic.MDL_Null_Load(IIf(_frm.txtToDate.Text = "    /  /", "", _frm.txtToDate.Text))
            _clsAllFieldsInfo.Row.ShowSort = NVL(_frm.txtShow_Sort.Text, 0)
            _clsAllFieldsInfo.Row.Has_Print = IIf(_frm.chBoxHas_Print.Checked = True, 1, 0)

            ' Only these two groups of system types insert or edit a row. For any other value
            ' nothing is written, yet the transaction still commits and True is returned.
            Select Case Comb_List()
                Case NatureFields.Personalitem, NatureFields.PersonalItemInv, NatureFields.FlexibleItem, NatureFields.FlexibleItemInv, NatureFields.FlexibleItemHour
                    _clsAllFieldsInfo.Row.Domajazi = IIf(_frm.chBoxDoMajazi.Checked = True, 1, 0)
                    _clsAllFieldsInfo.Row.Dosaver = IIf(_frm.chBoxDoSaver.Checked = True, 1, 0)
                    _clsAllFieldsInfo.Row.NotShow = IIf(_frm.chBoxShow.Checked = True, 1, 0)
                    _clsAllFieldsInfo.Row.Dokarfarma = IIf(_frm.chBoxDoKarfarma.Checked = True, 1, 0)
                    _clsAllFieldsInfo.Row.AccCodeBed = NVL(_frm.txtAccCodeBed.z_ID, "")
                    _clsAllFieldsInfo.Row.AccCodeBes = NVL(_frm.txtAccCodeBes.z_ID, "")
                    _clsAllFieldsInfo.Row.AccDescBed = NVL(_frm.txtDescBed.Text, "")
                    _clsAllFieldsInfo.Row.AccDescBes = NVL(_frm.txtDescBes.Text, "")
                    ' If neither radio button is checked, CalculationType keeps its value from
                    ' Reset.
                    If (_frm.rdComputeMonthly.Checked) Then
                        _clsAllFieldsInfo.Row.CalculationType = 23
                    ElseIf _frm.rdComputePayOut.Checked Then
                        _clsAllFieldsInfo.Row.CalculationType = 25
                    End If
                    _clsAllFieldsInfo.Row.EmployeeNezam = 0
                    _clsAllFieldsInfo.Row.IncludeInsurance = 0
                    _clsAllFieldsInfo.Row.IncludeTax = 0
                    ' Each of the three totals adds up the NezamCode of every grid row whose flag
                    ' is set. Checked rows with codes 1 and 4 give a total of 5.
                    For Each T As DataRow In CType(_frm.grdNezam.DataSource, DataTable).Rows
                        _clsAllFieldsInfo.Row.EmployeeNezam += IIf(T.Item("Employee_Nezam") = True, T.Item("NezamCode"), 0)
                        _clsAllFieldsInfo.Row.IncludeInsurance += IIf(T.Item("Include_Insurance") = True, T.Item("NezamCode"), 0)
                        _clsAllFieldsInfo.Row.IncludeTax += IIf(T.Item("Include_Tax") = True, T.Item("NezamCode"), 0)
                    Next
                    If vMode = TypeMode.Add Then
                        _clsAllFieldsInfo.Row.Insert()
                        ' Add inserts the definition and then adds a column named after the
                        ' English name; edit updates the definition and changes that column's
                        ' type.
                        _clsBasePeople.AlterColumn(_frm.txtEngName.Text, _frm.cboFieldType.SelectedValue, DomTypeFields.Code)
                    ElseIf vMode = TypeMode.edit Then
                        _clsAllFieldsInfo.Row.Edit(aIDFields)
                        _clsBasePeople.AlterFieldType(_frm.txtEngName.Text, _frm.cboFieldType.SelectedValue, DomTypeFields.Code)
                    End If
                Case NatureFields.Credit, NatureFields.Debit
                    Dim _Nezam As Long
                    ' _Nezam starts at 0, the default for Long, and sums the Code of every
                    ' selected employee row.
                    For Each T As DataRow In _frm.chLBoxEmployee.SelectedDataTable.Rows
                        _Nezam += T.Item("Code")
                    Next
                    _clsAllFieldsInfo.Row.EmployeeNezam = _Nezam
                    If vMode = TypeMode.Add Then
                        ' The value returned by Insert serves as the new field's ID for the domain
                        ' items created below.
                        Dim _NewFiledId = _clsAllFieldsInfo.Row.Insert
                        _clsBasePeople.AlterColumn(_frm.txtEngName.Text, _frm.cboFieldType.SelectedValue, DomTypeFields.DomainItem)
                        Dim _frmC As New frmConstantHokm
                        For Each T As DataRow In _frm.chLBoxEmployee.SelectedDataTable.Rows
                            ' One domain item is saved per selected employee row, using the raw
                            ' to-date text rather than the normalized Todate value above.
                            _frmC.Save_DomainItems(_NewFiledId, _frm.txtFrsName.Text, "0", _frm.txtFromDate.Text, _frm.txtToDate.Text, T.Item("ID"), -1, -1, 42, TypeMode.Add)
                        Next
                    ElseIf vMode = TypeMode.edit Then
                        _clsAllFieldsInfo.Row.Edit(aIDFields)
                        _clsBasePeople.AlterFieldType(_frm.txtEngName.Text, _frm.cboFieldType.SelectedValue, DomTypeFields.DomainItem)

                    End If
            End Select

            MdlsDataBank.E_Data.Commit_Transaction("BT")

        Catch ex As Exception
            MdlsDataBank.E_Data.RollBack_Transaction()
            Windows.Forms.MessageBox.Show("عملیات در ثبت با خطا مواجه شد." & vbCrLf & ex.Message)
            MdlsPoblic.Mdl_Wait_Remove(Me)
            Return False
        End Try
        MdlsPoblic.Mdl_Wait_Remove(Me)
        ' Callers only reach this point after the dialog returned OK, so each successful save
        ' reloads the grid.
        If _frm.DialogResult = Windows.Forms.DialogResult.OK Then
            setData()
        End If
        Return True
    End Function
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If MdlsPoblic.E_Error.MDL_MsgBox("آیا مطمئن به حذف فیلد<<" & grdlistFields.CurrentDataRow("Field_Eng_Name") & "=" & grdlistFields.CurrentDataRow("Field_Frs_Name") & ">>" & "  هستید؟ ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Yes_No, Me.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1) = MsgBoxResult.Yes Then
            ' The checks run in order: first stored data, then formula use, then removal of the
            ' people property; any failing check stops the delete.
            If _clsBasePeople.ControlEntityData(grdlistFields.CurrentDataRow("Field_Eng_Name"), grdlistFields.CurrentDataRow("Field_Type"), Comb_List()) Then
                MdlsPoblic.E_Error.MDL_MsgBox("کاربر گرامی : این فیلد دارای اطلاعات می باشد، مجاز به حذف نمی باشید", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Ok_Only, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1)
            Else
                Dim _strErrors As String = ""
                ' After the call, _strErrors is shown as the names of the fields whose formulas
                ' use this field.
                If _clsAllFieldsInfo.ControlFormulaFields(grdlistFields.CurrentDataRow("Field_Eng_Name"), _strErrors) Then
                    MdlsPoblic.E_Error.MDL_MsgBox("کاربر گرامی : این فیلد در فرمول فیلد<<" & _strErrors & ">> استفاده شده است " & vbCrLf & " مجاز به حذف نمی باشید ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Ok_Only, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1)
                Else
                    ' The people-side property is removed first. If that fails, the method exits
                    ' and the definition row is kept; neither step runs inside a transaction.
                    If _clsPeople.DelFieldPeopleProp(grdlistFields.CurrentDataRow("Field_Eng_Name"), Comb_List) = False Then
                        MdlsPoblic.E_Error.MDL_MsgBox("عملیات حذف فیلد با خطا مواجه شد", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Ok_Only, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1)
                        Exit Sub
                    End If
                    ' The row is deleted by the ID concatenated from the current grid row, then
                    ' the list is reloaded.
                    _clsAllFieldsInfo.Row.Delete(" ID=" & grdlistFields.CurrentDataRow("ID"))
                    setData()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Both combo boxes share this handler, but setData always filters by the combo on the active
    ''' tab.
    ''' </summary>
    Private Sub cboFieldSystemType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFieldSystemType.SelectedIndexChanged, cboFieldSystemType2.SelectedIndexChanged
        setData()
    End Sub

    Private Sub List_Tab_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles List_Tab.SelectedIndexChanged
        ' Switching to either known tab reloads the grid with that tab's combo value; other tab
        ' names do nothing.
        Select Case List_Tab.SelectedTab.Name
            Case TabPage1.Name : setData()
            Case TabPage2.Name : setData()
        End Select

    End Sub

End Class
