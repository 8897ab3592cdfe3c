' Edits one mission row in Salary_Mission for an employee and pay period, computing the payment
' amounts before an update or insert. The constructor fills the year and month lists and stores
' the period key "year/month" in cboPayMonth.Tag. Every later change to either list rebuilds that
' key and shows or hides Save from the period's Salary_Header status. Loading fills the controls
' from an existing row, and a successful save sets DialogResult to Yes and disposes the form.
' Enter and Z_KeyLost move focus through the fields in one fixed order.
Imports RALVELIN.Error.RALVELIN_Error
Imports RALVELIN.IO.RALVELIN_IO
Imports RALVELIN.Public.RALVELIN_Public

Public Class frm_S_Mamoriat
    Public TableCode As Long = Nothing, TableName As String = Nothing
    ''' <summary>
    ''' ID_Mission of the row being edited; a value above zero loads and updates that row, otherwise
    ''' saving inserts a new one.
    ''' </summary>
    Dim Code_Mamorait As Long
    ''---------------------------------------------------------------------------
    Private Sub frmClosing( _
        ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosingEventArgs _
        ) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    Private Sub timTool_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timTool.Tick
        ' Fires once to hide the error tooltip on txtMatn, then stops its own timer.
        ToltError.Hide(txtMatn)
        timTool.Enabled = False
    End Sub
    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMatn.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub
    '---------------------------------------------------------------------------    
    Dim _clsBaseinfo As New clsBaseinfo

    ''' <summary>
    ''' Sal must match a TITLE in base-info domain 45, or Select(...)(0) throws; Mah is a CODE in
    ''' domain 46, and with Sal 1402 and Mah 3 the Tag becomes "1402/03".
    ''' </summary>
    Public Sub New(ByVal Code_Mamorait As Long, ByVal Sal As Long, ByVal Mah As Long)
        Me.Code_Mamorait = Code_Mamorait
        InitializeComponent()
        ' Placeholder dates kept unless L_data overwrites them from the stored row.
        Z_date1.z_Text = "1300/01/01"
        Z_Date2.z_Text = "1300/01/01"
        cboFinanceYear.Initialize(_clsBaseinfo.GetDomBaseInfo(45, " ID, TITLE "), "ID", "TITLE", False, "")
        cboFinanceYear.SelectedValue = CType(cboFinanceYear.DataSource, DataTable).Select("TITLE=" & Sal)(0)("ID")
        cboPayMonth.Initialize(_clsBaseinfo.GetDomBaseInfo(46, " CODE, TITLE "), "CODE", "TITLE", False, "")
        cboPayMonth.SelectedValue = Mah
        cboPayMonth.Tag = (Sal & "/" & IIf(Mah < 10, "0" & Mah.ToString, Mah))
    End Sub
    Private Sub cboPayMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPayMonth.SelectedIndexChanged, cboFinanceYear.SelectedIndexChanged
        ' The month number comes from the list position plus one, so the domain 46 list must be in
        ' month order; year text "1402" with index 10 gives "1402/11".
        cboPayMonth.Tag = (cboFinanceYear.Text & "/" & IIf(cboPayMonth.SelectedIndex + 1 < 10, _
                                                   "0" & (cboPayMonth.SelectedIndex + 1).ToString, _
                                                   (cboPayMonth.SelectedIndex + 1)))
        ' A missing header or a status of zero leaves Save visible; a status above zero hides it,
        ' and CmdSave_Click saves only while it is visible.
        If Val(MDL_DB_Find_Data(Me, "Select Status_Mission from Salary_Header Where YearMonth ='" & Replace(CStr(cboPayMonth.Tag), "'", "''") & "'")) > 0 Then
            CmdSave.Visible = False
        Else
            CmdSave.Visible = True
        End If
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Name, 0)
        ''---------------------------------------------------------------------------
        If Code_Mamorait > 0 Then
            L_data()
        End If
    End Sub
    '----------------------------------------------------------------------------
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMatn.KeyPress, txtRoz.KeyPress, txtBey.KeyPress, txtMasafat.KeyPress
        ' Only the three numeric boxes are filtered by MDL_Num_Adad; txtMatn accepts any text.
        Select Case sender.name
            Case txtRoz.Name, txtBey.Name, txtMasafat.Name
                MDL_Num_Adad(e, "")
            Case Else
        End Select
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                Select Case sender.Name
                    Case txtRoz.Name
                        txtBey.Focus()
                    Case txtBey.Name
                        txtMasafat.Focus()
                    Case txtMasafat.Name
                        txtMatn.Focus()
                    Case txtMatn.Name
                        CmdSave.Focus()
                    Case Else
                End Select
        End Select
    End Sub
    Public Sub CmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Each check asks a Yes/No question: Yes returns focus to the bad field, while No lets the
        ' next check run, so a zero employee or zero days can still be saved.
        If Z_SH1.z_ID = 0 AndAlso E_Error.MDL_MsgBox(" شناسایی پرسنل نامعتبر است ", Noe_Msgbox.Question, "", Noe_Button.YesNo) = MsgBoxResult.Yes Then
            Z_SH1.Focus()
        ElseIf Val(txtRoz.Text) = 0 AndAlso E_Error.MDL_MsgBox(" تعداد روز نامعتبر است ", Noe_Msgbox.Question, "", Noe_Button.YesNo) = MsgBoxResult.Yes Then
            txtRoz.Focus()
        ElseIf CmdSave.Visible = True Then
            S_Data()
        End If

    End Sub
    Sub L_data()
        On Error GoTo L0
        Dim Data_Sal As New DataSet
        Dim AdptrSal As SqlClient.SqlDataAdapter = Nothing
        ' If the query fails or finds no row, the controls keep their constructor defaults.
        If Mdl_DB_Open_Data(Me, Data_Sal, "Select * from Salary_Mission Where ID_Mission =" & Code_Mamorait, AdptrSal, "DB") = False Then
            Exit Sub
        End If
        Dim Table_S As DataTable = Data_Sal.Tables("DB")
        If Table_S.Rows.Count = 0 Then
            Exit Sub
        End If
        ' Columns are read by position: 1 EMP, 2 YearMonth, 3–6 start and end date and time, 7–9
        ' the three numeric inputs, 10 the text.
        Z_SH1.z_ID = Table_S.Rows(0)(1)
        ' YearMonth is split as "yyyy/mm"; "1402/07" sets year "1402" and index 6, and each change
        ' raises SelectedIndexChanged, which rebuilds the Tag and the Save visibility.
        cboFinanceYear.Text = Mid(CStr(Table_S.Rows(0)(2)), 1, 4)
        cboPayMonth.SelectedIndex = Val(Mid(CStr(Table_S.Rows(0)(2)), 6, 2)) - 1
        Z_date1.z_Text = CStr(Table_S.Rows(0)(3))
        Z_Time1.Text = CStr(Table_S.Rows(0)(4))
        Z_Date2.z_Text = CStr(Table_S.Rows(0)(5))
        Z_Time2.Text = CStr(Table_S.Rows(0)(6))
        txtRoz.Text = CStr(Table_S.Rows(0)(7))
        txtBey.Text = CStr(Table_S.Rows(0)(8))
        txtMasafat.Text = CStr(Table_S.Rows(0)(9))
        txtMatn.Text = CStr(Table_S.Rows(0)(10))
        Table_S = Nothing
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Text, True, "")
    End Sub


    Private Function S_Data() As Boolean
        On Error GoTo L0

        ' Reads the BaseValue for item code 115 under the employee's EMPLOYEE_NEZAM entry in
        ' domain 14; the next query does the same for code 109.
        Dim Sal_Roz As Long = MDL_DB_Find_Data(Me, "Select V.Value From PEOPLE P Inner Join BaseInfo B On P.EMPLOYEE_NEZAM = B.CODE AND B.DOMI_ID = 14 Inner Join BaseInfo BB On B.id = BB.BI_ID AND BB.CODE = 115 Inner Join BaseValue V On BB.id = V.BSI_ID Where P.EMP = " & Z_SH1.z_ID)
        Dim Sal_Kar As Long = MDL_DB_Find_Data(Me, "Select V.Value From PEOPLE P Inner Join BaseInfo B On P.EMPLOYEE_NEZAM = B.CODE AND B.DOMI_ID = 14 Inner Join BaseInfo BB On B.id = BB.BI_ID AND BB.CODE = 109 Inner Join BaseValue V On BB.id = V.BSI_ID Where P.EMP = " & Z_SH1.z_ID)
        ' txtRoz and txtBey are percentages of Sal_Roz; with Sal_Roz 500000 and txtRoz 30 the
        ' result is 150000, and a fractional result is rounded when assigned to Long.
        Dim Roz As Long = (Sal_Roz * Val(txtRoz.Text)) / 100
        Dim BeyTut As Long = (Sal_Roz * Val(txtBey.Text)) / 100
        ' Distance is a straight multiple: Sal_Kar 2000 times Masafat 50 gives 100000.
        Dim Masafat As Long = Sal_Kar * Val(txtMasafat.Text)

        Dim TmpSql As String = ""
        ' Text values are quoted with single quotes doubled, and numbers go through Val, so empty
        ' boxes are written as 0.
        If Code_Mamorait > 0 Then
            TmpSql = " Update Salary_Mission Set "
            TmpSql &= "EMP=" & Z_SH1.z_ID
            TmpSql &= ",YearMonth='" & Replace(CStr(cboPayMonth.Tag), "'", "''") & "'"
            TmpSql &= ",Date_Start='" & Replace(CStr(Z_date1.z_Text), "'", "''") & "'"
            TmpSql &= ",Time_Start='" & Replace(Z_Time1.Text, "'", "''") & "'"
            TmpSql &= ",Date_End='" & Replace(CStr(Z_Date2.z_Text), "'", "''") & "'"
            TmpSql &= ",Time_End='" & Replace(Z_Time2.Text, "'", "''") & "'"
            TmpSql &= ",Per_Roz=" & Val(txtRoz.Text)
            TmpSql &= ",Per_Beytote=" & Val(txtBey.Text)
            TmpSql &= ",Masafat=" & Val(txtMasafat.Text)
            TmpSql &= ",Matn_Mission='" & Replace(txtMatn.Text, "'", "''") & "'"
            TmpSql &= ",Price_D=" & Roz
            TmpSql &= ",Price_N=" & BeyTut
            TmpSql &= ",Price_C=" & Masafat
            TmpSql &= " Where ID_Mission = " & Code_Mamorait
        Else
            TmpSql = "Insert into Salary_Mission (EMP,YearMonth,Date_Start,Time_Start,Date_End,Time_End,Per_Roz,Per_Beytote,Masafat,Matn_Mission,Price_D,Price_N,Price_C) values("
            TmpSql &= (Z_SH1.z_ID & "")
            TmpSql &= (",'" & Replace(CStr(cboPayMonth.Tag), "'", "''") & "'")
            TmpSql &= (",'" & Replace(CStr(Z_date1.z_Text), "'", "''") & "'")
            TmpSql &= (",'" & Replace(Z_Time1.Text, "'", "''") & "'")
            TmpSql &= (",'" & Replace(CStr(Z_Date2.z_Text), "'", "''") & "'")
            TmpSql &= (",'" & Replace(Z_Time2.Text, "'", "''") & "'")
            TmpSql &= ("," & Val(txtRoz.Text))
            TmpSql &= ("," & Val(txtBey.Text))
            TmpSql &= ("," & Val(txtMasafat.Text))
            TmpSql &= (",'" & Replace(txtMatn.Text, "'", "''") & "'")
            TmpSql &= ("," & Roz)
            TmpSql &= ("," & BeyTut)
            TmpSql &= ("," & Masafat)
            TmpSql &= (")")
        End If
        ' A failed command returns False and leaves the form open for correction.
        If Mdl_DB_Sql_Command(Me, TmpSql, True, "") = False Then
            Exit Function
        End If

        ' Yes tells the caller the row was written.
        DialogResult = Windows.Forms.DialogResult.Yes
        Dispose()
        Return True
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Text, True, "")
    End Function

    ''' <summary>
    ''' Focus runs Z_SH1, date 1, time 1, date 2, time 2, then continues through the Enter chain in
    ''' TextBox_KeyPress to Save.
    ''' </summary>
    Private Sub Z_date1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_date1.Z_KeyLost
        Z_Time1.Focus()
    End Sub

    Private Sub Z_date2_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Date2.Z_KeyLost
        Z_Time2.Focus()
    End Sub

    Private Sub Z_Time1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Time1.Z_KeyLost
        Z_Date2.Focus()
    End Sub

    Private Sub Z_Time2_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Time2.Z_KeyLost
        txtRoz.Focus()
    End Sub

    Private Sub Z_SH1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_SH1.Z_KeyLost
        Z_date1.Focus()
    End Sub

    Private Sub txtRoz_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRoz.TextChanged, txtBey.TextChanged, txtMasafat.TextChanged
        ' Each box without a decimal point is rewritten as its numeric value, so empty text
        ' becomes "0", and the caret is put at the end. The second TextChanged this raises sets
        ' the same text, so it stops there.
        If InStr(CStr(sender.Text), ".") = 0 Then
            sender.Text = Val(sender.Text)
            sender.SelectionStart = Len(CStr(sender.Text))
        End If
    End Sub
End Class
