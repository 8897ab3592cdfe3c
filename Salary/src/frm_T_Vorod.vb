''' <summary>
''' Edits or creates one Salary_Arrival row, holding an employee, a date, start and end times, two
''' check flags, and computed extra and short minutes. The constructor's id picks the mode: above
''' zero, Load reads that row and S_Data issues an Update; otherwise S_Data issues an Insert. Load
''' also reads the allowed start and end times from Setting. The Change handler compares the worked
''' span with the allowed span and stores the difference in T_Ezafe or T_Kasr, so these fields hold
''' the last computed values when S_Data writes them. A successful save closes the form with
''' DialogResult Yes.
''' </summary>
Public Class frm_T_Vorod
    Public TableCode As Long
    Public TableName As String
    '-----------------------------------------------
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Mdl_FrmClosing(Me, Nothing)
    End Sub
    '-----------------------------------------------
    Private Sub timTool_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timTool.Tick
        ' Hides the tooltip shown on Z_SH1 and stops the timer, so each enable gives one tick.
        ToltError.Hide(Z_SH1)
        timTool.Enabled = False
    End Sub
    '-----------------------------------------------
    Dim Code_Arrival As Long
    ''' <summary>
    ''' Minutes worked beyond the allowed span and minutes short of it; set only by the Change
    ''' handler and written by S_Data.
    ''' </summary>
    Dim T_Ezafe As Integer
    Dim T_Kasr As Integer
    '-----------------------------------------------
    Public Sub New(ByVal Code_Arrival As Long)
        Me.Code_Arrival = Code_Arrival
        InitializeComponent()
        Z_date1.z_Text = MeDate
        ' Runs before Load fills Z_Time_S_In and Z_Time_S_Out, so it copies the values those
        ' controls hold right after InitializeComponent.
        Z_Time_Start.Text = Z_Time_S_In.Text
        Z_Time_END.Text = Z_Time_S_Out.Text
    End Sub
    '-----------------------------------------------
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Mdl_GraphicLoad(Me, Me.Name, 0)
        ' The query selects two columns, and the result is assigned to the allowed start time.
        Z_Time_S_In.Text = Mdl_DB_Find_Dual_Data(Me, "Select Time_Start,Time_End From Setting ", Z_Time_S_Out.Text, Nothing, Nothing, Nothing, Nothing)
        If Code_Arrival > 0 Then
            L_data()
        End If
    End Sub
    '-----------------------------------------------
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' With no employee chosen, Yes returns focus to the employee field and aborts; No goes on
        ' and saves with EMP 0.
        If Z_SH1.z_ID = 0 Then
            If (E_Error.MDL_MsgBox(" شناسایی پرسنل نامعتبر است ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.msgYesNo, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.btnDefault) = MsgBoxResult.Yes) Then
                Z_SH1.Focus()
                Exit Sub
            End If
        End If
        ' The save runs only while the button is visible, even when this handler is called from
        ' code.
        If Not CmdSave.Visible = True Then Exit Sub
        S_Data()
    End Sub
    '-----------------------------------------------
    Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        Dim DT As DataTable
        '-----------------------------------------------
        If Mdl_DB_Open_Data(Me, DS, "Select * from Salary_Arrival Where ID_Arrival =" & Code_Arrival, Nothing, "DB") Then
            DT = DS.Tables("DB")
            ' An empty result leaves the constructor defaults in place.
            If DT.Rows.Count = 0 Then Exit Sub
            Z_SH1.z_ID = DT.Rows(0)("EMP")
            Z_date1.z_Text = DT.Rows(0)("Date_Arrival")
            Z_Time_Start.Text = DT.Rows(0)("Time_Start")
            Z_Time_END.Text = DT.Rows(0)("Time_End")
            ' The stored flag is negated into a CheckState: a Boolean True, which VB converts to
            ' -1, becomes 1 (Checked), and 0 stays Unchecked.
            CHB_Ezafe.CheckState = DT.Rows(0)("IS_Ezafe") * -1
            CHB_Gheybat.CheckState = DT.Rows(0)("IS_Gheybat") * -1
            DT = Nothing
        End If
        '-----------------------------------------------
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data_" & Me.Text, True, "")
    End Sub
    '-----------------------------------------------
    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim SQL As String = ""
        If Code_Arrival > 0 Then
            SQL = " Update Salary_Arrival Set "
            SQL += "EMP=" & Z_SH1.z_ID 'z_SH
            ' Single quotes are doubled so the text stays inside its SQL string literal.
            SQL += ",Date_Arrival='" & Replace(Z_date1.z_Text, "'", "''") & "'"
            SQL += ",Time_Start='" & Replace(Z_Time_Start.Text, "'", "''") & "'"
            SQL += ",Time_End='" & Replace(Z_Time_END.Text, "'", "''") & "'"
            SQL += ",IS_Ezafe=" & CHB_Ezafe.CheckState
            SQL += ",IS_Gheybat=" & CHB_Gheybat.CheckState
            SQL += ",T_Ezafe =" & T_Ezafe
            SQL += ",T_Kasr =" & T_Kasr
            SQL += " Where ID_Arrival = " & Code_Arrival
        Else
            SQL = "Insert into Salary_Arrival (EMP,Date_Arrival,Time_Start,Time_End,IS_Ezafe,IS_Gheybat,T_Ezafe,T_Kasr) values("
            SQL += Z_SH1.z_ID & ""
            SQL += ",'" & Replace(Z_date1.z_Text, "'", "''") & "'"
            SQL += ",'" & Replace(Z_Time_Start.Text, "'", "''") & "'"
            SQL += ",'" & Replace(Z_Time_END.Text, "'", "''") & "'"
            SQL += "," & CHB_Ezafe.CheckState
            SQL += "," & CHB_Gheybat.CheckState
            SQL += "," & T_Ezafe
            SQL += "," & T_Kasr
            SQL += ")"
        End If
        ' On failure the form stays open; on success it reports Yes to the caller and is disposed.
        If Mdl_DB_Sql_Command(Me, SQL, True, "") = False Then Return False
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Dispose()
        Return True
' Reached only through On Error, because every normal path returns before this label.
L0:
        E_Error.Error_Box(Err, Me, "S_Data_" & Me.Text, True, "")
        Return False
    End Function
    '-----------------------------------------------
    Private Sub Z_date1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_date1.Z_KeyLost
        Z_Time_Start.Focus()
    End Sub
    '-----------------------------------------------
    Private Sub Z_Time1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Time_Start.Z_KeyLost
        Z_Time_END.Focus()
    End Sub
    '-----------------------------------------------
    Private Sub Z_Time2_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_Time_END.Z_KeyLost
        CmdSave.Focus()
    End Sub
    '-----------------------------------------------
    Private Sub Z_SH1_Z_KeyLost(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Z_SH1.Z_KeyLost
        Z_date1.Focus()
    End Sub
    '-----------------------------------------------
    Private Sub Z_Time2_Change(ByVal Sender As Object, ByVal e As System.EventArgs) Handles Z_Time_Start.Change, Z_Time_END.Change, Z_Time_S_In.Change, Z_Time_S_Out.Change
        ' All four times sit on the same fixed day, so only hour and minute count, and a span
        ' crossing midnight is measured backwards: 22:00 to 02:00 gives 20 hours.
        Dim D1 As Date = New Date(2000, 1, 1, Z_Time_Start.Z_Hour, Z_Time_Start.Z_Minute, 0)
        Dim D2 As Date = New Date(2000, 1, 1, Z_Time_END.Z_Hour, Z_Time_END.Z_Minute, 0)
        Dim D3 As Date = New Date(2000, 1, 1, Z_Time_S_In.Z_Hour, Z_Time_S_In.Z_Minute, 0)
        Dim D4 As Date = New Date(2000, 1, 1, Z_Time_S_Out.Z_Hour, Z_Time_S_Out.Z_Minute, 0)

        Dim HT As Integer = Math.Abs(DateDiff(DateInterval.Hour, D1, D2))
        ' For example, a span from 08:00 to 17:30 gives HT 9 and MT 570, so Z_Time3 shows 9 hours
        ' 30 minutes.
        Dim MT As Integer = Math.Abs(DateDiff(DateInterval.Minute, D1, D2))
        Z_Time3.Z_Hour = HT
        Z_Time3.Z_Minute = MT - (HT * 60)

        Dim HT1 As Integer = Math.Abs(DateDiff(DateInterval.Hour, D3, D4))
        Dim MT1 As Integer = Math.Abs(DateDiff(DateInterval.Minute, D3, D4))
        Z_Time_Mojaz.Z_Hour = HT1
        Z_Time_Mojaz.Z_Minute = MT1 - (HT1 * 60)

        ' Both results are reset first, so when the spans are equal both stay at 0:0 and no extra
        ' or short time is stored.
        Z_Time4.Text = "0:0"
        Z_Time5.Text = "0:0"
        T_Ezafe = 0
        T_Kasr = 0

        If MT > MT1 Then
            ' Worked 570 minutes against an allowed 480 gives T_Ezafe 90, shown as 1 hour 30
            ' minutes.
            T_Ezafe = Math.Abs(MT - MT1)
            Dim HTT As Integer = (MT - MT1) \ 60
            Z_Time4.Z_Hour = HTT
            Z_Time4.Z_Minute = (MT - MT1) - (HTT * 60)
        End If

        If MT < MT1 Then
            ' Worked 420 minutes against an allowed 480 gives T_Kasr 60, shown as 1 hour 0
            ' minutes.
            T_Kasr = Math.Abs(MT1 - MT)
            Dim HTT As Integer = (MT1 - MT) \ 60
            Z_Time5.Z_Hour = HTT
            Z_Time5.Z_Minute = (MT1 - MT) - (HTT * 60)
        End If
    End Sub
    '-----------------------------------------------
    Private Sub cmd_STime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_STime.Click
        ' Saves the allowed times as the new defaults; the statement has no Where clause, so every
        ' Setting row gets them.
        Mdl_DB_Sql_Command(Me, "Update Setting Set Time_Start = '" & Replace(Z_Time_S_In.Text, "'", "''") & "',Time_End = '" & Replace(Z_Time_S_Out.Text, "'", "''") & "'", True, "")
    End Sub
    '-----------------------------------------------
End Class
