Imports System.Data.SqlClient
Public Class frm_ST_Groh_DTL
    ''' <summary>
    ''' Table name that also forms the column names Code_&lt;table&gt; and Name_&lt;table&gt; in
    ''' every query built here.
    ''' </summary>
    Private Name_Table As String
    ''' <summary>
    ''' Zero or less means a new record; otherwise the code of the record being edited, and the key
    ''' that the Update matches on.
    ''' </summary>
    Private Code_Data As Long
    Private Code_GH As Long
    Private NG As String
    Private Sub frmClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The ByRef Code_Data and Name_Save parameters return the result, and the other parameters
    ''' hide the fields of the same name, so Me. is needed to reach the fields.
    ''' </summary>
    Public Sub New(Name_Table As String, ByRef Code_Data As Long, Code_GH As Long, NG As String, ByRef Name_Save As String, Name_Code_C_GH As String)
        Me.Name_Table = Name_Table
        Me.Code_Data = Code_Data
        Me.Code_GH = Code_GH
        Me.NG = NG
        InitializeComponent()
        Z_Groh1.zName_Table = Name_Table
        Z_Groh1.Name_Code_C_GH = Name_Code_C_GH
        AddHandler Me.KeyDown, AddressOf MouseKeybord.MDL_Hot_key 'تعريف کليد صندر اش
        ' The modal dialog opens inside the constructor, so the caller gets its results as soon as
        ' New returns. A Yes result copies out the saved code and name; any other result returns 0
        ' and Nothing.
        If Me.ShowDialog() = Windows.Forms.DialogResult.Yes Then
            Code_Data = Me.Code_Data
            Name_Save = Me.Name_Save
        Else
            Code_Data = 0
            Name_Save = Nothing
        End If
    End Sub

    Private Sub Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Z_Groh1.ID = Code_GH
        ' An existing code loads that record's data. Otherwise the code box is filled by
        ' Mdl_DB_Max_Data, called with this table's code column and 100.
        If Code_Data > 0 Then 'Edit
            L_data()
        Else 'New             
            txtCode.Text = Mdl_DB_Max_Data(Me, Name_Table, "Code_" & Name_Table, 100)
        End If
    End Sub
    Sub CmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSave.Click
        ' Checks run in order, and the first empty or invalid field is reported while the rest are
        ' skipped. Setting DialogResult to Yes closes the dialog and hands control back to the
        ' constructor.
        If Val(txtCode.Text) < 1 Then
            E_Error.EmptyError(txtCode, Label1.Text, "")
        ElseIf ((txtName.Text = "")) Then
            E_Error.EmptyError(txtName, Label2.Text, "")
        ElseIf ((Z_Groh1.Text = "")) Then
            E_Error.EmptyError(Z_Groh1, Z_Groh1.Caption, "")
        Else
            If S_Data() Then
                Code_Data = Val(txtCode.Text)
                Name_Save = txtName.Text.Trim
                DialogResult = Windows.Forms.DialogResult.Yes
            End If
        End If
    End Sub

    Private Sub TextBox_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress, txtName.KeyPress
        Select Case sender.name
            Case txtCode.Name 'كد
                MDL_Num_Adad(e, "")
        End Select
        ' Enter moves focus from the code box to the name box, then to Save.
        If e.KeyChar = Chr(13) Then
            Select Case sender.Name
                Case txtCode.Name
                    txtName.Focus()
                Case txtName.Name
                    CmdSave.Focus()
            End Select
        End If
    End Sub
    Public Sub L_data()
        On Error GoTo L0
        Dim ds As New DataSet(Name_Table)
        Mdl_DB_Open_Data(Me, ds, "Select * From " & Name_Table & " Where Code_" & Name_Table & " = " & Code_Data, Nothing, "DB")
        ' Reads the first two columns as code and name. If no row matches, Rows(0) raises an error
        ' and control jumps to L0.
        txtCode.Text = ds.Tables(0).Rows(0).Item(0).ToString
        txtName.Text = ds.Tables(0).Rows(0).Item(1).ToString
        Exit Sub
L0:
        E_Error.Error_Box(Err, Me, "L_Data", True, "")
    End Sub
    Dim Name_Save As String
    ''' <summary>
    ''' Returns True only when both SQL commands succeed. If the first command fails or an error
    ''' occurs, the function returns its default value, False.
    ''' </summary>
    Private Function S_Data() As Boolean
        On Error GoTo L0
        ' Reads the NG of the chosen parent record from the same table. The new path is that value
        ' plus "-" plus this record's code, so parent "1-5" with code 12 gives "1-5-12".
        NG = MDL_DB_Find_Data(Me, "Select NG From " & Name_Table & " Where Code_" & Name_Table & " = " & Z_Groh1.ID)
        Dim xsave As String = Nothing
        Dim xNG As String = If(NG, "").Replace("'", "''")
        ' Inserts when no record has the current code or when it is 0. Otherwise it updates the
        ' record found by its old code, which allows the code itself to change.
        If MDL_DB_Find_Data(Me, "Select * From " & Name_Table & " Where Code_" & Name_Table & " = " & Code_Data) = Nothing Or Code_Data = 0 Then
            xsave = "Insert into " & Name_Table & " Values(" & Val(txtCode.Text) & " ,'" & txtName.Text.Trim.Replace("'", "''") & "'," & Z_Groh1.ID & ",'" & xNG & "-" & Val(txtCode.Text) & "')"
        Else
            xsave = "Update " & Name_Table & " Set" & _
            " Code_" & Name_Table & "= " & Val(txtCode.Text) & "," & Z_Groh1.Name_Code_C_GH & "=" & Z_Groh1.ID & ",NG = '" & xNG & "-" & Val(txtCode.Text) & "',Name_" & Name_Table & " ='" & txtName.Text.Trim.Replace("'", "''") & "' Where Code_" & Name_Table & " = " & Code_Data
        End If
        If Mdl_DB_Sql_Command(Me, xsave, True, "") Then
            ' After the save, a cursor walks every S_Groh row that has a parent and rebuilds its
            ' NG as the parent's NG plus "-" plus its own code.
            Return Mdl_DB_Sql_Command(frm_ST_Load, "Declare @Row int ,@NDore varchar(50),@Code_S_GH int,@Code_S_Groh int,@NG varchar(100)
            Declare Cr Cursor For 
            SELECT ROW_NUMBER() OVER(ORDER BY Code_S_Groh Desc) AS 'Row',Code_S_Groh,Code_S_GH,NG
	            from S_Groh 
		            Where Code_S_GH <> 0 
		            Order By Code_S_GH
            Open Cr

            fetch next from cr into @Row,@Code_S_Groh ,@Code_S_GH ,@NDore
            while @@FETCH_STATUS = 0 begin
	            Select @NG = NG From S_Groh Where Code_S_Groh = @Code_S_GH
	            --print @NG + '-' + ltrim(@Code_S_Groh)
	            Update S_Groh Set NG =  @NG + '-' + ltrim(@Code_S_Groh) Where Code_S_Groh= @Code_S_Groh
            fetch next from cr into @Row ,@Code_S_Groh,@Code_S_GH,@NDore
            end
            Close Cr 
            Deallocate Cr
        ", True, "")
        End If
        Exit Function
L0:
        E_Error.Error_Box(Err, Me, "S_Data", True, "")
    End Function
End Class
