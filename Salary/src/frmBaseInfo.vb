' Maintains a two-level list of reference data: the first grid holds domain rows and the second
' grid holds the items of the selected domain, each item with a value and a date range. Choosing a
' domain row loads its items through selBaseValue. The add and edit buttons open frmDefineDomains
' as a modal dialog. On OK they save through Save_Domains or Save_DomainItems, reload the domain
' list with setData and, for items, put both grids back on their earlier rows. Item saves and
' deletes write the base-info row and its base-value row together in the "BT" transaction, which
' is rolled back on any exception.
Imports RALVELIN

Public Class frmBaseInfo

    ''' <summary>
    ''' These row objects are shared by every save, so each save calls Reset on them first and no
    ''' field values carry over from an earlier call.
    ''' </summary>
    Private _clsRowDomItems As New clsDomItems.clsRow
    Private _clsRowDomainItems As New clsDomainItems.clsRow
    Private _clsRowBaseInfo As New clsBaseinfo.clsRow
    Private _clsRowBaseValue As New clsBasevalue.clsRow
    ''' <summary>
    ''' Used only to query the item rows shown in the second grid.
    ''' </summary>
    Private _clsBaseValue As New clsBasevalue
    Private isLoad As Boolean = False
    Public Sub New()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        grdDomains.Initialize2("شناسه:ID:1;کد:CODE:70;عنوان:TITLE:150", False)
        grdDomItems.Initialize2("شناسه:ID:1;کد:CODE:70;عنوان:TITLE:100;مقدار:VALUE:100;تاریخ شروع:From_Date:100;تاریخ پایان:END_Date:100", False)

        ' Fills the domain grid during construction, so the form opens with the list already
        ' loaded.
        setData()
        grdDomains.Grid.GroupByBoxVisible = False
        grdDomItems.Grid.GroupByBoxVisible = False
    End Sub
    Private Sub setData()
        ' Keeps rows with DOM_ID 5 except IDs 42, 43 and 44, ordered by code, with all columns.
        ' Domains saved by Save_Domains use DomId 5, so they appear in this list.
        grdDomains.DataSource = _clsRowDomItems.Select(" DOM_ID=5 AND ID not IN(" & 43 & "," & 42 & "," & 44 & ") " + vbCrLf + " Order by Code ", " * ", "")
    End Sub
    Private Sub SelectedItems(ByVal vDOMI_ID As Long)
        ' The label shows the title of the current domain row. The item grid is then rebound to
        ' the base values whose DOMI_ID matches the given ID.
        lblDomName.Text = grdDomains.CurrentDataRow("TITLE")
        grdDomItems.DataSource = _clsBaseValue.selBaseValue(" DOMI_ID=" & vDOMI_ID, " * ")
    End Sub
    Private Sub grdDomains_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDomains.SelectionChanged
        ' With no current row, for example when the grid is empty, reading ID would fail, so the
        ' handler returns early.
        If grdDomains.CurrentDataRow Is Nothing Then Exit Sub
        SelectedItems(grdDomains.CurrentDataRow("ID"))
    End Sub

    Private Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        ' No existing row is passed for a new domain. Add or edit is chosen here by the TypeMode
        ' given to Save_Domains.
        Dim _form As New frmDefineDomains(Nothing, "DOM", 0) : _form.Text = " تعریف دامنه جدید "
        If _form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The Boolean result is not checked, so the list is reloaded even after a failed save
            ' has shown its message.
            Save_Domains(_form, RALVELIN.BaseClass.Common.TypeMode.Add)

            setData()

        End If
    End Sub
    ''' <summary>
    ''' Copies code and title from the dialog into the shared domain row with DomId fixed at 5. It
    ''' inserts that row, or edits the current domain by its ID. Returns True on success, or shows
    ''' the error and returns False. This is a single write with no transaction.
    ''' </summary>
    Private Function Save_Domains(ByVal _frm As frmDefineDomains, ByVal vMode As RALVELIN.BaseClass.Common.TypeMode) As Boolean

        _clsRowDomainItems.Reset()
        _clsRowDomainItems.DomId = 5
        ' CLng runs before the Try, so non-numeric code text throws to the caller instead of
        ' reaching the message box.
        _clsRowDomainItems.Code = CLng(_frm.txtCode.Text)
        _clsRowDomainItems.Title = _frm.txtTitle.Text
        Try
            If vMode = RALVELIN.BaseClass.Common.TypeMode.Add Then
                _clsRowDomainItems.Insert()
            Else
                _clsRowDomainItems.Edit(grdDomains.CurrentDataRow("ID"))
            End If

            Return True
        Catch ex As Exception
            MessageBox.Show("عملیات ثبت با خطا مواجه شد" + vbCrLf + ex.Message)

            Return False
        End Try
    End Function

    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        Dim _form As New frmDefineDomains(grdDomains.CurrentDataRow, "DOM", 0) : _form.Text = " اصلاح دامنه "
        If _form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Save_Domains(_form, RALVELIN.BaseClass.Common.TypeMode.Edit)
            setData()
        End If

    End Sub

    Private Sub btnNewItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewItems.Click
        Dim _form As New frmDefineDomains(Nothing, "DOMITEM", grdDomains.CurrentDataRow("ID")) : _form.Text = " تعریف اقلام جدید دامنه " & grdDomains.CurrentDataRow("TITLE")
        ' For this one domain the item code is generated and locked. It is twice the largest CODE
        ' among rows with DOMI_ID 14, and isnull gives 1 when no row matches. Trace: no rows gives
        ' 2, then 4, then 8, so codes keep doubling.
        If grdDomains.CurrentDataRow("ID") = RALVELIN.BaseClass.Common.DomBaseInfoPersonely.UnivStudy Then
            Dim dt As DataTable = _clsRowBaseInfo.Select(" DOMI_ID = " & 14, " isnull(MAX(CODE),1) MAX_CODE ", "")
            If dt.Rows.Count > 0 Then
                _form.txtCodeItem.Text = 2 * dt.Rows(0)("MAX_CODE")
            Else
                _form.txtCodeItem.Text = CLng(2)
            End If
            _form.txtCodeItem.Enabled = False
        End If
        ' Positions are saved before the dialog because setData rebinds the domain grid. The
        ' domain index is restored first, since the item grid's contents depend on the selected
        ' domain.
        Dim rowIndex As Integer = grdDomItems.CurrentRowIndex
        Dim rowDomIndex As Integer = grdDomains.CurrentRowIndex
        If _form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Save_DomainItems(_form, RALVELIN.BaseClass.Common.TypeMode.Add)
            setData()

            grdDomains.CurrentRowIndex = rowDomIndex
            grdDomItems.CurrentRowIndex = rowIndex

        End If
    End Sub

    Private Sub btnEditItems_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditItems.Click
        Dim _form As New frmDefineDomains(grdDomItems.CurrentDataRow, "DOMITEM", grdDomains.CurrentDataRow("ID")) : _form.Text = " اصلاح اقلام دامنه " & grdDomains.CurrentDataRow("TITLE")
        Dim rowIndex As Integer = grdDomItems.CurrentRowIndex
        Dim rowDomIndex As Integer = grdDomains.CurrentRowIndex
        If _form.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Save_DomainItems(_form, RALVELIN.BaseClass.Common.TypeMode.Edit)
            setData()

            grdDomains.CurrentRowIndex = rowDomIndex
            grdDomItems.CurrentRowIndex = rowIndex

        End If
    End Sub

    ''' <summary>
    ''' Builds one base-info row (DomId 5, DomiId of the current domain, code, title) and one
    ''' base-value row (value, from date, to date), and writes both in one transaction.
    ''' </summary>
    Private Function Save_DomainItems(ByVal _frm As frmDefineDomains, ByVal vMode As RALVELIN.BaseClass.Common.TypeMode) As Boolean

        _clsRowBaseInfo.Reset()
        _clsRowBaseInfo.DomId = 5
        _clsRowBaseInfo.DomiId = grdDomains.CurrentDataRow("ID")
        _clsRowBaseInfo.Code = CLng(_frm.txtCodeItem.Text)
        _clsRowBaseInfo.Title = _frm.txtTitleItems.Text
        _clsRowBaseValue.Reset()
        E_Data.Begin_Transaction("BT")
        Try
            If vMode = RALVELIN.BaseClass.Common.TypeMode.Add Then
                ' The base-info row is inserted first because its returned ID becomes the value
                ' row's BsiId.
                Dim baseINfoID As Long = _clsRowBaseInfo.Insert()
                _clsRowBaseValue.BsiId = baseINfoID
                ' A blank value is stored as "0". A date box whose text is only the empty mask "/
                ' /" is stored as an empty string.
                _clsRowBaseValue.Value = IIf(_frm.txtValue.Text.Trim = "", "0", _frm.txtValue.Text)
                _clsRowBaseValue.FromDate = IIf(_frm.txtFromDate.Text.Trim = "/  /", "", _frm.txtFromDate.Text)
                _clsRowBaseValue.ToDate = IIf(_frm.txtToDate.Text.Trim = "/  /", "", _frm.txtToDate.Text)
                _clsRowBaseValue.Insert()
            Else
                ' In edit mode the item is updated by its ID, and its value row by the grid's
                ' BV_ID column.
                _clsRowBaseInfo.Edit(grdDomItems.CurrentDataRow("ID"))
                _clsRowBaseValue.Value = _frm.txtValue.Text
                _clsRowBaseValue.FromDate = IIf(_frm.txtFromDate.Text.Trim = "/  /", "", _frm.txtFromDate.Text)
                _clsRowBaseValue.ToDate = IIf(_frm.txtToDate.Text.Trim = "/  /", "", _frm.txtToDate.Text)
                _clsRowBaseValue.Edit(grdDomItems.CurrentDataRow("BV_ID"))

            End If
            E_Data.Commit_Transaction("BT")
            Return True
        Catch ex As Exception
            ' The rollback also undoes a base-info insert whose value insert failed, so an item is
            ' not left without its value row.
            E_Data.RollBack_Transaction()
            MessageBox.Show("عملیات ثبت با خطا مواجه شد" + vbCrLf + ex.Message)

            Return False
        End Try
    End Function

    Private Sub btnDelItems_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelItems.Click
        If grdDomItems.RowCount = 0 Then Exit Sub
        ' Deletion is blocked when any base-info row with DOMI_ID 42 has BI_ID equal to this
        ' item's ID.
        Dim dt As DataTable = _clsRowBaseInfo.Select(" DOMI_ID = " & 42 & " AND   BI_ID=" & grdDomItems.CurrentDataRow("ID"), " * ", "")
        If dt.Rows.Count > 0 Then
            E_Error.MDL_MsgBox("  این نظام استخدامی در فرم ضرایب حکمی استفاده شده است. " & vbCrLf & _
                            " این نوع نظام قابل حذف نمی باشد ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.ERR, Me.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.[Default])

            Exit Sub
        End If

        ' Only a Yes answer to the confirmation, which shows the item title, goes on to delete.
        If E_Error.MDL_MsgBox(" آیا مطمئن به حذف قلم" + "<<" & grdDomItems.CurrentDataRow("TITLE") & ">>" & "  هستید؟ ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.QUESTION, Me.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.[Default]) = MsgBoxResult.Yes Then
            Dim rowIndex As Integer = grdDomItems.CurrentRowIndex
            Dim rowDomIndex As Integer = grdDomains.CurrentRowIndex
            Try
                E_Data.Begin_Transaction("BT")
                ' Value rows are deleted by BSI_ID before the base-info row they point to, both
                ' inside one transaction.
                _clsRowBaseValue.Delete(" BSI_ID=" & grdDomItems.CurrentDataRow("ID"))
                _clsRowBaseInfo.Delete(" ID=" & grdDomItems.CurrentDataRow("ID"))
                E_Data.Commit_Transaction("BT")
                ' The grids are reloaded and repositioned only after the commit. On failure the
                ' rollback leaves the data and the grids as they were.
                setData()
                grdDomains.CurrentRowIndex = rowDomIndex
                grdDomItems.CurrentRowIndex = rowIndex
            Catch ex As Exception
                E_Data.RollBack_Transaction()
                E_Error.MDL_MsgBox(" عملیات حذف با خطا مواجه شد " + vbCrLf + ex.Message, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.INFO, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.[Default])

            End Try
        End If
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub
End Class
