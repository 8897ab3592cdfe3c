''' <summary>
''' Dialog for defining one output-file item: a Latin name, a Persian name, a field type, a priority
''' and a formula built token by token. Each click on a field, operator or text button appends a row
''' to dtFormula holding the SQL text (EngName), the display text (FrsName) and a token type, and
''' txtFormula is rebuilt from the display column. On save, SaveFormula joins the rows into vFormula
''' and vFormula_Translate, clsCreateoutfile.TestFormul checks the SQL, and only then is
''' DialogResult set to OK. The caller then reads the Friend fields vFormula, vFormula_Translate and
''' dtFormula.
''' </summary>
Public Class frmAddCreateOutFile

    Friend vFormula, vFormula_Translate As String
    Dim _clsItemFormula As New clsItemFormula
    Dim _Mode As RALVELIN.BaseClass.Common.TypeMode
    Dim _clsAllFieldsInfo As New clsAllFieldsInfo
    Dim _clsCreateoutfile As New clsCreateoutfile
    Dim _clsDomItems As New clsDomItems
    ''' <summary>
    ''' Token list behind the formula. TYPE is 1 for a field, 2 for literal text, 3 for an operator
    ''' or separator, 4 for SUM and 5 for COUNT, as set by the button handlers below.
    ''' </summary>
    Friend dtFormula As New DataTable
    ''' <summary>
    ''' Stays False until the constructor finishes, so selection changes raised while the combos are
    ''' being filled do not rebuild the grid.
    ''' </summary>
    Dim _IsLoad As Boolean = False
    Dim IS_Reward As Boolean

    Sub New(ByVal vMode As RALVELIN.BaseClass.Common.TypeMode, ByVal dr As DataRow, ByVal CF_ID As Long)
        MyBase.New()
        InitializeComponent()

        ' Read before setGRD runs, because SelFields and TestFormul both depend on it.
        IS_Reward = MDL_DB_Find_Data(Me, "Select IS_Reward From CreateOutFile Where ID =" & CF_ID)
        _Mode = vMode
        If vMode = RALVELIN.BaseClass.Common.TypeMode.cAdd Then
            ' In add mode this gives the next priority within the same CF_ID: with a current
            ' maximum of 4 the box shows 5, and with no rows isnull gives 0 + 1 = 1. In edit mode
            ' setData overwrites the box.
            txtPriority.Text = MDL_DB_Find_Data(Me, "Select isnull(Max(Priority),0) + 1 From CreateOutFile Where CF_ID =" & CF_ID)
        End If
        cboFieldType.Initialize(_clsDomItems.GetDomains(3, "ID, TITLE"), "ID", "TITLE", False, "")
        grdlistFields.Initialize2("نام فارسی:Field_Frs_Name:100;نام لاتین:Field_Eng_Name:70", False)
        dtFormula.Columns.Add("EngName", GetType(String))
        dtFormula.Columns.Add("FrsName", GetType(String))
        dtFormula.Columns.Add("TYPE", GetType(Byte))
        ' Fixed two-entry source for cboTable: ID 1 and ID 2 choose which field list setGRD loads.
        Dim DT As New Data.DataTable
        DT.Columns.Add("TTLE", GetType(String))
        DT.Columns.Add("ID", GetType(Long))

        Dim dr_ As Data.DataRow = DT.NewRow
        dr_("TTLE") = "اطلاعات تنظیمات اولیه"
        dr_("ID") = 1
        DT.Rows.Add(dr_)

        dr_ = DT.NewRow
        dr_("TTLE") = "اطلاعات حقوقی"
        dr_("ID") = 2
        DT.Rows.Add(dr_)

        cboTable.Initialize(DT, "ID", "TTLE", False, "")

        setData(dr)
        _IsLoad = True
    End Sub

    Private Sub setData(ByVal dr As DataRow)
        If Not dr Is Nothing Then
            txtEngName.Text = dr("Field_Eng_Name")
            txtFrsName.Text = dr("Field_Frs_Name")
            cboFieldType.SelectedValue = dr("FieldType")
            txtPriority.Text = dr("Priority")
            ' Formula rows are fetched by the row's own ID; ReadFormula skips loading when that ID
            ' is -1.
            ReadFormula(dr("ID"))
        End If
        setGRD()
    End Sub

    Private Sub setGRD()
        ' On first load the table choice is forced to 2, the default list.
        If Not _IsLoad Then cboTable.SelectedValue = 2
        ' A missing selection is treated as table 1 and written back so the combo matches the
        ' grid; the two cases differ only in the grid column captions.
        If cboTable.SelectedValue = Nothing Or cboTable.SelectedValue = 1 Then
            grdlistFields.Initialize2("نام فارسی:Field_Frs_Name:100;مقدارآیتم:Field_Eng_Name:100", False)
            cboTable.SelectedValue = 1
        Else
            grdlistFields.ResetText()
            grdlistFields.Initialize2("نام فارسی:Field_Frs_Name:100;نام لاتین:Field_Eng_Name:70", False)
        End If
        ' SelFields is passed 1 for table 1 and 0 for anything else.
        grdlistFields.DataSource = _clsAllFieldsInfo.SelFields(IIf(cboTable.SelectedValue = 1, 1, 0), IS_Reward)
    End Sub

    Private Sub ReadFormula(ByVal vCF_ID As Long)
        If vCF_ID = -1 Then Exit Sub
        ' Only the text box is cleared; rows already in dtFormula are kept and the loaded ones are
        ' appended after them.
        txtFormula.Clear()
        Dim vDT As DataTable = _clsItemFormula.Row.Select(" CF_ID=" & vCF_ID, " * ", "")
        For Each dRow As DataRow In vDT.Rows
            ' Rebuilds the token list from stored rows without the quoting and brace wrapping that
            ' AddFormulaToTxtBox applies.
            SetFormulaToTxtBox(dRow("EngName"), dRow("FrsName"), dRow("FormulaType"))
        Next
    End Sub

    Private Sub grdlistFields_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdlistFields.DoubleClick
        ' Each field is wrapped in ISNULL(...,0) so a null column counts as zero, and its display
        ' name is shown in braces.
        AddFormulaToTxtBox("ISNULL(" & grdlistFields.CurrentDataRow("Field_Eng_Name") & ",0)", "{" & grdlistFields.CurrentDataRow("Field_Frs_Name") & "}", 1)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtEngName.Text.Trim = "" Then
            E_Error.MDL_MsgBox(" نام لاتین آیتم نامعتبر است! ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.cExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.cOk)
            Me.txtEngName.Focus()
            Exit Sub
        ElseIf txtFrsName.Text.Trim = "" Then
            E_Error.MDL_MsgBox(" نام فارسی آیتم نامعتبر است! ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.cExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.cOk)
            Me.txtFrsName.Focus()
            Exit Sub
        ElseIf txtPriority.Text.Trim = "" Then
            E_Error.MDL_MsgBox(" الویت فیلد نامعتبر است! ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.cExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.cOk)
            Me.txtPriority.Focus()
            Exit Sub
        ElseIf txtFormula.Text.Trim = "" Then
            E_Error.MDL_MsgBox(" فرمول نامعتبر است! ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.cInformation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.cOk)
            ' Checks run in order and stop at the first empty input; the formula check moves focus
            ' to the Persian name box.
            Me.txtFrsName.Focus()
            Exit Sub
        End If

        ' vFormula has to be rebuilt from dtFormula before it is tested.
        SaveFormula()

        ' On failure the dialog stays open with the old DialogResult, so the user can edit the
        ' formula and save again.
        If _clsCreateoutfile.TestFormul(vFormula, -1, IS_Reward) = False Then
            E_Error.MDL_MsgBox(" تست فرمول با خطا مواجه شد. لطفا فرمول را اصلاح نمایید ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.cExclamation, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.cOk)
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub SaveFormula()
        vFormula_Translate = ""
        vFormula = ""
        Dim blnSum As Boolean
        ' SUM and COUNT tokens are not placed where they were clicked: if any exists, the whole
        ' expression is wrapped. Tokens SUM, ISNULL(A,0), +, ISNULL(B,0) give
        ' SUM(ISNULL(A,0)+ISNULL(B,0)), and when both kinds exist the result is SUM(Count(...)).
        dtFormula.DefaultView.RowFilter = " Type=4 "
        If dtFormula.DefaultView.ToTable.Rows.Count > 0 Then
            blnSum = True
            vFormula_Translate = "SUM("
            vFormula = "SUM("
        End If
        Dim blnCount As Boolean
        dtFormula.DefaultView.RowFilter = " Type=5 "
        If dtFormula.DefaultView.ToTable.Rows.Count > 0 Then
            blnCount = True
            vFormula_Translate &= "Count("
            vFormula &= "Count("
        End If

        dtFormula.DefaultView.RowFilter = " Type not in(4,5) "
        For Each dRow As DataRow In dtFormula.DefaultView.ToTable.Rows
            ' This single field is qualified with st. in the SQL text only; the display text is
            ' left unchanged.
            If dRow("EngName") = "ISNULL(EMP,0)" Then
                vFormula &= "ISNULL(st.EMP,0)"
            Else
                vFormula &= dRow("EngName")
            End If
            vFormula_Translate &= dRow("FrsName")
        Next
        If blnSum = True Then
            vFormula &= ")"
            vFormula_Translate &= ")"
        End If
        If blnCount = True Then
            vFormula &= ")"
            vFormula_Translate &= ")"
        End If

        ' Clearing the filter matters because later adds, deletes and text rebuilds walk
        ' dtFormula.Rows and DefaultView.
        dtFormula.DefaultView.RowFilter = ""
    End Sub

    Private Sub AddFormulaToTxtBox(ByVal EngName As String, ByVal FrsName As String, ByVal vType As Integer)
        Dim dr As DataRow = dtFormula.NewRow
        If vType = 2 Then
            ' Literal text is stored between ''@ and @'' markers in the SQL column and in braces
            ' in the display column. An empty literal from btn_empty therefore becomes ''@@'' and
            ' {}.
            dr("EngName") = "''" & "@" & EngName & "@" & "''"
        Else
            dr("EngName") = EngName
        End If
        If vType = 2 Then
            dr("FrsName") = "{" & FrsName & "}"
        Else
            dr("FrsName") = FrsName
        End If
        dr("TYPE") = vType
        dtFormula.Rows.Add(dr)
        ' The whole display string is rebuilt from every row instead of appending, which keeps it
        ' in step with the token list.
        txtFormula.Clear()
        For Each dRow As DataRow In dtFormula.Rows
            txtFormula.Text &= dRow("FrsName")
        Next
    End Sub

    Private Sub SetFormulaToTxtBox(ByVal EngName As String, ByVal FrsName As String, ByVal vType As Integer)
        Dim dr As DataRow = dtFormula.NewRow
        If vType = 2 Then
            dr("EngName") = "'" & EngName & "'"
        Else
            dr("EngName") = EngName
        End If
        dr("FrsName") = FrsName
        dr("TYPE") = vType
        dtFormula.Rows.Add(dr)
        txtFormula.Text &= dr("FrsName")
    End Sub

    Private Sub DelFieldsTxtBox()
        If dtFormula.Rows.Count > 0 Then
            ' Works like a backspace on tokens: it removes the last row only, and does nothing
            ' when the list is empty.
            dtFormula.Rows.Remove(dtFormula.Rows(dtFormula.Rows.Count - 1))
            txtFormula.Clear()
            If dtFormula.Rows.Count > 0 Then
                For Each dRow As DataRow In dtFormula.Rows
                    txtFormula.Text &= dRow("FrsName")
                Next
            End If
        End If
    End Sub

    Private Sub btnPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPlus.Click
        AddFormulaToTxtBox("+", "+", 3)
    End Sub

    Private Sub BtnDIV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDIV.Click
        AddFormulaToTxtBox("/", "/", 3)
    End Sub

    Private Sub BtnMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMinus.Click
        AddFormulaToTxtBox("-", "-", 3)
    End Sub

    Private Sub btnMul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMul.Click
        AddFormulaToTxtBox("*", "*", 3)
    End Sub

    Private Sub btnParOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParOpen.Click
        AddFormulaToTxtBox("(", "(", 3)
    End Sub

    Private Sub btnParClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParClose.Click
        AddFormulaToTxtBox(")", ")", 3)
    End Sub

    Private Sub btnEntertext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEntertext.Click
        Dim vTxt As String = InputBox("لطفامتن موردنظر را وارد نمایید")
        ' InputBox returns an empty string on Cancel, so a cancelled or blank entry adds no token.
        If vTxt.Trim = "" Then Exit Sub
        AddFormulaToTxtBox(vTxt, vTxt, 2)
    End Sub

    Private Sub btnDelItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelItem.Click
        DelFieldsTxtBox()
    End Sub

    Private Sub btnSum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSum.Click
        AddFormulaToTxtBox("SUM", "SUM", 4)
    End Sub

    Private Sub cboTable_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboTable.SelectedIndexChanged
        ' Ignored during construction; once loaded, switching tables reloads the field grid.
        If _IsLoad Then
            setGRD()
        End If
    End Sub

    Private Sub btnCount_Click(sender As Object, e As EventArgs) Handles btnCount.Click
        AddFormulaToTxtBox("COUNT", "COUNT", 5)
    End Sub

    Private Sub btnVir_Click(sender As Object, e As EventArgs) Handles btnVir.Click
        ' The comma goes in as an operator token (type 3), so it is copied into both strings
        ' unchanged.
        AddFormulaToTxtBox(",", ",", 3)
    End Sub

    Private Sub btn_empty_Click(sender As Object, e As EventArgs) Handles btn_empty.Click
        AddFormulaToTxtBox("", "", 2)
    End Sub

End Class
