' Shows the rows of a self-referencing group table as a tree and lets the user pick a group, add a
' child group, rename or delete one, or search by name. The constructor stores the table and
' parent-column names, opens the form modally and, only when it closes with Yes, copies the chosen
' key back through its ByRef argument. On load the table is seeded with a root row if it is empty,
' and G_SMA builds the tree by calling SubList recursively. Typing in the search box or on the
' tree switches between the full tree and a flat list of matching names.
Imports System.Data.SqlClient

Public Class frm_ST_Groh
    ''' <summary>
    ''' Name_Table also yields the key column "Code_" &amp; Name_Table and the name column "Name_"
    ''' &amp; Name_Table used in the queries.
    ''' </summary>
    Dim Name_Table As String
    ''' <summary>
    ''' Set by CmdSelect_Click and read by the constructor once ShowDialog returns.
    ''' </summary>
    Dim Code_Select As Long
    ''' <summary>
    ''' Column holding each row's parent key; the root row has a parent of 0.
    ''' </summary>
    Dim Name_Code_C_GH As String


    ''' <summary>
    ''' بستن فرم 
    ''' </summary>
    Public Sub CmdExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' سازنده فرم
    ''' </summary>
    Public Sub New(ByVal Name_Table As String, ByRef Code_Select As Long, ByVal Name_Code_C_GH As String, ByVal Caption As String)
        Me.Name_Table = Name_Table
        Me.Name_Code_C_GH = Name_Code_C_GH

        ' این فراخوانی مورد نیاز طراح است.
        InitializeComponent()

        Me.Text = Replace(Caption, ":", "")
        AddHandler Me.KeyDown, AddressOf MouseKeybord.MDL_Hot_key

        ' ShowDialog blocks inside the constructor, so the caller's variable changes only when
        ' CmdSelect_Click set DialogResult.Yes; any other close leaves it as passed in.
        If Me.ShowDialog = DialogResult.Yes Then
            Code_Select = Me.Code_Select
        End If
        ' The form is disposed before the constructor returns, so the ByRef argument is the only
        ' way a result leaves it.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' لود فرم 
    ''' </summary>
    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Mdl_User_FormS("frm_ST_Groh", False) Then
            CMS.Enabled = False
        End If

        ' An empty table gets a root row with key 0, parent 0 and '0-0' in its fourth column,
        ' which gives G_SMA a root row to read.
        If Val(MDL_DB_Find_Data(Me, "Select Count(*) From " & Name_Table)) = 0 Then
            Mdl_DB_Sql_Command(Me, "Insert into " & Name_Table & " Values(0,'گروهها',0,'0-0')", True, "")
        End If

        Mdl_Wait(Me, "لطفا چند لحظه صبر كنيد...")
        G_SMA()
        Mdl_Wait_Remove(Me)

        ' Sending Down then Up to the focused control moves the selection away and back.
        SendKeys.Send("{DOWN}")
        SendKeys.Send("{UP}")
    End Sub

    ''' <summary>
    ''' انتخاب گروه
    ''' </summary>
    Public Sub CmdSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSelect.Click
        ' Double-click and Enter on the tree also reach this handler, so it repeats the button's
        ' visibility and enabled checks.
        If Not CmdSelect.Visible Or Not CmdSelect.Enabled Then Exit Sub
        ' Neither the root node built in G_SMA (tag 0, so "0") nor a node tagged "0-0" can be
        ' chosen.
        If TRV.SelectedNode.Tag.ToString = "0" Then Exit Sub
        If TRV.SelectedNode.Tag.ToString = "0-0" Then Exit Sub
        Code_Select = CLng(MDL_DB_Find_Data(Me, "Select Code_" & Name_Table & " From " & Name_Table & " Where NG = '" & TRV.SelectedNode.Tag & "'"))
        Me.DialogResult = DialogResult.Yes
    End Sub

    ''' <summary>
    ''' ایجاد زیر شاخه
    ''' </summary>
    Private Sub TMI_New_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_New.Click
        Dim Caption As String = ""
        Dim Tag_Vl_Fatch As Long
        Dim Code_Select As Long = 0
        Dim Tag_Parts() As String = Split(TRV.SelectedNode.Tag, "-")

        ' The last part of the tag is passed on as the new group's parent, e.g. "0-0-7" splits
        ' into {"0","0","7"} and yields 7.
        Tag_Vl_Fatch = CLng(Val(Tag_Parts(Tag_Parts.Length - 1)))

        Dim FRM As New frm_ST_Groh_DTL(Name_Table, Code_Select, Tag_Vl_Fatch, TRV.SelectedNode.Tag, Caption, Name_Code_C_GH)

        ' Code_Select is still 0 unless the detail form's constructor changed it, so no node is
        ' added after a cancel.
        If Code_Select = 0 Then
        Else
            Dim ND As New TreeNode(Caption)
            ' The child's tag extends the parent's, e.g. "0-0-7" with new key 12 becomes
            ' "0-0-7-12".
            ND.Tag = TRV.SelectedNode.Tag & "-" & Code_Select
            TRV.SelectedNode.Nodes.Add(ND)
        End If
    End Sub

    ''' <summary>
    ''' ویرایش نام گروه
    ''' </summary>
    Private Sub TMI_Edit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_Edit.Click
        Dim Code_DTL As Long
        Dim Caption As String = ""
        Dim Code_Select As Long

        If TRV.SelectedNode.Tag.ToString = "0-0" Then Exit Sub

        Code_Select = Mdl_DB_Find_Dual_Data(Me, "Select Code_" & Name_Table & "," & Name_Code_C_GH & " From " & Name_Table & " Where NG='" & TRV.SelectedNode.Tag.ToString & "'", Code_DTL, Nothing, Nothing, Nothing, Nothing)
        Dim FRM As New frm_ST_Groh_DTL(Name_Table, Code_Select, Code_DTL, TRV.SelectedNode.Tag.ToString(), Caption, Name_Code_C_GH)
        If Code_Select = 0 Then
        Else
            ' Only the text changes; the node's tag and position stay as they were.
            TRV.SelectedNode.Text = Caption
        End If
    End Sub

    ''' <summary>
    ''' حذف گروه
    ''' </summary>
    Private Sub TMI_Delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TMI_Delete.Click
        Dim Code_Select As Long
        If TRV.SelectedNode.Tag.ToString = "0-0" Then Exit Sub
        Code_Select = Val(MDL_DB_Find_Data(Me, "Select Code_" & Name_Table & " From " & Name_Table & " Where NG = '" & TRV.SelectedNode.Tag.ToString & "'"))
        ' The node, with all its child nodes, leaves the tree only when the delete call returns
        ' True.
        If Mdl_MsgBox_Delete(Me, Name_Table, "Code_" & Name_Table, Code_Select, "", "", True) Then
            TRV.SelectedNode.Remove()
        End If
    End Sub

    Private Sub G_SMA()
        Dim DB As New DataSet
        Dim DT_View As New DataView
        Dim DaS_Param As SqlDataAdapter = Nothing
        If Not Mdl_DB_Open_Data(Me, DB, "Select * from " & Name_Table & " Order by Code_" & Name_Table, DaS_Param, "DB") Then Exit Sub
        DT_View = DB.Tables("DB").DefaultView
        ' This filter matches only a row that is its own parent and has parent 0, which is the
        ' seeded root.
        DT_View.RowFilter = " Code_" & Name_Table & "= " & Name_Code_C_GH & " AND " & Name_Code_C_GH & " = 0"
        TRV.Nodes.Clear()
        With DT_View
            TRV.Nodes.Add(.Item(0).Row(1))
            TRV.Nodes.Item(0).Tag = 0
            Call SubList(0, TRV.Nodes.Item(0), DT_View, True)
            TRV.ExpandAll()
        End With
    End Sub
    Private Sub SubList(ByVal cCode_H As String, ByRef pNode As TreeNode, ByVal db_View As DataView, ByVal isFirst As Boolean)
        Dim chNode As TreeNode = Nothing
        ' The root row is excluded, so it is not listed again as a child of itself.
        db_View.RowFilter = " Code_" & Name_Table & " <> " & Name_Code_C_GH & " AND " & Name_Code_C_GH & " = " & cCode_H
        With db_View
            For i As Integer = 0 To .Count - 1
                chNode = New TreeNode(.Item(i).Row(1))
                chNode.Tag = .Item(i).Row("NG")
                pNode.Nodes.Add(chNode)
                ' Recursion reuses the same DataView and resets its RowFilter for the child's key.
                Call SubList(.Item(i).Row(0), chNode, db_View, False)
                ' Restoring this parent's filter keeps .Item(i) pointing into this parent's
                ' children on the next pass.
                db_View.RowFilter = " Code_" & Name_Table & " <> " & Name_Code_C_GH & " AND " & Name_Code_C_GH & " = " & cCode_H
            Next
        End With
    End Sub

    Private Sub G_SMA(ByVal SQL_Filter As String)
        Dim DB As New DataSet
        Dim DT_View As New DataView
        Dim DaS_Param As SqlDataAdapter = Nothing
        If Not Mdl_DB_Open_Data(Me, DB, "Select * from " & Name_Table & SQL_Filter & " Order by Code_" & Name_Table, DaS_Param, "DB") Then Exit Sub
        DT_View = DB.Tables("DB").DefaultView
        ' When nothing matches, the tree keeps its current nodes.
        If DT_View.Count = 0 Then Exit Sub
        TRV.Nodes.Clear()
        Dim NODEX As TreeNode = Nothing
        With DT_View
            For i As Integer = 0 To .Count - 1
                NODEX = New TreeNode(.Item(i).Row(1))
                NODEX.Tag = .Item(i).Row("NG")
                TRV.Nodes.Add(NODEX)
            Next
        End With
    End Sub

    Private Sub TRV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TRV.DoubleClick
        CmdSelect_Click(Nothing, Nothing)
    End Sub

    Private Sub TextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text.Trim = "" Then
            G_SMA()
        Else
            ' Single quotes are doubled so the typed text stays inside the Like pattern.
            G_SMA(" Where Name_" & Name_Table & " Like '%" & TextBox1.Text.Replace("'", "''") & "%' ")
        End If
    End Sub

    Private Sub TRV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TRV.KeyPress
        ' Enter selects; a backspace or a letter or digit edits the search box, which raises
        ' TextChanged and refreshes the tree, so typing on the tree searches it.
        If e.KeyChar = Chr(13) Then
            CmdSelect_Click(Nothing, Nothing)
        Else
            If e.KeyChar = Chr(8) AndAlso Len(TextBox1.Text) > 0 Then
                TextBox1.Text = Mid(TextBox1.Text, 1, Len(TextBox1.Text) - 1)
            End If
            If Char.IsLetterOrDigit(e.KeyChar) Then
                TextBox1.Text &= e.KeyChar.ToString
            End If
        End If
    End Sub

    Private Sub Button1_p_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1_p.Click
        TRV.ExpandAll()
    End Sub

    Private Sub Button2_M_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2_M.Click
        TRV.CollapseAll()
    End Sub
End Class
