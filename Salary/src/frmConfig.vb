' A form that edits two lists in one editable grid, chosen by a two-entry combo: salary
' configuration items (value 1) and report procedure formulas (value 2). The constructor fills the
' combo, loads the grid through setData, and only then sets isLoad, so later combo changes reload
' the grid. Each added or updated grid row goes to SaveConfig. Formulas are saved through
' SaveProc_Formula. Config items are saved inside a named transaction, either editing the existing
' ID or inserting a new row.
Imports RALVELIN.BaseClass
Public Class frmConfig
    Dim _clsRowAllFieldsInfo As New Salary.clsAllFieldsInfo.clsRow
    Dim _clsAllFieldsInfo As New Salary.clsAllFieldsInfo
    Dim _clsDomItems As New Salary.clsDomItems
    Dim _clsBasePeople As New clsBasePeople
    Dim _clsSalaryHeader As New clsSalaryHeader
    Dim _clsSalaryConfg As New clsSalaryConfg
    Dim _clsBaseinfo As New clsBaseinfo
    ''' <summary>
    ''' Stays False until the constructor ends, so selection events raised while the combo is being
    ''' set up do not call setData a second time.
    ''' </summary>
    Dim isLoad As Boolean = False
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Dim dt As New DataTable
        dt.Columns.Add("TTLE", GetType(String))
        dt.Columns.Add("ID", GetType(Long))
        Dim dr As DataRow = dt.NewRow
        dr("TTLE") = "اطلاعات تنظیمات اولیه"
        dr("ID") = 1
        dt.Rows.Add(dr)
        dr = dt.NewRow
        dr("TTLE") = "اطلاعات فرمول گزارشات"
        dr("ID") = 2
        dt.Rows.Add(dr)
        Me.cboConfig.Initialize(dt, "ID", "TTLE", False, "")
        setData()
        isLoad = True
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub setData()
        ' An unset combo (Nothing) is treated as the config item list, and this branch then sets
        ' it to 1 so SaveConfig takes the matching path.
        If cboConfig.SelectedValue = Nothing Or cboConfig.SelectedValue = 1 Then
            If Me.grdConfig.Columns IsNot Nothing Then Me.grdConfig.Columns.Clear()
            ' Each column is given as "caption:field:width", separated by semicolons. The field
            ' names must match the selected columns and the names SaveConfig reads from the row.
            Me.grdConfig.Initialize2("کد آیتم:CODE:80;نام آیتم:ItemName:80;نام لاتین آیتم:ItemEng:120;مقدار آیتم:ItemVALUE:100;تاریخ شروع:Start_DATE:100;تاریخ پایان:END_Date:100;توضیحات:Descriptions:150", False)
            Me.grdConfig.ReadOnlyAll = False
            Me.grdConfig.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            cboConfig.SelectedValue = 1
            ' Loads every config row (condition 1=1), ordered by CODE.
            Me.grdConfig.DataSource = Me._clsSalaryConfg.Row.Select(" 1=1 ", " * ", " CODE ")
        Else
            Me.grdConfig.Columns.Clear()
            Me.grdConfig.Initialize2("کد آیتم:ID:80;نام تابع:Proc_Name:80;فرمول:Formula:300", False)
            Me.grdConfig.ReadOnlyAll = False
            Me.grdConfig.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            Me.grdConfig.DataSource = Me._clsSalaryConfg.SelProc_Formula()
        End If

    End Sub

    Private Sub cboPayMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPayMonth.SelectedIndexChanged, cboConfig.SelectedIndexChanged
        If isLoad = True Then
            setData()
        End If
    End Sub
    Private Sub SaveConfig()
        Dim dr As DataRow = Me.grdConfig.CurrentDataRow
        ' The report formula list's rows are Proc_Formula rows; a blank answer means they are saved.
        If cboConfig.SelectedValue = 2 Then
            Dim StrError As String = Me._clsSalaryConfg.SaveProc_Formula(dr("ID"), NVL(dr("Proc_Name"), ""), NVL(dr("Formula"), ""))
            If StrError <> "" Then MessageBox.Show(" عملیات با خطا مواجه شد " & vbCrLf & StrError)
            Exit Sub
        End If
        Try
            E_Data.Begin_Transaction("BT")
            ' The shared Row object is reset before being filled from the current grid row.
            Me._clsSalaryConfg.Row.Reset()
            Me._clsSalaryConfg.Row.Itemname = NVL(dr("ItemName"), "")
            Me._clsSalaryConfg.Row.Itemeng = NVL(dr("ItemEng"), "")
            ' A blank CODE is stored as -1.
            Me._clsSalaryConfg.Row.Code = NVL(dr("CODE"), -1)
            Me._clsSalaryConfg.Row.Itemvalue = NVL(dr("ItemVALUE"), "")
            Me._clsSalaryConfg.Row.StartDate = NVL(dr("Start_DATE"), "")
            Me._clsSalaryConfg.Row.EndDate = NVL(dr("END_Date"), "")
            Me._clsSalaryConfg.Row.Descriptions = NVL(dr("Descriptions"), "")

            ' A blank ID becomes -1 for the lookup. A found row is updated from the fields above.
            ' Otherwise the row is inserted, and the returned ID is written back into the grid row
            ' so its next update takes the Edit path.
            If Me._clsSalaryConfg.Row.Select(" ID=" & CLng(NVL(dr("ID"), -1)), " ID ", "").Rows.Count > 0 Then
                Me._clsSalaryConfg.Row.Edit(" ID=" & CLng(dr("ID")))
            Else
                dr("ID") = Me._clsSalaryConfg.Row.Insert()
            End If
            E_Data.Commit_Transaction("BT")
        Catch ex As Exception
            ' Any failure while reading fields or writing undoes the transaction. The grid keeps
            ' the edited values.
            E_Data.RollBack_Transaction()
            MessageBox.Show(" عملیات با خطا مواجه شد " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current row after each edit is committed in the grid.
    ''' </summary>
    Private Sub grdTimeCard_RecordUpdated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grdConfig.RecordUpdated
        SaveConfig()

    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Close()
    End Sub

    ''' <summary>
    ''' New grid rows are saved the same way as edits.
    ''' </summary>
    Private Sub grdConfig_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdConfig.RecordAdded
        SaveConfig()
    End Sub
End Class
