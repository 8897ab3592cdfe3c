Public Class frmEdit_EMP
    Private _clsPeople As New clsPeople

    ''' <summary>
    ''' vID is the PEOPLE.ID of the chosen row; its EMP is the number that is changed.
    ''' </summary>
    Public Sub New(ByVal vID As Int64)
        InitializeComponent()
        Dim dt As DataTable = _clsPeople.Row.Select(" ID=" & vID, " EMP, NAME, FAMILY ", "")
        txtEMP_OLD.Text = dt.Rows(0)("EMP")
        lblName.Text = NVL(dt.Rows(0)("NAME"), "") & " " & NVL(dt.Rows(0)("FAMILY"), "")
    End Sub

    Public Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' EditEMP puts the number into its SQL unquoted, so only a whole number is let through, and
        ' a number already held by another person would merge the two.
        Dim vEMP As String = txtEMP_NEW.Text.Trim
        If vEMP = "" OrElse vEMP Like "*[!0-9]*" Then
            MessageBox.Show(" شماره پرسنلی نامعتبر است ")
            txtEMP_NEW.Focus()
            Exit Sub
        End If
        If _clsPeople.Row.Select(" EMP=" & vEMP, " ID ", "").Rows.Count > 0 Then
            MessageBox.Show(" این شماره پرسنلی قبلا ثبت شده است ")
            txtEMP_NEW.Focus()
            Exit Sub
        End If
        E_Data.Begin_Transaction("BT")
        Try
            _clsPeople.EditEMP(txtEMP_OLD.Text, vEMP)
            E_Data.Commit_Transaction("BT")
        Catch ex As Exception
            E_Data.RollBack_Transaction()
            MessageBox.Show("عملیات ثبت با خطا مواجه شد" & vbCrLf & ex.Message)
            Exit Sub
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
