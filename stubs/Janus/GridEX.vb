' Stands in for Janus.Windows.GridEX.GridEX (Janus Systems GridEX grid control): a plain grid over a
' Windows Forms DataGridView, with a filter row of text boxes above it and a total row painted below it.
' Only the members that the program calls.
Namespace Janus.Windows.GridEX

    Public Class GridEX
        Inherits UserControl

        Friend WithEvents Dgv As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False,
            .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .MultiSelect = False,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .BackgroundColor = SystemColors.Window}
        Private ReadOnly FilterBar As New Panel With {.Dock = DockStyle.Top, .Visible = False}
        Private WithEvents Footer As New Panel With {.Dock = DockStyle.Bottom, .Visible = False}
        Private WithEvents _dv As DataView
        Private _src As Object, _root As GridEXTable, _allowEdit As InheritableBoolean = InheritableBoolean.True
        Private _totalRow As InheritableBoolean, _filterMode As FilterMode, _fit As Boolean
        Private _due, _busy, _inFilter, _editedIsNew As Boolean, _evt, _edited As DataRowView

        Public ReadOnly BuiltInTexts As New GridEXBuiltInTextList
        Public ReadOnly RowHeaderFormatStyle As New GridEXFormatStyle, TotalRowFormatStyle As New GridEXFormatStyle
        ' Kept as set; this plain grid has one look, no card view, no group-by box and no column sets.
        Public CardViewGridlines As CardViewGridlines, ColumnAutoSizeMode As ColumnAutoSizeMode
        Public ColumnSetNavigation As ColumnSetNavigation, EnterKeyBehavior As EnterKeyBehavior
        Public FilterRowButtonStyle As FilterRowButtonStyle, FilterRowUpdateMode As FilterRowUpdateMode
        Public GroupByBoxVisible As Boolean, GroupMode As GroupMode, GroupTotals As GroupTotals
        Public RowHeaderContent As RowHeaderContent, TotalRowPosition As TotalRowPosition
        Public View As View, VisualStyle As VisualStyle

        Public Event AddingRecord As ComponentModel.CancelEventHandler
        Public Event UpdatingRecord As ComponentModel.CancelEventHandler
        ''' <summary>
        ''' DeletingRecords and RecordsDeleted are never raised in this stub, and the grid lets no
        ''' row be deleted, unlike GridEX, which raises them around deleting the selected records.
        ''' </summary>
        Public Event DeletingRecords As ComponentModel.CancelEventHandler
        Public Event ApplyingFilter As ComponentModel.CancelEventHandler
        Public Event RecordAdded As EventHandler
        Public Event RecordUpdated As EventHandler
        Public Event RecordsDeleted As EventHandler
        Public Event SelectionChanged As EventHandler
        Public Event UpdatingCell As UpdatingCellEventHandler
        Public Event EditingCell As EditingCellEventHandler
        Public Event CellUpdated As ColumnActionEventHandler
        Public Event CellValueChanged As ColumnActionEventHandler
        ''' <summary>
        ''' ColumnButtonClick is never raised here because no column gets a button, unlike GridEX,
        ''' which raises it when a column's cell button is clicked.
        ''' </summary>
        Public Event ColumnButtonClick As ColumnActionEventHandler
        ''' <summary>
        ''' RowEditCanceled, RowCheckStateChanged and RowCheckStateChanging are never raised in this
        ''' stub. GridEX raises them when a row edit is cancelled and when a row's check box changes
        ''' or is about to change.
        ''' </summary>
        Public Event RowEditCanceled As RowActionEventHandler
        Public Event RowCheckStateChanged As RowCheckStateChangeEventHandler
        Public Event RowCheckStateChanging As RowCheckStateChangingEventHandler
        Public Event GetNewRow As GetNewRowEventHandler
        Public Event FormattingRow As RowLoadEventHandler
        ''' <summary>
        ''' InitCustomEdit and EndCustomEdit are never raised, since no column uses a custom editor
        ''' here, unlike GridEX, which raises them to start and finish a custom edit control.
        ''' </summary>
        Public Event InitCustomEdit As InitCustomEditEventHandler
        Public Event EndCustomEdit As EndCustomEditEventHandler
        Public Event GroupsChanged As GroupsChangedEventHandler

        Public Sub New()
            Controls.Add(Dgv)
            Controls.Add(FilterBar)
            Controls.Add(Footer)
            RootTable = New GridEXTable
        End Sub

        ' A DataTable is shown through its default view, which the filter row filters; the grid and the
        ' program share its current row.
        Public Property DataSource As Object
            Get
                Return _src
            End Get
            Set(value As Object)
                Save()
                _src = value
                _dv = If(TypeOf value Is DataTable, CType(value, DataTable).DefaultView, TryCast(value, DataView))
                If _dv IsNot Nothing AndAlso (_root Is Nothing OrElse _root.Columns.Count = 0) Then RetrieveStructure()
                _busy = True
                Dgv.DataSource = value
                _busy = False
                ApplyFilter()
                Changed()
                RaiseEvent SelectionChanged(Me, EventArgs.Empty)
            End Set
        End Property

        ' One column per field of the data, as GridEX builds when it is bound without columns.
        Private Sub RetrieveStructure()
            If _root Is Nothing Then RootTable = New GridEXTable
            For Each c As DataColumn In _dv.Table.Columns
                _root.Columns.Add(c.ColumnName).Caption = c.Caption
            Next
        End Sub

        Public Property RootTable As GridEXTable
            Get
                Return _root
            End Get
            Set(value As GridEXTable)
                _root = value
                If value IsNot Nothing Then value.Grid = Me
                Relayout()
            End Set
        End Property

        Public Property AllowEdit As InheritableBoolean
            Get
                Return _allowEdit
            End Get
            Set(value As InheritableBoolean)
                _allowEdit = value
                Relayout()
            End Set
        End Property

        Public Property AllowAddNew As InheritableBoolean
            Get
                Return If(Dgv.AllowUserToAddRows, InheritableBoolean.True, InheritableBoolean.False)
            End Get
            Set(value As InheritableBoolean)
                Dgv.AllowUserToAddRows = value = InheritableBoolean.True
            End Set
        End Property

        Public Property RowHeaders As InheritableBoolean
            Get
                Return If(Dgv.RowHeadersVisible, InheritableBoolean.True, InheritableBoolean.False)
            End Get
            Set(value As InheritableBoolean)
                Dgv.RowHeadersVisible = value = InheritableBoolean.True
            End Set
        End Property

        Public Property TotalRow As InheritableBoolean
            Get
                Return _totalRow
            End Get
            Set(value As InheritableBoolean)
                _totalRow = value
                Relayout()
            End Set
        End Property

        Public Property FilterMode As FilterMode
            Get
                Return _filterMode
            End Get
            Set(value As FilterMode)
                _filterMode = value
                Relayout()
            End Set
        End Property

        ' True: the columns share the grid's width in proportion to their widths.
        Public Property ColumnAutoResize As Boolean
            Get
                Return _fit
            End Get
            Set(value As Boolean)
                _fit = value
                Relayout()
            End Set
        End Property

        Public ReadOnly Property ScrollBars As Boolean
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property ScrollBarWidth As Integer
            Get
                Return SystemInformation.VerticalScrollBarWidth
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                Return If(_dv Is Nothing, 0, _dv.Count)
            End Get
        End Property

        Public ReadOnly Property RowCount As Integer
            Get
                ' Counts records only. GridEX's RowCount also counts group header rows, and this
                ' stub never shows any.
                Return RecordCount
            End Get
        End Property

        Friend Function Record(i As Integer) As DataRowView
            Return _dv(i)
        End Function

        Private Function Manager() As CurrencyManager
            Return If(_dv Is Nothing, Nothing, CType(BindingContext(_src), CurrencyManager))
        End Function

        ' Moves the current row to the given position.
        Public WriteOnly Property Row As Integer
            Set(value As Integer)
                Dim m = Manager()
                If m IsNot Nothing Then m.Position = value
            End Set
        End Property

        ' The filter row while one of its boxes has the focus; during RecordAdded/RecordUpdated the row
        ' being saved.
        Public ReadOnly Property CurrentRow As GridEXRow
            Get
                If _inFilter Then Return FilterRow
                If _evt IsNot Nothing Then Return New GridEXRow(Me, CType(_dv, Collections.IList).IndexOf(_evt))
                Dim m = Manager()
                If m Is Nothing OrElse m.Position < 0 OrElse m.Position >= RecordCount Then Return Nothing
                Return New GridEXRow(Me, m.Position)
            End Get
        End Property

        Public ReadOnly Property FilterRow As GridEXRow
            Get
                Return New GridEXRow(Me, -1, RowType.FilterRow)
            End Get
        End Property

        Public Function GetRows() As GridEXRow()
            Return Enumerable.Range(0, RecordCount).Select(Function(i) New GridEXRow(Me, i)).ToArray()
        End Function

        ' Rows are checked only through a selector column, and the program's grids have none.
        Public Function GetCheckedRows() As GridEXRow()
            Return New GridEXRow() {}
        End Function

        ' Groups are shown plainly: the records are sorted by the group columns and nothing is collapsed.
        Public Sub ExpandGroups()
        End Sub

        Public Sub CollapseGroups()
        End Sub

        Friend Sub Regroup(t As GridEXTable)
            If _dv IsNot Nothing Then _dv.Sort = String.Join(",", t.Groups.Select(Function(c) "[" & If(c.DataMember, c.Key) & "]"))
            RaiseEvent GroupsChanged(Me, New GroupsChangedEventArgs With {.Table = t})
        End Sub

        Public Sub AutoSizeColumns()
            If _due Then LayoutColumns()
            If Not _fit Then Dgv.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub

        ' Column changes are gathered and the DataGridView columns rebuilt once, after the caller's code.
        Friend Sub Relayout()
            If _due Then Return
            _due = True
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(Sub() If _due Then LayoutColumns()))
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If _due Then LayoutColumns()
        End Sub

        Private Sub LayoutColumns()
            _due = False
            _busy = True
            Dim keep = FilterBar.Controls.Cast(Of Control).ToDictionary(Function(t) t.Name, Function(t) t.Text)
            FilterBar.Controls.Clear()
            Dgv.DataSource = Nothing
            Dgv.Columns.Clear()
            Dim sums = False
            If _root IsNot Nothing Then
                For Each c In _root.Columns
                    Dim d = NewColumn(c)
                    Dgv.Columns.Add(d)
                    sums = sums Or c.AggregateFunction <> AggregateFunction.None
                    If _filterMode = FilterMode.Automatic Then
                        Dim t As New TextBox With {.Name = c.Key, .Tag = d, .Text = If(keep.ContainsKey(c.Key), keep(c.Key), "")}
                        AddHandler t.TextChanged, Sub() ApplyFilter()
                        AddHandler t.Enter, Sub() _inFilter = True
                        AddHandler t.Leave, Sub() _inFilter = False
                        AddHandler t.KeyPress, Sub(s, e) OnKeyPress(e)
                        FilterBar.Controls.Add(t)
                        FilterBar.Height = t.PreferredHeight
                    End If
                Next
            End If
            Dgv.AutoSizeColumnsMode = If(_fit, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            Dgv.RowHeadersDefaultCellStyle.Font = RowHeaderFormatStyle.Font(Font)
            Dgv.DataSource = _src
            FilterBar.Visible = _filterMode = FilterMode.Automatic
            Footer.Visible = sums AndAlso (_totalRow = InheritableBoolean.True OrElse _root.TotalRow = InheritableBoolean.True)
            Footer.Font = TotalRowFormatStyle.Font(Font)
            Footer.BackColor = If(TotalRowFormatStyle.BackColor.IsEmpty, SystemColors.Control, TotalRowFormatStyle.BackColor)
            Footer.Height = Footer.Font.Height + 8
            _busy = False
            ApplyFilter()
            Align()
        End Sub

        Private Function NewColumn(c As GridEXColumn) As DataGridViewColumn
            Dim field = If(c.DataMember, c.Key), type As Type = Nothing
            If _dv IsNot Nothing AndAlso _dv.Table.Columns.Contains(field) Then type = _dv.Table.Columns(field).DataType
            Dim d As DataGridViewColumn
            If c.HasValueList OrElse c.DropDown IsNot Nothing Then
                Dim b As New DataGridViewComboBoxColumn With {.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing}
                If c.HasValueList Then
                    ' Item values take the field's type, so that they match the values of the records.
                    b.DataSource = c.ValueList.Select(Function(v) New GridEXValueListItem(If(type Is Nothing OrElse IsDBNull(v.Value), v.Value, Convert.ChangeType(v.Value, type)), v.Text)).ToList()
                    b.ValueMember = "Value"
                    b.DisplayMember = "Text"
                Else
                    b.DataSource = c.DropDown.DataSource
                    b.ValueMember = c.DropDown.ValueMember
                    b.DisplayMember = c.DropDown.DisplayMember
                End If
                d = b
            ElseIf c.ColumnType = ColumnType.CheckBox OrElse c.EditType = EditType.CheckBox Then
                d = New DataGridViewCheckBoxColumn
            Else
                d = New DataGridViewTextBoxColumn
            End If
            d.Name = c.Key
            d.Tag = c
            d.DataPropertyName = field
            d.HeaderText = If(c.Caption, c.Key)
            d.Visible = c.Visible
            d.Width = Math.Max(c.Width, 5)
            d.FillWeight = Math.Max(c.Width, 1)
            d.ReadOnly = _allowEdit <> InheritableBoolean.True OrElse c.SelectableCells = SelectableCells.ListOnly OrElse c.EditType = EditType.NoEdit
            d.DefaultCellStyle.Format = c.FormatString
            d.DefaultCellStyle.ForeColor = c.CellStyle.ForeColor
            d.DefaultCellStyle.BackColor = c.CellStyle.BackColor
            If c.CellStyle.FontName IsNot Nothing Then d.DefaultCellStyle.Font = c.CellStyle.Font(Font)
            Return d
        End Function

        ' The filter row: every box keeps the records whose field contains its text.
        Private Sub ApplyFilter()
            If _dv Is Nothing OrElse _busy Then Return
            Dim e As New ComponentModel.CancelEventArgs
            RaiseEvent ApplyingFilter(Me, e)
            If e.Cancel Then Return
            Dim f As New List(Of String)
            For Each t As Control In FilterBar.Controls
                Dim field = CType(t.Tag, DataGridViewColumn).DataPropertyName
                If t.Text <> "" AndAlso _dv.Table.Columns.Contains(field) Then
                    f.Add("Convert([" & field & "], 'System.String') LIKE '%" & String.Concat(t.Text.Select(Function(ch) If("[]*%".Contains(ch), "[" & ch & "]", If(ch = "'"c, "''", CStr(ch))))) & "%'")
                End If
            Next
            _dv.RowFilter = String.Join(" AND ", f)
        End Sub

        Private Sub Align() Handles Dgv.Scroll, Dgv.ColumnWidthChanged, Dgv.Resize, Dgv.RowHeadersWidthChanged
            For Each t As Control In FilterBar.Controls
                Dim r = Dgv.GetColumnDisplayRectangle(CType(t.Tag, DataGridViewColumn).Index, False)
                t.Visible = r.Width > 0
                t.SetBounds(r.X, 0, r.Width, t.Height)
            Next
            Footer.Invalidate()
        End Sub

        Private Sub Footer_Paint(sender As Object, e As PaintEventArgs) Handles Footer.Paint
            For Each d As DataGridViewColumn In Dgv.Columns
                Dim c = CType(d.Tag, GridEXColumn)
                If c.AggregateFunction <> AggregateFunction.None Then
                    Dim r = Dgv.GetColumnDisplayRectangle(d.Index, False)
                    TextRenderer.DrawText(e.Graphics, Total(c).ToString(c.TotalFormatString), Footer.Font,
                        New Rectangle(r.X, 0, r.Width, Footer.Height), Footer.ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Sums the numeric values whatever the column's AggregateFunction is. A column asking for
        ''' a count, average, minimum or maximum therefore shows the sum in the footer and in
        ''' Snapshot, unlike GridEX, which computes the function named.
        ''' </summary>
        Friend Function Total(c As GridEXColumn) As Decimal
            Dim field = If(c.DataMember, c.Key)
            If _dv Is Nothing OrElse Not _dv.Table.Columns.Contains(field) Then Return 0
            Return Enumerable.Range(0, _dv.Count).Select(Function(i) _dv(i)(field)).Where(Function(v) IsNumeric(v)).Sum(Function(v) CDec(v))
        End Function

        ' What print and export show: the captions of the visible columns, a row per record and the
        ' totals; values formatted with the columns' formats when asked.
        Friend Function Snapshot(formatted As Boolean) As List(Of Object())
            Dim cols = If(_root Is Nothing, New List(Of GridEXColumn), _root.Columns.Where(Function(c) c.Visible).ToList())
            Dim t As New List(Of Object()) From {cols.Select(Function(c) CObj(If(c.Caption, c.Key))).ToArray()}
            Dim fmt = Function(v As Object, f As String) If(formatted AndAlso TypeOf v Is IFormattable AndAlso f <> "", CType(v, IFormattable).ToString(f, Nothing), v)
            For Each r In GetRows()
                t.Add(cols.Select(Function(c) fmt(If(ListText(c, r.Value(c)), r.Value(c)), c.FormatString)).ToArray())
            Next
            If Footer.Visible Then t.Add(cols.Select(Function(c) If(c.AggregateFunction = AggregateFunction.None, "", fmt(Total(c), c.TotalFormatString))).ToArray())
            Return t
        End Function

        Private Sub Changed() Handles _dv.ListChanged
            OnInvalidated(New InvalidateEventArgs(ClientRectangle))
            Footer.Invalidate()
        End Sub

        Private Sub Dgv_KeyDown(sender As Object, e As KeyEventArgs) Handles Dgv.KeyDown
            OnKeyDown(e)
        End Sub

        Private Sub Dgv_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Dgv.KeyPress
            OnKeyPress(e)
        End Sub

        Private Sub Dgv_DoubleClick(sender As Object, e As EventArgs) Handles Dgv.DoubleClick
            OnDoubleClick(e)
        End Sub

        Private Sub Dgv_SelectionChanged(sender As Object, e As EventArgs) Handles Dgv.SelectionChanged
            If Not _busy Then RaiseEvent SelectionChanged(Me, e)
        End Sub

        Private Sub Dgv_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles Dgv.CellBeginEdit
            RaiseEvent EditingCell(Me, New EditingCellEventArgs)
        End Sub

        Private Sub Dgv_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles Dgv.CurrentCellDirtyStateChanged
            ' Raised on each change of the cell's dirty state to dirty, and with arguments that
            ' name no column. GridEX's CellValueChanged tells the handler which column changed.
            If Dgv.IsCurrentCellDirty Then RaiseEvent CellValueChanged(Me, New ColumnActionEventArgs)
        End Sub

        Private Sub Dgv_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles Dgv.CellValidating
            If Dgv.IsCurrentCellDirty Then RaiseEvent UpdatingCell(Me, New UpdatingCellEventArgs)
        End Sub

        Private Sub Dgv_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles Dgv.CellValueChanged
            If _busy OrElse e.RowIndex < 0 OrElse e.RowIndex >= Dgv.Rows.Count Then Return
            Dim r = TryCast(Dgv.Rows(e.RowIndex).DataBoundItem, DataRowView)
            If r IsNot Nothing AndAlso r IsNot _edited Then
                Save()
                _edited = r
                _editedIsNew = r.IsNew
            End If
            RaiseEvent CellUpdated(Me, New ColumnActionEventArgs)
        End Sub

        Private Sub Dgv_CurrentCellChanged(sender As Object, e As EventArgs) Handles Dgv.CurrentCellChanged
            If Dgv.CurrentRow Is Nothing OrElse Dgv.CurrentRow.DataBoundItem IsNot _edited Then Save()
        End Sub

        ' Leaving an edited record (for another row or another control) saves it to the data and raises
        ' the record events, as GridEX does.
        Private Sub Save() Handles Dgv.Leave
            Dim r = _edited, c As New ComponentModel.CancelEventArgs
            If r Is Nothing OrElse _busy Then Return
            _edited = Nothing
            _evt = r
            Try
                If _editedIsNew Then RaiseEvent AddingRecord(Me, c) Else RaiseEvent UpdatingRecord(Me, c)
                If c.Cancel Then
                    r.CancelEdit()
                    Return
                End If
                r.EndEdit()
                If _editedIsNew Then RaiseEvent RecordAdded(Me, EventArgs.Empty) Else RaiseEvent RecordUpdated(Me, EventArgs.Empty)
            Finally
                _evt = Nothing
            End Try
        End Sub

        Private Sub Dgv_DefaultValuesNeeded(sender As Object, e As DataGridViewRowEventArgs) Handles Dgv.DefaultValuesNeeded
            For Each d As DataGridViewColumn In Dgv.Columns
                Dim v = CType(d.Tag, GridEXColumn).DefaultValue
                If v IsNot Nothing Then e.Row.Cells(d.Index).Value = v
            Next
            RaiseEvent GetNewRow(Me, New GetNewRowEventArgs)
        End Sub

        Private Sub Dgv_RowPrePaint(sender As Object, e As DataGridViewRowPrePaintEventArgs) Handles Dgv.RowPrePaint
            RaiseEvent FormattingRow(Me, New RowLoadEventArgs)
        End Sub

        ' A drop-down column shows the DisplayMember of the item whose value the record holds.
        Private Sub Dgv_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles Dgv.CellFormatting
            If e.ColumnIndex < 0 Then Return
            Dim t = ListText(CType(Dgv.Columns(e.ColumnIndex).Tag, GridEXColumn), e.Value)
            If t IsNot Nothing Then
                e.Value = t
                e.FormattingApplied = True
            End If
        End Sub

        Private Shared Function ListText(c As GridEXColumn, v As Object) As Object
            If c.HasValueList Then Return ListText(c.ValueList, "Value", "Text", v)
            If c.DropDown IsNot Nothing Then Return ListText(c.DropDown.DataSource, c.DropDown.ValueMember, c.DropDown.DisplayMember, v)
            Return Nothing
        End Function

        Private Shared Function ListText(list As Object, valueMember As String, displayMember As String, v As Object) As Object
            If list Is Nothing Then Return Nothing
            Dim props = ListBindingHelper.GetListItemProperties(list)
            For Each item In CType(ListBindingHelper.GetList(list), Collections.IList)
                If Convert.ToString(props(valueMember).GetValue(item)) = Convert.ToString(v) Then Return props(displayMember).GetValue(item)
            Next
            Return Nothing
        End Function

        ' A value the cell can't show or take leaves the cell as it is, without the DataGridView's dialog.
        Private Sub Dgv_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles Dgv.DataError
            e.ThrowException = False
        End Sub
    End Class

    ''' <summary>
    ''' Carries no Column in this stub, unlike GridEX's argument. Handlers of CellUpdated,
    ''' CellValueChanged and ColumnButtonClick therefore can't tell which column the event is about.
    ''' </summary>
    Public Class ColumnActionEventArgs : Inherits EventArgs : End Class
    Public Class RowActionEventArgs : Inherits EventArgs : End Class
    Public Class RowActionCancelEventArgs : Inherits EventArgs : End Class
    Public Class RowCheckStateChangeEventArgs : Inherits EventArgs : End Class
    Public Class RowCheckStateChangingEventArgs : Inherits RowCheckStateChangeEventArgs : End Class
    ''' <summary>
    ''' Carries no column and no Cancel in this stub, unlike GridEX's argument. EditingCell can't
    ''' say which cell is being edited, and a handler can't stop the edit.
    ''' </summary>
    Public Class EditingCellEventArgs : Inherits EventArgs : End Class
    ''' <summary>
    ''' Carries no column, value or Cancel in this stub, unlike GridEX's argument. An UpdatingCell
    ''' handler can't read, change or reject the new value before the DataGridView commits it.
    ''' </summary>
    Public Class UpdatingCellEventArgs : Inherits EventArgs : End Class
    Public Class GetNewRowEventArgs : Inherits EventArgs : End Class
    ''' <summary>
    ''' Carries no Row in this stub, unlike GridEX's argument. FormattingRow is raised for each row
    ''' painted, but a handler can't tell which row or change its look.
    ''' </summary>
    Public Class RowLoadEventArgs : Inherits EventArgs : End Class
    Public Class InitCustomEditEventArgs : Inherits EventArgs : End Class
    Public Class EndCustomEditEventArgs : Inherits EventArgs : End Class
    Public Class GroupsChangedEventArgs
        Inherits EventArgs
        Public Table As GridEXTable
    End Class

    Public Delegate Sub ColumnActionEventHandler(sender As Object, e As ColumnActionEventArgs)
    Public Delegate Sub RowActionEventHandler(sender As Object, e As RowActionEventArgs)
    Public Delegate Sub RowActionCancelEventHandler(sender As Object, e As RowActionCancelEventArgs)
    Public Delegate Sub RowCheckStateChangeEventHandler(sender As Object, e As RowCheckStateChangeEventArgs)
    Public Delegate Sub RowCheckStateChangingEventHandler(sender As Object, e As RowCheckStateChangingEventArgs)
    Public Delegate Sub EditingCellEventHandler(sender As Object, e As EditingCellEventArgs)
    Public Delegate Sub UpdatingCellEventHandler(sender As Object, e As UpdatingCellEventArgs)
    Public Delegate Sub GetNewRowEventHandler(sender As Object, e As GetNewRowEventArgs)
    Public Delegate Sub RowLoadEventHandler(sender As Object, e As RowLoadEventArgs)
    Public Delegate Sub InitCustomEditEventHandler(sender As Object, e As InitCustomEditEventArgs)
    Public Delegate Sub EndCustomEditEventHandler(sender As Object, e As EndCustomEditEventArgs)
    Public Delegate Sub GroupsChangedEventHandler(sender As Object, e As GroupsChangedEventArgs)

End Namespace
