''' <summary>
''' Maintains the income brackets for a finance year: from and to dates, from and to amounts, a
''' rate, and the tax up to each bracket's cap. The grid lists the brackets clsTax returns for the
''' year shown in cboFinanceYear. vID ties the editor fields together: Edit loads the current row
''' and its ID, Save validates and then updates or adds according to vID and the user's rights, and
''' New resets vID to 0. Delete checks rights and asks for confirmation before removing the current
''' row.
''' </summary>
Public Class frm_S_Maliat
    Private _clsTax As New clsTax
    Private isLoad As Boolean = False
    ''' <summary>
    ''' ID of the bracket being edited; 0 while a new one is typed.
    ''' </summary>
    Private vID As Long = 0

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        Mdl_Month_Load(cboFinanceYear)
        grdTax.Initialize2("از تاریخ:START_DATE:100;تا تاریخ:END_DATE:100;از مبلغ:MIN_BOUND:150:Num;تا مبلغ:MAX_BOUND:150:Num;" & _
                           "نرخ:RATE:60;مالیات تا سقف:TAX_FEE:150:Num", False)
        SMA()
        isLoad = True
    End Sub

    Public Sub SMA()
        ' The year combo's text, not an index, selects the brackets.
        grdTax.DataSource = _clsTax.GetTaxTableInGrid(cboFinanceYear.Text)
    End Sub

    Private Sub cboFinanceYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFinanceYear.SelectedIndexChanged
        If isLoad Then SMA()
    End Sub

    Public Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        vID = 0
        Z_Min.Clear()
        Z_Max.Clear()
        ' The date fields are not cleared, so a new bracket starts with the last dates that were
        ' shown.
        txtRate.Text = ""
        Z_Min.Focus()
    End Sub

    Public Sub CmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdEdit.Click
        Dim Dr As DataRow = grdTax.CurrentDataRow
        If Dr Is Nothing Then Exit Sub
        ' Until New or a successful save, every later save updates this row.
        vID = Dr("ID")
        datStart.z_Text = NVL(Dr("START_DATE"), "")
        datEnd.z_Text = NVL(Dr("END_DATE"), "")
        Z_Min.z_Price = Dr("MIN_BOUND")
        Z_Max.z_Price = Dr("MAX_BOUND")
        txtRate.Text = Dr("RATE")
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' The start date must be exactly 10 characters with no spaces, so a partly typed masked
        ' date is rejected. The end date is not checked.
        If datStart.z_Text.Contains(" ") OrElse datStart.z_Text.Length <> 10 Then
            E_Error.EmptyError(datStart, "از تاریخ", "")
            Exit Sub
        End If
        ' The upper bound must exceed the lower one, e.g. 100 to 100 is rejected.
        If Z_Max.z_Price <= Z_Min.z_Price Then
            E_Error.EmptyError(Z_Max, "تا مبلغ", "")
            Exit Sub
        End If
        If Val(txtRate.Text) <= 0 Then
            E_Error.EmptyError(txtRate, "نرخ", "")
            Exit Sub
        End If
        ' Adding and editing are checked against separate rights, chosen by vID.
        If vID = 0 AndAlso Not Mdl_User_New() Then Exit Sub
        If vID > 0 AndAlso Not Mdl_User_Edit() Then Exit Sub
        Dim OK As Boolean
        Try
            If vID > 0 Then
                OK = _clsTax.Edit(vID, datStart.z_Text, datEnd.z_Text, Z_Min.z_Price, Z_Max.z_Price, Val(txtRate.Text))
            Else
                OK = _clsTax.AddTax(datStart.z_Text, datEnd.z_Text, Z_Min.z_Price, Z_Max.z_Price, Val(txtRate.Text))
            End If
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "", Nothing)
            ' After an exception the fields keep their values so the user can correct them and
            ' save again.
            Exit Sub
        End Try
        If Not OK Then
            E_Error.MDL_MsgBox("عملیات ثبت با خطا مواجه شد", 0, "", 0)
            Exit Sub
        End If
        ' After a successful save the editor is reset, so the next save adds a new bracket.
        CmdNew_Click(CmdNew, Nothing)
        SMA()
    End Sub

    Public Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim Dr As DataRow = grdTax.CurrentDataRow
        If Dr Is Nothing Then Exit Sub
        If Not Mdl_User_Delete() Then Exit Sub
        ' The prompt names the bracket by its amount bounds.
        If E_Error.MDL_MsgBox("ردیف " & Dr("MIN_BOUND") & " تا " & Dr("MAX_BOUND") & " حذف شود؟", Noe_Msgbox.Msg_Yes_No) <> MsgBoxResult.Yes Then Exit Sub
        If Not _clsTax.DelTax(Dr("ID")) Then E_Error.MDL_MsgBox("عملیات حذف با خطا مواجه شد", 0, "", 0)
        ' The grid reloads even when the delete fails.
        SMA()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
