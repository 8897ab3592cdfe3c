' A grid form for keeping the list of output-file definitions. It loads rows from
' _clsCreateoutfile.SelFile and writes each row the user adds or edits through the shared
' _clsCreateoutfile.Row buffer inside one transaction. A delete removes the chosen file together
' with its dependent rows, then reloads the list.
Imports RALVELIN.Error
Public Class frmNewOutFile
    Private _clsCreateoutfile As New clsCreateoutfile
    Private _clsItemFormula As New clsItemFormula

    Public Sub New()
        ' متد فراخوانی طراح فرم ویندوز. موردنیاز است
        InitializeComponent()
        ' Columns are separated by semicolons, each given as header:field:width; the last two are
        ' check-box columns for the flags.
        grdlistFile.Initialize2("عنوان فایل خروجی:Name:200;نام لاتین فایل خروجی:NameOutFile:200;پسوند فایل:OutFileType:200;مجموع:IS_Total:100::CheckBox;پاداش:IS_Reward:50::CheckBox", False)
        setData()
        grdlistFile.ReadOnlyAll = False
        ' Adding is enabled only after data is bound; each new grid row raises RecordAdded.
        grdlistFile.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        ' در بر دارنده هر مقداردهی اولیه‌ای بعد از فراخوانی ()InitializeComponent است.
    End Sub

    Private Sub setData()
        grdlistFile.DataSource = _clsCreateoutfile.SelFile()
    End Sub

    Private Sub grdlistFile_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdlistFile.RecordAdded
        Dim _Row As DataRow = grdlistFile.CurrentDataRow
        Try
            E_Data.Begin_Transaction("BT")
            ' The Row buffer is shared by the add and update handlers, so it is reset before every
            ' fill.
            _clsCreateoutfile.Row.Reset()
            _clsCreateoutfile.Row.Name = _Row("name")
            _clsCreateoutfile.Row.Nameoutfile = _Row("Nameoutfile")
            _clsCreateoutfile.Row.Outfiletype = _Row("Outfiletype")
            ' NVL with 0 keeps an empty check-box cell from reaching the buffer as a null flag.
            _clsCreateoutfile.Row.IS_Total = NVL(_Row("IS_Total"), 0)
            _clsCreateoutfile.Row.IS_Reward = NVL(_Row("IS_Reward"), 0)
            _clsCreateoutfile.Row.Insert()

            E_Data.Commit_Transaction("BT")
            ' The list is reloaded once the grid has finished the add, so the new row has its ID to be edited at once.
            BeginInvoke(New MethodInvoker(AddressOf setData))
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            ' The rollback runs first, so the error leaves the form with nothing half-written.
            Throw ex
        End Try
    End Sub

    Private Sub grdlistFile_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdlistFile.RecordUpdated
        Dim _Row As DataRow = grdlistFile.CurrentDataRow
        Try
            E_Data.Begin_Transaction("BT")
            _clsCreateoutfile.Row.Reset()
            _clsCreateoutfile.Row.Name = _Row("name")
            _clsCreateoutfile.Row.Nameoutfile = _Row("Nameoutfile")
            _clsCreateoutfile.Row.Outfiletype = _Row("Outfiletype")
            _clsCreateoutfile.Row.IS_Total = NVL(_Row("IS_Total"), 0)
            _clsCreateoutfile.Row.IS_Reward = NVL(_Row("IS_Reward"), 0)

            ' Edit is keyed by the row's ID, which a newly added row only has after the reload
            ' that follows its insert.
            _clsCreateoutfile.Row.Edit(_Row("ID"))
            E_Data.Commit_Transaction("BT")
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the chosen file with its fields (the rows that carry its ID in CF_ID) and their formula items.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If grdlistFile.CurrentDataRow Is Nothing Then Exit Sub
        If E_Error.MDL_MsgBox(CStr("آیا مطمئن به حذف فایل<<" & grdlistFile.CurrentDataRow("Name") & ">>" & "  هستید؟ "), RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.YesNo, Me.Text, RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1) <> MsgBoxResult.Yes Then Exit Sub
        Dim ID As Long = grdlistFile.CurrentDataRow("ID")
        E_Data.Begin_Transaction("BT")
        Try
            ' Formula items go first because their subquery reads the field rows that the next
            ' statement deletes; e.g. for file 5 with fields 11 and 12 (CF_ID=5), items with CF_ID
            ' 11 or 12 go, then rows 5, 11 and 12.
            _clsItemFormula.Row.Delete(" CF_ID IN (SELECT ID FROM CreateOutFile WHERE CF_ID=" & ID & ")")
            _clsCreateoutfile.Row.Delete(" CF_ID=" & ID & " OR ID=" & ID)
            E_Data.Commit_Transaction("BT")
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            E_Error.MDL_MsgBox("عملیات حذف با خطا مواجه شد" & vbCrLf & ex.Message, RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Ok, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.Button1)
        End Try
        ' The reload runs after success and after rollback alike.
        setData()
    End Sub
End Class
