''' <summary>
''' Edits one row of the S_Workshop table, either an existing row picked by TableCode or a new one.
''' The caller sets TableCode before the form loads. Load copies it into Code_Workshop and, when it
''' is positive, L_data fills the text boxes from the row. Pressing Enter moves focus field by field
''' toward CmdSave. Saving checks the code and name, then S_Data writes an Update or an Insert, sets
''' DialogResult to Yes and disposes the form. Runtime errors in loading or saving go to
''' E_Error.Error_Box.
''' </summary>
Public Class frm_WorkShop
    Public TableCode As Long
    Public TableName As String

    ''' <summary>
    ''' Field initializers run during construction, before any caller can assign TableCode, so this
    ''' starts at 0 and Frm_Load copies the value again.
    ''' </summary>
    Private Code_Workshop As Long = TableCode

    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub


    ''' <summary>
    ''' The timer makes the txtCode tooltip disappear once, then switches itself off until something
    ''' re-enables it.
    ''' </summary>
    Private Sub timTool_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timTool.Tick
        ToltError.Hide(txtCode)
        timTool.Enabled = False
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBime.GotFocus, txt_ADD.GotFocus, txt_Kar.GotFocus, txtMaliat.GotFocus, txt_Name.GotFocus, txtCode.GotFocus
        Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBime.LostFocus, txt_ADD.LostFocus, txt_Kar.LostFocus, txtMaliat.LostFocus, txt_Name.LostFocus, txtCode.LostFocus
        Mdl_LostFocus(sender, True)
    End Sub


    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Code_Workshop = TableCode
        MdlsGraphic.Mdl_GraphicLoad(Me, Me.Name, 0)
        If Code_Workshop > 0 Then L_data()

    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBime.KeyPress, txt_ADD.KeyPress, txt_Kar.KeyPress, txtMaliat.KeyPress, txt_Name.KeyPress, txtCode.KeyPress
        With sender
            Select Case .name
                Case txtCode.Name, txtBime.Name, txtMaliat.Name
                    ' Only keystrokes in txtCode, txtBime and txtMaliat pass through MDL_Num_Adad;
                    ' the other boxes take input unfiltered.
                    MDL_Num_Adad(e, "")
            End Select
            ' Keys other than Enter stop here; Enter moves focus along the chain txtCode,
            ' txt_Name, txt_Kar, txt_ADD, txtBime, txtMaliat, CmdSave.
            If e.KeyChar <> Chr(Keys.Enter) Then Exit Sub
            Select Case .Name
                Case txtCode.Name
                    txt_Name.Focus()
                Case txt_Name.Name
                    txt_Kar.Focus()
                Case txt_Kar.Name
                    txt_ADD.Focus()
                Case txt_ADD.Name
                    txtBime.Focus()
                Case txtBime.Name
                    txtMaliat.Focus()
                Case txtMaliat.Name
                    CmdSave.Focus()
            End Select
        End With
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        If Val(txtCode.Text) = 0 AndAlso E_Error.MDL_MsgBox(" کد کارگاه نامعتبر است ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Box_Critical, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.Btn_Ok) = MsgBoxResult.Yes Then
            txtCode.Focus()
        ElseIf txt_Name.Text = "" AndAlso E_Error.MDL_MsgBox(" نام کارگاه نامعتبر است ", RALVELIN.Error.RALVELIN_Error.Noe_Msgbox.Box_Critical, "", RALVELIN.Error.RALVELIN_Error.Noe_Button.Btn_Ok) = MsgBoxResult.Yes Then
            txt_Name.Focus()
        Else
            ' CmdSave_Click is Public and may be called while the button is hidden, so this keeps
            ' a hidden Save from writing.
            If CmdSave.Visible = False Then Exit Sub
            S_Data()
        End If

    End Sub

    Public Sub L_data()
        On Error GoTo L0
        Dim DS As New DataSet
        Dim Dt As DataTable
        ' The query is built from Code_Workshop, and the result is expected in a table named "DB".
        If MDL_DB_Open_Data(Me, DS, "Select * from S_Workshop Where Code_Workshop =" & Code_Workshop) = False Then Exit Sub
        Dt = DS.Tables("DB")
        If (Dt.Rows.Count = 0) Then Exit Sub
        txtCode.Text = Dt.Rows(0).Item("Code_Workshop")
        txt_Name.Text = Dt.Rows(0).Item("Name_Workshop")
        txt_Kar.Text = Dt.Rows(0).Item("Kar_Workshop")
        txt_ADD.Text = Dt.Rows(0).Item("ADD_Workshop")
        txtBime.Text = Dt.Rows(0).Item("Bime_Workshop")
        txtMaliat.Text = Dt.Rows(0).Item("Tax_Workshop")
        ' The code box is locked for existing rows, while the Update's Where clause still uses the
        ' code the form was opened with.
        txtCode.Enabled = False
        Dt = Nothing : Exit Sub
L0:     E_Error.Error_Box(Err(), Me, "L_Data_" & Me.Text)
        Exit Sub
    End Sub


    Private Function S_Data() As Boolean
        On Error GoTo L0
        Dim Str_Sql As String = ""
        ' A positive code chooses Update and zero chooses Insert; for example TableCode 12 ends
        ' with "Where Code_Workshop = 12".
        If Code_Workshop > 0 Then
            Str_Sql = " Update S_Workshop Set "
            ' Val reads the leading number, so "12a" is stored as 12.
            Str_Sql = Str_Sql & "Code_Workshop=" & Val(txtCode.Text)
            ' Single quotes are doubled so they stay inside the SQL literal; O'Neil becomes
            ' 'O''Neil'.
            Str_Sql = Str_Sql & ",Name_Workshop='" & Replace(txt_Name.Text, "'", "''") & "'"
            Str_Sql = Str_Sql & ",Kar_Workshop='" & Replace(txt_Kar.Text, "'", "''") & "'"
            Str_Sql = Str_Sql & ",ADD_Workshop='" & Replace(txt_ADD.Text, "'", "''") & "'"
            Str_Sql = Str_Sql & ",Bime_Workshop='" & Replace(txtBime.Text, "'", "''") & "'"
            Str_Sql = Str_Sql & ",Tax_Workshop='" & Replace(txtMaliat.Text, "'", "''") & "'"
            Str_Sql = Str_Sql & " Where Code_Workshop = " & Code_Workshop
        Else
            Str_Sql = "Insert into S_Workshop (Code_Workshop,Name_Workshop,Kar_Workshop,ADD_Workshop,Bime_Workshop,Tax_Workshop) values("
            Str_Sql = Str_Sql & Val(txtCode.Text)
            Str_Sql = Str_Sql & ",'" & Replace(txt_Name.Text, "'", "''") & "'"
            Str_Sql = Str_Sql & ",'" & Replace(txt_Kar.Text, "'", "''") & "'"
            Str_Sql = Str_Sql & ",'" & Replace(txt_ADD.Text, "'", "''") & "'"
            Str_Sql = Str_Sql & ",'" & Replace(txtBime.Text, "'", "''") & "'"
            Str_Sql = Str_Sql & ",'" & Replace(txtMaliat.Text, "'", "''") & "'"
            Str_Sql = Str_Sql & ")"
        End If

        If MDL_DB_Sql_Command(Me, Str_Sql) = False Then Exit Function
        ' DialogResult Yes tells the caller that the save succeeded; it is set before Dispose
        ' closes the form.
        DialogResult = Windows.Forms.DialogResult.Yes
        Me.Dispose()

        Return True
' Reached only through the On Error jump, because Return comes first; the function then returns
' its default False.
L0:     E_Error.Error_Box(Err(), Me, "S_Data_" & Me.Text)
    End Function

End Class
