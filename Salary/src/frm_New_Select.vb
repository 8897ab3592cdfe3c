''' <summary>
''' Dialog that adds or edits one row, holding a numeric code and a text name, in a table chosen at
''' run time through its public fields. Before showing it, the caller sets Name_Fild (the table),
''' Name_ID (the key column), Name_Name (the name column), me_Caption and Code_Data. On load,
''' Code_Data above zero fills the boxes from that row; otherwise TextBox1 gets a value from
''' Mdl_DB_Max_Data. Saving checks both boxes, then S_Data inserts or updates the row, sets
''' DialogResult to Yes and clears the form for the next entry.
''' </summary>
Public Class frm_New_Select
    Dim zN_Select As Mdls_Zaldelor.Zen_Noe_Select
    Public Name_Fild As String
    Public Name_ID As String
    Public me_Caption As String
    ''' <summary>
    ''' Key of the row being edited. Zero means a new row, and Empty sets it back to zero after each
    ''' save.
    ''' </summary>
    Public Code_Data As Long
    Public Name_Name As String
    Public MeName As String


  
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MdlsPoblic.Mdl_FrmClosing(Me, Nothing)
    End Sub
    Public Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MdlsGraphic.Mdl_GraphicLoad(Me, Me.Name, 0)
        Me.Text = me_Caption
        If Code_Data > 0 Then
            L_data()
        Else
            Me.TextBox1.Text = CStr(MdlsDataBank.Mdl_DB_Max_Data(Me, Name_Fild, Name_ID, 1))
        End If

    End Sub
    Public Sub Empty()

        Code_Data = 0
        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Val gives 0 for text with no leading number, so "abc" is rejected the same as "0". Codes
        ' must be 1 or more.
        If Val(Me.TextBox1.Text) < 1 Then
            E_Error.EmptyError(Me.TextBox1, Me.Label1.Text, "")
            Exit Sub
        End If

        If Me.TextBox2.Text = "" Then
            E_Error.EmptyError(Me.TextBox2, Me.Label2.Text, "")
            Exit Sub
        End If
        S_Data()
        Me.TextBox1.Focus()
    End Sub

    Public Sub L_data()
        On Error GoTo L0
        Dim ds As New DataSet
        MdlsDataBank.Mdl_DB_Open_Data(Me, ds, "Select * From " & Name_Fild _
                & " Where " & Name_ID & " = " & Code_Data, Nothing, "DB")
        ' Reads the first two columns by position, so the table must list the code first and the
        ' name second. If no row matches, Rows(0) raises and the handler below reports it.
        Me.TextBox1.Text = ds.Tables(0).Rows(0).Item(0).ToString
        Me.TextBox2.Text = ds.Tables(0).Rows(0).Item(1).ToString

Loop_:
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data", True, "")
        ' Jumps back so that, after the error is reported, the sub leaves through its single exit.
        GoTo Loop_
    End Sub
    Private Sub S_Data()
        On Error GoTo L0
        Dim Sql_1 As String

        ' Builds an insert when no row has the current Code_Data or when Code_Data is 0, and an
        ' update otherwise. Or evaluates both sides, so the lookup runs even when Code_Data is 0.
        If (MDL_DB_Find_Data(Me, "Select * From " & Me.Name_Fild _
                        & " Where " & Me.Name_ID & " = " & Me.Code_Data) Is Nothing _
                        Or Me.Code_Data = 0) Then
            ' A_T_Groh rows also get Code_A_GH set to 0 and NG set to "0-" plus the code. For
            ' example, code 7 stores '0-7'.
            If Me.Name_Fild = "A_T_Groh" Then
                Sql_1 = "Insert Into " & Me.Name_Fild & "(" & Me.Name_ID & "," & Me.Name_Name & ",Code_A_GH,NG) VALUES (" _
                     & Val(TextBox1.Text) & ",'" & Me.TextBox2.Text.Trim.Replace("'", "''") & "',0,'0-" + CStr(Val(TextBox1.Text)) & "')"
            Else
                Sql_1 = "Insert Into " & Me.Name_Fild & "(" & Me.Name_ID & "," & Me.Name_Name & ") VALUES (" _
                      & Val(TextBox1.Text) & ",'" & Me.TextBox2.Text.Trim.Replace("'", "''") & "')"
            End If

        Else
            ' The update can change the key itself. Editing row 5 and typing 9 renumbers that row
            ' to 9.
            Sql_1 = "Update " & Me.Name_Fild & " Set " & Me.Name_ID & "= " & Val(Me.TextBox1.Text) & "," _
                    & Me.Name_Name & "= '" + Me.TextBox2.Text.Trim.Replace("'", "''") + "' Where " & Me.Name_ID & " = " & Me.Code_Data
        End If
        ' On failure the sub returns without clearing, so the typed values stay in the boxes.
        If Not Mdl_DB_Sql_Command(Me, Sql_1, True, "") Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.Yes

        ' Clearing sets Code_Data to 0, so each later save on this form inserts a new row.
        Me.Empty()
Loop_:
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "S_Data", True, "")
        GoTo Loop_
    End Sub
    Private Sub timTool_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timTool.Tick
        Me.ToltError.Hide(Me.TextBox1)
        ' Disabling the timer makes it hide the tooltip once per start.
        Me.timTool.Enabled = False
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
            TextBox1.KeyPress, TextBox2.KeyPress

        Select Case sender.name
            Case Me.TextBox1.Name
                ' Keys typed into TextBox1 pass through MDL_Num_Adad before the Enter check below.
                MouseKeybord.MDL_Num_Adad(e, "")
        End Select
        ' Enter moves focus from TextBox1 to TextBox2 and then to the Save button.
        If Not e.KeyChar = Chr(13) Then Exit Sub
        Select Case sender.Name
            Case Me.TextBox1.Name
                Me.TextBox2.Focus()
            Case Me.TextBox2.Name
                Me.CmdSave.Focus()

        End Select
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles TextBox1.GotFocus, TextBox2.GotFocus
        MdlsGraphic.Mdl_GotFocus(sender, True)
    End Sub
    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles TextBox1.LostFocus, TextBox2.LostFocus
        MdlsGraphic.Mdl_LostFocus(sender, True)
    End Sub

End Class
