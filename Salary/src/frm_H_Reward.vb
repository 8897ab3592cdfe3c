''' <summary>
''' Lets the user enter each active employee's reward for one pay month. SMA lists the active
''' employees from vwPEO_PST_Last, left-joined to their Salary_Reward row for the month in
''' cboPayMonth.Tag, so an employee with no reward shows a blank amount. Year and month changes
''' rebuild the tag and reload the list, but only once Frm_Load has finished. CmdSave_Click writes
''' the edited rows back and then reloads, which clears their edit state.
''' </summary>
Public Class frm_H_Reward
    ''' <summary>
    ''' Stays False until Frm_Load's first SMA has run, so combo events raised before then do not
    ''' reload the grid or rebuild the tag.
    ''' </summary>
    Private isLoad As Boolean = False

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        Mdl_Month_Load(cboFinanceYear, cboPayMonth)
        grdReward.Initialize2("شناسایی:EMP:80;نام:NAME:100;نام خانوادگی:FAMILY:150;عنوان پست:Post_Title:150;مبلغ پاداش:Price_Reward:150:Num", False)
        ' The reward amount is the only column the user can type into.
        grdReward.ReadOnly("Price_Reward") = False
        SMA()
        isLoad = True
    End Sub

    ''' <summary>
    ''' Active employees with their reward of the month in Salary_Reward (blank when none).
    ''' </summary>
    Public Sub SMA()
        Dim Dt As New DataTable
        Dim Da As New SqlClient.SqlDataAdapter("Select PEO.EMP, PEO.NAME, PEO.FAMILY, PEO.Post_Title, R.Price_Reward From vwPEO_PST_Last PEO " & _
            "Left Join Salary_Reward R On R.EMP = PEO.EMP And R.YearMonth = @YearMonth Where ISNULL(PEO.PersActive,0) = @Active Order By PEO.EMP", E_Data.Con)
        Da.SelectCommand.Parameters.AddWithValue("@YearMonth", cboPayMonth.Tag)
        ' The view's flag goes through ISNULL, so an employee whose flag is null counts as 0.
        Da.SelectCommand.Parameters.AddWithValue("@Active", Pers_Active)
        Try
            Da.Fill(Dt)
        Catch ex As Exception
            ' After a failed query the grid is still bound, to the empty table.
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
        grdReward.DataSource = Dt
    End Sub

    Private Sub cboPayMonth_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPayMonth.SelectedIndexChanged, cboFinanceYear.SelectedIndexChanged
        If Not isLoad Then Exit Sub
        Mdl_Month_Tag(cboFinanceYear, cboPayMonth)
        SMA()
    End Sub

    ''' <summary>
    ''' Each changed row replaces the employee's reward of the month; a zero amount removes it.
    ''' </summary>
    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        Dim Dt As DataTable = Mdl_Grid_Table(grdReward)
        If Dt Is Nothing Then Exit Sub
        ' Delete-then-insert keeps at most one row per employee and month. An amount of 0 runs
        ' only the delete, so the employee's reward for that month is removed.
        Dim Cmd As New SqlClient.SqlCommand("Delete From Salary_Reward Where EMP = @EMP And YearMonth = @YearMonth" & vbCrLf & _
            "If @Price <> 0 Insert Into Salary_Reward (EMP, YearMonth, Price_Reward) Values (@EMP, @YearMonth, @Price)", E_Data.Con)
        Cmd.Parameters.AddWithValue("@YearMonth", cboPayMonth.Tag)
        Cmd.Parameters.Add("@EMP", SqlDbType.BigInt)
        Cmd.Parameters.Add("@Price", SqlDbType.Int)
        Try
            For Each Dr As DataRow In Dt.Rows
                ' Only rows the grid marks as edited are written.
                If Dr.RowState = DataRowState.Unchanged Then Continue For
                Cmd.Parameters("@EMP").Value = Dr("EMP")
                ' A blank amount becomes 0 through NVL, so clearing the cell deletes the reward.
                ' Val("1500") gives 1500.
                Cmd.Parameters("@Price").Value = Val(NVL(Dr("Price_Reward"), 0))
                Cmd.ExecuteNonQuery()
            Next
            ' Each row is its own command, so an error stops the loop with the earlier rows
            ' already written.
            E_Error.MDL_MsgBox("ثبت با موفقیت انجام شد", 0, "", 0)
        Catch ex As Exception
            E_Error.Error_Box(ex, Me, True, "", Nothing)
        End Try
        SMA()
    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
End Class
