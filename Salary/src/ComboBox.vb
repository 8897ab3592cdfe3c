' Wraps a Janus combo box so that a DataTable can be bound in one call, optionally with a leading
' empty choice, and read back as the selected DataRow. Initialize binds a sorted copy of the
' table, and SelectedDataRow maps SelectedIndex back into that bound table's default view.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports Janus.Windows.EditControls
Imports Janus.Windows.GridEX
Imports System.Data

Public Class ComboBox
    Inherits Janus.Windows.EditControls.UIComboBox

    Public Shadows Sub Initialize(ByVal vDataTable As DataTable,
                                  ByVal ValueMember As String,
                                  ByVal DisplayMember As String,
                                  ByVal showEmpty As Boolean,
                                  Optional ByVal TextEmpty As String = "")
        ' With no table or no rows, the control is cleared rather than bound, leaving
        ' SelectedIndex at -1.
        If vDataTable Is Nothing OrElse vDataTable.Rows.Count = 0 Then
            Me.DataSource = Nothing
            Me.SelectedIndex = -1
            Me.Text = ""
        Else
            If showEmpty = True Then
                Dim Drw As DataRow = vDataTable.NewRow
                Drw.BeginEdit()
                ' The placeholder row has the value -1, so the value column must accept that
                ' number; the row is added to the caller's table itself.
                Drw(ValueMember) = -1
                If vDataTable.Columns(DisplayMember).DataType Is GetType(String) Then
                    ' A string display column gets TextEmpty or the default text; a display column
                    ' of any other type gets DBNull.
                    Drw(DisplayMember) = IIf(TextEmpty <> "", TextEmpty, "(نامشخص)")
                Else
                    Drw(DisplayMember) = DBNull.Value
                End If
                Drw.EndEdit()

                vDataTable.Rows.Add(Drw)
            End If
            Me.SelectInDataSource = True
            ' Sorting by the value column before copying puts the -1 row first when the other
            ' values are non-negative numbers. The bound table is a new copy, so later edits to
            ' vDataTable do not appear in the list.
            vDataTable.DefaultView.Sort = ValueMember
            vDataTable = vDataTable.DefaultView.ToTable
            Me.DisplayMember = DisplayMember
            Me.ValueMember = ValueMember
            Me.DataSource = vDataTable
            Me.ComboStyle = ComboStyle.DropDownList
        End If
    End Sub
    Public ReadOnly Property SelectedDataRow() As DataRow
        Get
            ' Returns Nothing when there is no selection, no source or an empty table.
            If Me.SelectedIndex < 0 Then
                Return Nothing
            Else
                If Me.DataSource Is Nothing Then
                    Return Nothing
                Else
                    If TypeOf Me.DataSource Is DataTable AndAlso CType(Me.DataSource, DataTable).Rows.Count = 0 Then
                        Return Nothing
                    Else
                        ' Only a source that is exactly a DataTable is indexed through its default
                        ' view; any other source is cast to DataView.
                        If Me.DataSource.GetType Is GetType(DataTable) Then
                            Return CType(Me.DataSource, DataTable).DefaultView(Me.SelectedIndex).Row
                        Else
                            Return CType(Me.DataSource, DataView)(Me.SelectedIndex).Row
                        End If
                    End If
                End If
            End If
        End Get
    End Property

    Public Sub New()
        MyBase.New()
    End Sub
End Class
