' Maintains the field list of an output-file definition and starts the run that produces the file.
' Three combo boxes are bound to the same file table, showing the name, the output name and the
' extension, and are kept on the same ID. The grid shows the fields of the file picked in
' cboOutFile. Add and edit go through frmAddCreateOutFile, and SaveAllFields writes the field row
' and its formula items in one transaction. Delete removes the items first and then the field,
' also in one transaction.
Imports System.Data.SqlClient
Imports System.Math
Imports RALVELIN.BaseClass.Common
Public Class frmListCreateOutFile
    Private _clsRowAllFieldsInfo As New clsAllFieldsInfo.clsRow
    Private _clsCreateoutfile As New clsCreateoutfile
    Private _clsItemFormula As New clsItemFormula
    Private _clsDomItems As New clsDomItems
    Private _clsBasePeople As New clsBasePeople
    Private _clsPeople As New clsPeople
    Private isLoad As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' The same table feeds all three combos, so one ID selects the matching name, output name
        ' and extension.
        Dim DtOutfile As DataTable = _clsCreateoutfile.SelFile()
        Me.cboOutFile.Initialize(DtOutfile, "ID", "Name", False, "")
        Me.cboNameOutFile.Initialize(DtOutfile, "ID", "NameOutFile", False, "")
        Me.cboPasvandFile.Initialize(DtOutfile, "ID", "OutFileType", False, "")
        ' With no file rows there is no ID to select, so the combos are left without a selection.
        If DtOutfile.Rows.Count > 0 Then
            Me.cboOutFile.SelectedValue = DtOutfile.Rows(0)("ID")
            Me.cboNameOutFile.SelectedValue = DtOutfile.Rows(0)("ID")
            Me.cboPasvandFile.SelectedValue = DtOutfile.Rows(0)("ID")
        End If

        Me.grdlistFields.Initialize2("نام فارسی:Field_Frs_Name:80;نام لاتین:Field_Eng_Name:80;الویت ایجاد فیلد:Priority:60;نوع فیلد:TITLE:60;فرمول:Formula_Translate:200", False)
        Call setData()

    End Sub

    ''' <summary>
    ''' Reloads the grid from whichever file is selected in cboOutFile, so that combo must already
    ''' hold the wanted ID.
    ''' </summary>
    Private Sub setData()
        Me.grdlistFields.DataSource = _clsCreateoutfile.SelFieldsFile(CInt(cboOutFile.SelectedValue))
    End Sub

    ''' <summary>
    ''' Returns False after rolling back if any write fails, and True once the grid has been
    ''' reloaded. In add mode aIDFields is ignored on entry and replaced by the new row's ID.
    ''' Formula items are keyed by that field ID, not by the file ID.
    ''' </summary>
    Private Function SaveAllFields(ByVal _frm As frmAddCreateOutFile, ByVal aIDFields As Long, ByVal vMode As TypeMode) As Boolean

        Dim vRowIndex As Integer = grdlistFields.CurrentRowIndex
        Dim vRowIndex_End As Integer = grdlistFields.CurrentRowIndex
        Try
            E_Data.Begin_Transaction("BT")
            Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
            ' The row object is a shared form field reused between saves, so it is cleared first
            ' to keep values from the last save out of this one.
            _clsCreateoutfile.Row.Reset()
            _clsCreateoutfile.Row.FieldEngName = _frm.txtEngName.Text
            _clsCreateoutfile.Row.FieldFrsName = _frm.txtFrsName.Text
            ' The field is attached to the file selected on this form, not to a value chosen in
            ' the dialog.
            _clsCreateoutfile.Row.CfId = CInt(Me.cboNameOutFile.SelectedValue)
            _clsCreateoutfile.Row.Formula = _frm.vFormula
            _clsCreateoutfile.Row.Formula_TransLate = _frm.vFormula_Translate
            _clsCreateoutfile.Row.FieldType = CInt(_frm.cboFieldType.SelectedValue)
            _clsCreateoutfile.Row.Priority = CInt(_frm.txtPriority.Text)
            If vMode = TypeMode.AddMode Then
                aIDFields = _clsCreateoutfile.Row.Insert()
            ElseIf vMode = TypeMode.EditMode Then
                _clsCreateoutfile.Row.Edit(aIDFields)
            End If

            ' Existing items are deleted before the dialog's items are inserted. Both add and edit
            ' therefore leave exactly the items currently in the dialog.
            _clsItemFormula.Row.Delete(" CF_ID=" & aIDFields)
            ' ToTable copies the rows as the view filters and sorts them, so rows hidden by the
            ' view are not saved.
            For Each rw As DataRow In _frm.dtFormula.DefaultView.ToTable.Rows
                _clsItemFormula.Row.CfId = CInt(aIDFields)
                _clsItemFormula.Row.FieldEngName = CStr(rw.Item("EngName"))
                _clsItemFormula.Row.FieldFrsName = CStr(rw.Item("FrsName"))
                _clsItemFormula.Row.FormulaType = CInt(rw.Item("Type"))
                _clsItemFormula.Row.Insert()

            Next
            E_Data.Commit_Transaction("BT")
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            MessageBox.Show("عملیات در ثبت با خطا مواجه شد." & vbCrLf & ex.Message)
            Mdl_Wait_Remove(Me)
            Return False
        End Try
        ' Reloading rebuilds the grid, so the row that was current before the save is selected
        ' again.
        setData()
        grdlistFields.CurrentRowIndex = vRowIndex_End
        grdlistFields.CurrentRowIndex = vRowIndex

        Mdl_Wait_Remove(Me)
        Return True
    End Function

    ''' <summary>
    ''' This is the only handler that reloads the grid. The other two combos reach it when they set
    ''' cboOutFile's value.
    ''' </summary>
    Private Sub cboOutFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOutFile.SelectedIndexChanged
        Me.cboNameOutFile.SelectedValue = Me.cboOutFile.SelectedValue
        Me.cboPasvandFile.SelectedValue = Me.cboOutFile.SelectedValue
        setData()
    End Sub

    Private Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        Dim _frmAddCreateOutFile As New frmAddCreateOutFile(TypeMode.AddMode, Nothing, CLng(Me.cboNameOutFile.SelectedValue))
        If _frmAddCreateOutFile.ShowDialog() = DialogResult.OK Then
            SaveAllFields(_frmAddCreateOutFile, -1, TypeMode.AddMode)
            setData()
        End If

    End Sub

    Private Sub btnNewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewFile.Click
        ' Reloading the lists would lose the current selection, so the ID is kept and restored
        ' after the new-file dialog closes.
        Dim vIDLast As Long = CLng(Me.cboOutFile.SelectedValue)
        Dim _frmAdd As New frmNewOutFile()
        _frmAdd.ShowDialog()
        _frmAdd.Dispose()
        Dim DtOutfile1 As DataTable = _clsCreateoutfile.SelFile()
        Me.cboOutFile.Initialize(DtOutfile1, "ID", "Name", False, "")
        Me.cboOutFile.SelectedValue = vIDLast
        Me.cboNameOutFile.Initialize(DtOutfile1, "ID", "NameOutFile", False, "")
        Me.cboNameOutFile.SelectedValue = vIDLast
        Me.cboPasvandFile.Initialize(DtOutfile1, "ID", "OutFileType", False, "")
        Me.cboPasvandFile.SelectedValue = vIDLast

    End Sub

    Private Sub cboNameOutFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNameOutFile.SelectedIndexChanged
        Me.cboOutFile.SelectedValue = Me.cboNameOutFile.SelectedValue
        Me.cboPasvandFile.SelectedValue = Me.cboNameOutFile.SelectedValue
    End Sub

    Private Sub cboPasvandFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPasvandFile.SelectedIndexChanged
        Me.cboOutFile.SelectedValue = Me.cboPasvandFile.SelectedValue
        Me.cboNameOutFile.SelectedValue = Me.cboPasvandFile.SelectedValue
    End Sub

    Private Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        Dim _frmAddCreateOutFile As New frmAddCreateOutFile(TypeMode.EditMode, Me.grdlistFields.CurrentDataRow, CLng(Me.cboNameOutFile.SelectedValue))
        If _frmAddCreateOutFile.ShowDialog() = DialogResult.OK Then
            SaveAllFields(_frmAddCreateOutFile, CLng(Me.grdlistFields.CurrentDataRow("ID")), TypeMode.EditMode)
        End If
    End Sub

    ''' <summary>
    ''' Items go first, then the field, inside one transaction, so a failure leaves both tables as
    ''' they were.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If E_Error.MDL_MsgBox(CStr("آیا مطمئن به حذف فیلد<<" & Me.grdlistFields.CurrentDataRow("Field_Eng_Name") & "=" & Me.grdlistFields.CurrentDataRow("Field_Frs_Name") & ">>" & "  هستید؟ "), RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.YesNo, Me.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1) = MsgBoxResult.Yes Then
            E_Data.Begin_Transaction("BT")
            Try
                _clsItemFormula.Row.Delete(CStr(" CF_ID=" & Me.grdlistFields.CurrentDataRow("ID")))
                _clsCreateoutfile.Row.Delete(CStr(" ID=" & Me.grdlistFields.CurrentDataRow("ID")))
                E_Data.Commit_Transaction("BT")
                setData()
            Catch ex As Exception
                E_Data.RollBack_Transaction()
                E_Error.MDL_MsgBox("عملیات حذف با خطا واجه شد" & vbCrLf & ex.Message, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Ok, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1)
            End Try

        End If
    End Sub

    Private Sub btnOutFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutFile.Click
        ' Passes only the last four characters of the extension text, e.g. "File.txt" becomes
        ' ".txt", together with the file ID, the output name and the separator text.
        Dim _frm As New frmCreateFileRun(Strings.Right(cboPasvandFile.Text, 4), CLng(cboOutFile.SelectedValue), Me.cboNameOutFile.Text, Me.cboSeparator.Text)
        _frm.Text = Me.cboOutFile.Text
        _frm.ShowDialog()
        _frm.Dispose()
    End Sub

    Private Sub btnWhereCluse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reads the fields of the selected file whose FieldType is 200, then asks the user for a
        ' condition text.
        Dim DT As DataTable = _clsCreateoutfile.Row.Select(CStr(" CF_ID=" & Me.cboOutFile.SelectedValue & "  AND FieldType=200 "), " * ", "")
        Dim WhereCluseText As String = InputBox("لطفا شرط موردنظر را وارد نمایید")

    End Sub
End Class
