' Lets a user define or edit one salary or personnel field: its names, code, sort order, formula,
' accounting codes and the payment systems it applies to. The constructor fills the lookups and a
' list of existing fields, then uses the field kind to set defaults, the window title and which
' panels are visible. It then builds the payment-system grid, and in Update mode it copies the
' given row into the controls through setData. Double-clicking a listed field appends its Latin
' name to the formula, and Save only sets DialogResult once a Latin name is present.
Imports Janus.Windows.GridEX
Imports RALVELIN.BaseClass

Public Class frmAddFields
    ''' <summary>
    ''' Kinds of field the form can edit; the constant variants use 21 and 22 rather than continuing
    ''' the 1 to 5 sequence.
    ''' </summary>
    Enum FieldsType
        PREFields = 1
        MAZFields = 2
        BNFFields = 3
        RDCFields = 4
        VamFields = 5
        ConstBNFFields = 21
        ConstRDCFields = 22
    End Enum
    Private _clsRowAllFieldsInfo As New clsAllFieldsInfo.clsRow
    Private _clsAllFieldsInfo As New clsAllFieldsInfo
    Private _clsDomItems As New clsDomItems
    Private _clsBaseinfo As New clsBaseinfo
    Private _clsBasePeople As New clsBasePeople

    ''' <summary>
    ''' Starts as 0, which matches no enum member, and is set once in the constructor; setData and
    ''' the grid setup branch on it.
    ''' </summary>
    Private _vFieldType As FieldsType = 0

    Public Sub New(ByVal vMode As Common.TypeMode, ByVal vFieldType As FieldsType, ByVal vdr As DataRow)
        InitializeComponent()
        ' The top is fixed here, and frmAddFields_SizeChanged keeps the height at form height
        ' minus 500.
        GroupBox3.Top = 400

        cboFieldType.Initialize(_clsDomItems.GetDomains(3, "ID, TITLE"), "ID", "TITLE", False, "")

        cboDomainTypes.Initialize(_clsDomItems.GetDomains(5, "ID,  TITLE"), "ID", "TITLE", False, "")

        _vFieldType = vFieldType
        Dim dt As New DataTable
        dt = _clsBaseinfo.GetDomBaseInfo(14, " * ")
        ' Adds a Boolean SELECTED column so the checked list has a column to bind its check state
        ' to; every row starts unchecked.
        dt.Columns.Add("SELECTED", GetType(Boolean))
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("SELECTED") = False
        Next
        chLBoxEmployee.Initialize(dt, "Code", "TITLE", "SELECTED")

        Dim lID As Int64 = 0

        ' The next free ID is one past the current maximum, and it feeds both the generated Latin
        ' name and the code box.
        lID = _clsAllFieldsInfo.MaxID + 1
        Call Grid_Show()

        Select Case vFieldType
            Case FieldsType.PREFields
                ' Pads the ID into a ten-character name: for lID = 42, "PER0000000".Substring(0,
                ' 8) gives "PER00000", and adding "42" gives "PER0000042". The length stays at ten
                ' only while the ID has at most seven digits.
                txtEngName.Text = "PER0000000".Substring(0, 10 - Len(lID.ToString)) & lID.ToString
                txtCode.Text = lID
                Me.Text = "تعریف فیلدهای سایر مشخصات پرسنلی"
                pnlSalary.Hide()
                grpPEO.Show()

            Case FieldsType.MAZFields
                txtEngName.Text = "MAZ0000000".Substring(0, 10 - Len(lID.ToString)) & lID.ToString
                txtCode.Text = lID
                Me.Text = "تعریف فیلدهای مزایای پرسنلی"
                chBoxConstantZarayeb.Visible = True
                chBoxConstantZarayeb.Text = "ضرایب حکمی"
                pnlSalary.Hide()
                grpPEO.Show()
            Case FieldsType.BNFFields
                txtEngName.Text = "BNF0000000".Substring(0, 10 - Len(lID.ToString)) & lID.ToString
                txtCode.Text = lID
                Me.Text = "تعریف فیلدهای مزایای فرمولی حقوقی"
                chBoxConstantZarayeb.Visible = True
                chBoxConstantZarayeb.Text = "ضرایب مزایا"
                pnlSalary.Show()
                grpPEO.Hide()
                grpReduce.Hide()
            Case FieldsType.ConstBNFFields
                txtEngName.Text = "BNF0000000".Substring(0, 10 - Len(lID.ToString)) & lID.ToString
                txtCode.Text = lID
                Me.Text = "تعریف فیلدهای مزایای ثابت حقوقی"
                ' For constant kinds, the calculation sort is fixed at 1 and locked.
                txtSort.Text = 1
                txtSort.Enabled = False
                pnlSalary.Show()
                grpPEO.Hide()
                grpReduce.Hide()
            Case FieldsType.RDCFields
                txtEngName.Text = "RDC0000000".Substring(0, 10 - Len(lID.ToString)) & lID.ToString
                txtCode.Text = lID
                Me.Text = "تعریف فیلدهای کسور فرمولی حقوقی"
                chBoxConstantZarayeb.Visible = True
                chBoxConstantZarayeb.Text = "ضرایب کسور"
                pnlSalary.Show()
                grpPEO.Hide()
                grpReduce.Show()
            Case FieldsType.ConstRDCFields
                txtEngName.Text = "RDC0000000".Substring(0, 10 - Len(lID.ToString)) & lID.ToString
                txtCode.Text = lID
                Me.Text = "تعریف فیلدهای کسور ثابت حقوقی"
                txtSort.Text = 1
                txtSort.Enabled = False
                pnlSalary.Show()
                grpPEO.Hide()
                grpReduce.Show()
            Case FieldsType.VamFields
                ' Loan fields reuse the RDC prefix and keep the reduction group hidden.
                txtEngName.Text = "RDC0000000".Substring(0, 10 - Len(lID.ToString)) & lID.ToString
                txtCode.Text = lID
                Me.Text = "تعریف فیلدهای وام های حقوقی"
                txtSort.Text = 1
                txtSort.Enabled = False
                pnlSalary.Show()
                grpPEO.Hide()
                grpReduce.Hide()

        End Select
        ' Benefit kinds get editable insurance and tax checkbox columns next to the payment-system
        ' column, while reduction and loan kinds show only the payment-system column.
        If _vFieldType = FieldsType.BNFFields Or _vFieldType = FieldsType.ConstBNFFields Then
            grdNezam.Initialize2("عنوان نظام:NezamName:70;نظام پرداختی:Employee_Nezam:70::CheckBox;مشمول بیمه:Include_Insurance:80::CheckBox;مشمول مالیات:Include_Tax:80::CheckBox", False)
            grdNezam.Grid.AllowEdit = InheritableBoolean.True
            If vdr Is Nothing Then
                ' With no row, -1 is passed as the ID to GetInclude.
                grdNezam.DataSource = CreateDtNezam(-1)
            Else
                grdNezam.DataSource = CreateDtNezam(NVL(vdr.Item("ID"), -1))
            End If
            grdNezam.ReadOnly("Employee_Nezam") = False
            grdNezam.ReadOnly("Include_Insurance") = False
            grdNezam.ReadOnly("Include_Tax") = False
        ElseIf _vFieldType = FieldsType.RDCFields Or _vFieldType = FieldsType.ConstRDCFields Or _vFieldType = FieldsType.VamFields Then
            grdNezam.Initialize2("عنوان نظام:NezamName:70;نظام پرداختی:Employee_Nezam:70::CheckBox", False)
            If vdr Is Nothing Then
                grdNezam.DataSource = CreateDtNezam(-1)
            Else
                grdNezam.DataSource = CreateDtNezam(NVL(vdr.Item("ID"), -1))
            End If
            grdNezam.ReadOnly("Employee_Nezam") = False

        End If

        ' In Add mode, the generated Latin name is cleared and made editable, and the method
        ' returns before setData, so the user must type the name.
        If vMode = Common.TypeMode.Add Then
            txtEngName.Text = ""
            txtEngName.ReadOnly = False
            Exit Sub
        ElseIf vMode = Common.TypeMode.Update Then
            ' Runs last, so the stored row's values replace the defaults set above, such as the
            ' fixed sort of 1.
            Call setData(vdr)
        End If


    End Sub
    ''' <summary>
    ''' Copies the GetInclude result into a table with fixed column types, so the grid's checkbox
    ''' columns bind to Booleans. NezamCode, ID and Code are carried along even though the grid does
    ''' not display them.
    ''' </summary>
    Private Function CreateDtNezam(ByVal vID As Int64) As DataTable
        Dim dtex As DataTable = _clsAllFieldsInfo.GetInclude(vID, "")
        Dim dtN As New DataTable
        Dim dr As DataRow
        dtN.Columns.Add("NezamName", GetType(String))
        dtN.Columns.Add("Employee_Nezam", GetType(Boolean))
        dtN.Columns.Add("Include_Insurance", GetType(Boolean))
        dtN.Columns.Add("Include_Tax", GetType(Boolean))
        dtN.Columns.Add("NezamCode", GetType(Int64))
        dtN.Columns.Add("ID", GetType(Int64))
        dtN.Columns.Add("Code", GetType(Int64))
        For Each _rrow As DataRow In dtex.Rows
            dr = dtN.NewRow
            dr.Item("NezamName") = _rrow.Item("NezamName")
            dr.Item("Employee_Nezam") = _rrow.Item("Employee_Nezam")
            dr.Item("Include_Insurance") = _rrow.Item("Include_Insurance")
            dr.Item("Include_Tax") = _rrow.Item("Include_Tax")
            dr.Item("NezamCode") = _rrow.Item("NezamCode")
            dr.Item("ID") = _rrow.Item("ID")
            dr.Item("Code") = _rrow.Item("Code")
            dtN.Rows.Add(dr)
        Next

        Return dtN
    End Function
    Private Sub setData(ByVal dr As DataRow)
        ' With no row there is nothing to load, and the controls keep their defaults.
        If dr Is Nothing Then Exit Sub
        txtEngName.Text = dr.Item("Field_Eng_Name")
        txtFrsName.Text = dr.Item("Field_Frs_Name")
        txtSort.Text = dr.Item("Calculate_Sort")
        txtCode.Text = dr.Item("Code")
        txtFormula.Text = dr.Item("FormulaText")
        cboFieldType.SelectedValue = dr.Item("Field_Type")
        txtAccCodeBed.z_ID = NVL(dr.Item("AccCodeBed"), "")
        txtAccCodeBes.z_ID = NVL(dr.Item("AccCodeBes"), "")
        txtDescBed.Text = NVL(dr.Item("AccDescBed"), "")
        txtDescBes.Text = NVL(dr.Item("AccDescBes"), "")
        chBoxHas_Print.Checked = MDL_Null_Load(dr.Item("Has_Print"))

        ' The domain picker is shown only for list-type fields, because only they need a domain.
        If cboFieldType.SelectedValue = RALVELIN.BaseClass.Common.FieldType.List Then
            pnlDomainFields.Show()
            cboDomainTypes.SelectedValue = dr.Item("DOMI_ID")
        Else
            pnlDomainFields.Hide()
        End If
        chBoxHas_Formula.Checked = MDL_Null_Load(dr.Item("Has_Formula"))
        chBoxConstantZarayeb.Checked = MDL_Null_Load(dr.Item("DoConstant"))
        txtFromDate.Text = MDL_Null_Load(dr.Item("FromDate"))
        txtToDate.Text = MDL_Null_Load(dr.Item("ToDate"))
        txtShow_Sort.Text = NVL(dr.Item("Show_Sort"), 0)

        Select Case _vFieldType
            Case FieldsType.BNFFields, FieldsType.ConstBNFFields, FieldsType.RDCFields, FieldsType.ConstRDCFields, FieldsType.VamFields
                chBoxDoMajazi.Checked = MDL_Null_Load(dr.Item("DoMajazi"))
                chBoxShow.Checked = MDL_Null_Load(dr.Item("Not_Show"))
                chBoxDoSaver.Checked = MDL_Null_Load(dr.Item("DoSaver"))
                chBoxDoKarfarma.Checked = MDL_Null_Load(dr.Item("DoKarfarma"))

                ' Only these two stored values select a radio button; any other value leaves both
                ' radio buttons as they were.
                If MDL_Null_Load(dr.Item("Calculation_Type")) = Common.TypeSalaryCompute.TYPE_SALARY_COMPUTE_OUTOFPAYOUT Then
                    rdComputeMonthly.Checked = True
                ElseIf MDL_Null_Load(dr.Item("Calculation_Type")) = Common.TypeSalaryCompute.TYPE_SALARY_COMPUTE_workpayout Then
                    rdComputePayOut.Checked = True
                End If

            Case FieldsType.PREFields, FieldsType.MAZFields
                Dim _dtPoeo As New DataTable
                ' Reuses the table bound in the constructor, so the check state is changed in
                ' place.
                _dtPoeo = chLBoxEmployee.DataSource
                For i As Integer = 0 To _dtPoeo.Rows.Count - 1
                    ' A row is checked when GetResultBinary returns true for the stored
                    ' Employee_Nezam value and that row's CODE.
                    If _clsBasePeople.GetResultBinary(dr.Item("Employee_Nezam"), _dtPoeo.Rows(i).Item("CODE")) Then
                        _dtPoeo.Rows(i).BeginEdit()
                        _dtPoeo.Rows(i).Item("SELECTED") = True
                        ' Accepts the change right away, so the row is not left in a modified
                        ' state.
                        _dtPoeo.AcceptChanges()
                    End If
                Next
                ' Binds the list again so that the new SELECTED values appear on screen.
                chLBoxEmployee.Initialize(_dtPoeo, "Code", "TITLE", "SELECTED")
        End Select

    End Sub

    Private Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The message's answer (Yes) keeps the dialog open.
        If txtEngName.Text.Trim = "" Then
            ' If the answer is anything other than Yes, control falls through and the dialog still
            ' returns OK with the blank name.
            If E_Error.MDL_MsgBox(" نام فیلد نامعتبر است ", 2, "", 0) = MsgBoxResult.Yes Then
                txtEngName.Focus()
                Exit Sub
            End If
        End If
        ' Setting DialogResult to OK closes the form when it is shown modally.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Also runs when chBoxConstantZarayeb changes, but the formula box always follows only
    ''' chBoxHas_Formula.
    ''' </summary>
    Private Sub chBoxHas_Formula_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chBoxHas_Formula.CheckedChanged, chBoxConstantZarayeb.CheckedChanged
        txtFormula.Enabled = chBoxHas_Formula.Checked
    End Sub

    Private Sub cboFieldType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Uses the same List test as setData to show or hide the domain panel.
        If cboFieldType.SelectedValue = RALVELIN.BaseClass.Common.FieldType.List Then
            pnlDomainFields.Show()
        Else
            pnlDomainFields.Hide()
        End If
    End Sub

    Private Sub grdNezam_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grdNezam.EditingCell
        Dim dt As DataTable = grdNezam.DataSource


    End Sub
    Private Sub Grid_Show()

        ' Lists existing fields by Persian and Latin name, so that they can be picked into a
        ' formula.
        grdlistFields.Initialize2("نام فارسی:Field_Frs_Name:100;نام لاتین:Field_Eng_Name:70", False)
        grdlistFields.DataSource = _clsAllFieldsInfo.SelFields(False, False)
        grdlistFields.Grid.GroupByBoxVisible = False
    End Sub

    Private Sub grdlistFields_DoubleClick(sender As Object, e As EventArgs) Handles grdlistFields.DoubleClick
        If txtFormula.Enabled Then
            With txtFormula
                ' Wraps the name in spaces so it stays separate from any text already in the
                ' formula; nothing is added while the formula box is disabled.
                .Text &= " " & grdlistFields.CurrentDataRow("Field_Eng_Name") & " "
            End With
        End If
    End Sub

    Private Sub frmAddFields_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Makes the group grow and shrink with the form; it is positioned at a fixed top of 400.
        GroupBox3.Height = Me.Height - 500
    End Sub

End Class
