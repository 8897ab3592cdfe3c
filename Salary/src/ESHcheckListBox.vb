' Shows a DataTable as a list of check boxes and keeps a 1/0 flag column in that table in step
' with the user's ticks. A CheckedListBox fills the control and is rebuilt from the table's rows
' whenever the data source changes. Each tick writes back to the row at the same position. The
' read-only properties filter the table on the flag column being 1 to return rows, a table or a
' comma list of values.
Imports Janus.Windows.GridEX
Imports Janus.Windows.EditControls
Imports System.ComponentModel

Public Class ESHcheckListBox
    Inherits ListControl

    Private CheckedMember_renamed As String
    Private WithEvents _CheckedListBox As CheckedListBox

    ReadOnly Property SelectedDataRows() As DataRow()
        Get
            Dim dtSource As DataTable = CType(DataSource, DataTable)
            ' Returns the rows whose flag column equals 1, sorted by the value column.
            Return dtSource.Select(CheckedMember & "=1", ValueMember)
        End Get
    End Property
    ReadOnly Property SelectedDataTable() As DataTable
        Get
            ' Filters a copy so that the bound table's own default view is not changed.
            Dim dtSource As DataTable = CType(DataSource, DataTable).Copy
            dtSource.DefaultView.RowFilter = CheckedMember & "=1"
            Return dtSource.DefaultView.ToTable
        End Get
    End Property
    Public Sub CheckedItems(ByVal Checked As Boolean)
        Dim I As Integer
        For I = 0 To _CheckedListBox.Items.Count - 1
        Next
    End Sub
    ReadOnly Property SelectedIds() As String
        Get
            Dim ResultStr As String = ""
            Dim DR As DataRow
            For Each DR In SelectedDataTable.Rows
                ' Joins value-column values with commas; for example, checked values 4 and 9 give
                ' "4,9".
                ResultStr &= IIf(ResultStr = "", "", ",") & DR.Item(ValueMember)
            Next
            Return ResultStr
        End Get
    End Property

    Property MultiColumn() As Boolean
        Get
            Return _CheckedListBox.MultiColumn
        End Get
        Set(ByVal value As Boolean)
            _CheckedListBox.MultiColumn = value
        End Set
    End Property
    Property CheckedMember() As String
        Get
            Return CheckedMember_renamed
        End Get
        Set(ByVal value As String)
            CheckedMember_renamed = value
        End Set
    End Property
    Sub Initialize(ByVal vDataTable As DataTable,
                              ByVal vValueMember As String,
                              ByVal vDisplayMember As String,
                             ByVal vCheckedMember As String)
        DisplayMember = vDisplayMember
        ValueMember = vValueMember
        CheckedMember_renamed = vCheckedMember
        DataSource = vDataTable
        ' Members are set before the data source, and the handler is called directly so the list
        ' gets filled once all members are known, whether or not the change event fired.
        ESHcheckListBox_DataSourceChanged(Nothing, Nothing)
    End Sub
    Protected Overrides Sub RefreshItem(ByVal index As Integer)

    End Sub
    Public Overrides Property SelectedIndex() As Integer
        Get

        End Get
        Set(ByVal value As Integer)

        End Set
    End Property
    Protected Overrides Sub SetItemsCore(ByVal items As IList)
    End Sub
    Private Sub ESHcheckListBox_DataSourceChanged(sender As Object, e As EventArgs) Handles Me.DataSourceChanged
        ' Without a display member, a value member and a source, the list keeps its current items.
        If DisplayMember <> "" AndAlso ValueMember <> "" AndAlso DataSource IsNot Nothing Then
            _CheckedListBox.Items.Clear()
            For Each DR As DataRow In CType(DataSource, DataTable).Rows
                ' The flag column's value becomes the item's initial checked state.
                _CheckedListBox.Items.Add(DR.Item(DisplayMember), DR.Item(CheckedMember))
            Next
        End If
    End Sub
    Public Sub New()
        _CheckedListBox = New CheckedListBox()
        _CheckedListBox.Dock = DockStyle.Fill
        Me.Controls.Add(_CheckedListBox)
    End Sub
    Private Sub _CheckedListBox_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles _CheckedListBox.ItemCheck
        ' Relies on item order matching row order, since e.Index is used as the row index.
        CType(Me.DataSource, DataTable).Rows(e.Index).Item(Me.CheckedMember) = IIf(e.NewValue = CheckState.Checked, 1, 0)
    End Sub
End Class
