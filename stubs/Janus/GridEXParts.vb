' Stands in for the parts of Janus.Windows.GridEX (Janus Systems GridEX) that the program uses with its
' grid: tables, columns, rows, cells, format styles, value lists, drop-downs, groups, built-in texts
' and enums. Enums hold the members the program names, and a default where it needs one.
Imports System.Collections.ObjectModel

Namespace Janus.Windows.GridEX

    Public Class GridEXTable
        Friend Grid As GridEX
        Public ReadOnly Columns As GridEXColumnCollection, Groups As GridEXGroupCollection
        Public AllowEdit As InheritableBoolean, TotalRow As InheritableBoolean, CellToolTip As CellToolTip
        Public ReadOnly RowHeaderWidth As Integer = 16

        Public Sub New()
            Columns = New GridEXColumnCollection(Me)
            Groups = New GridEXGroupCollection(Me)
        End Sub
    End Class

    ' Reaching a column through the collection marks the grid's layout for a rebuild (see GridEX.Relayout).
    Public Class GridEXColumnCollection
        Inherits Collection(Of GridEXColumn)
        Private ReadOnly _t As GridEXTable

        Friend Sub New(t As GridEXTable)
            _t = t
        End Sub

        Default Public Overloads ReadOnly Property Item(index As Integer) As GridEXColumn
            Get
                Touch()
                Return Items(index)
            End Get
        End Property

        Default Public Overloads ReadOnly Property Item(key As String) As GridEXColumn
            Get
                Touch()
                Return Find(key)
            End Get
        End Property

        Friend Function At(index As Integer) As GridEXColumn
            Return Items(index)
        End Function

        Friend Function Find(key As String) As GridEXColumn
            Return Items.FirstOrDefault(Function(c) String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overloads Function Add(key As String) As GridEXColumn
            Dim c As New GridEXColumn With {.Key = key}
            Add(c)
            Return c
        End Function

        Public Overloads Function Contains(key As String) As Boolean
            Return Find(key) IsNot Nothing
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As GridEXColumn)
            MyBase.InsertItem(index, item)
            Touch()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Touch()
        End Sub

        Private Sub Touch()
            If _t IsNot Nothing AndAlso _t.Grid IsNot Nothing Then _t.Grid.Relayout()
        End Sub
    End Class

    Public Class GridEXColumn
        Public Key, Caption, DataMember, FormatString, TotalFormatString, InputMask As String
        Public Visible As Boolean = True, Width As Integer = 100
        Public ActAsSelector, HasValueList As Boolean
        Public AggregateFunction As AggregateFunction, ColumnType As ColumnType, EditType As EditType
        Public FilterEditType As FilterEditType, FilterRowComparison As ConditionOperator, SelectableCells As SelectableCells
        Public CheckBoxFalseValue, CheckBoxTrueValue, DefaultValue As Object
        Public DropDown As GridEXDropDown
        Public ReadOnly CellStyle As New GridEXFormatStyle, ValueList As New GridEXValueListItemCollection
    End Class

    ' Adding a group sorts the records by it (see GridEX.Regroup).
    Public Class GridEXGroupCollection
        Inherits Collection(Of GridEXColumn)
        Private ReadOnly _t As GridEXTable

        Friend Sub New(t As GridEXTable)
            _t = t
        End Sub

        ''' <summary>
        ''' In this stub, groups are the columns themselves, whereas Janus keeps GridEXGroup
        ''' objects. Only adding a group regroups the records, so removing or clearing groups leaves
        ''' them sorted as before.
        ''' </summary>
        Protected Overrides Sub InsertItem(index As Integer, item As GridEXColumn)
            MyBase.InsertItem(index, item)
            If _t.Grid IsNot Nothing Then _t.Grid.Regroup(_t)
        End Sub
    End Class

    ' A record of the grid (by its position in the shown records) or the filter row.
    Public Class GridEXRow
        Private ReadOnly _g As GridEX
        Public ReadOnly Position As Integer, RowType As RowType

        Friend Sub New(g As GridEX, position As Integer, Optional type As RowType = RowType.Record)
            _g = g
            Me.Position = position
            RowType = type
        End Sub

        ' The DataRowView of the record.
        Public ReadOnly Property DataRow As Object
            Get
                Return If(RowType = RowType.Record AndAlso Position >= 0, _g.Record(Position), Nothing)
            End Get
        End Property

        Public Function Cells(index As Integer) As GridEXCell
            Return New GridEXCell(Me, _g.RootTable.Columns.At(index))
        End Function

        Public Function Cells(key As String) As GridEXCell
            Return New GridEXCell(Me, _g.RootTable.Columns.Find(key))
        End Function

        Friend Function Value(c As GridEXColumn) As Object
            Dim r = CType(DataRow, DataRowView)
            Return If(r Is Nothing, Nothing, r(If(c.DataMember, c.Key)))
        End Function

        Friend Sub Paint(c As GridEXColumn, s As GridEXFormatStyle)
            Dim d = _g.Dgv
            If RowType = RowType.Record AndAlso Position < d.Rows.Count AndAlso d.Columns.Contains(c.Key) Then
                ' Only the style's BackColor reaches the cell, and only for a record row the
                ' DataGridView already shows. Janus applies the whole format style, including fore
                ' colour and font.
                d.Rows(Position).Cells(c.Key).Style.BackColor = s.BackColor
            End If
        End Sub
    End Class

    Public Class GridEXCell
        Private ReadOnly _r As GridEXRow
        Public ReadOnly Column As GridEXColumn

        Friend Sub New(r As GridEXRow, c As GridEXColumn)
            _r = r
            Column = c
        End Sub

        ''' <summary>
        ''' This property is read-only in this stub, whereas a Janus GridEXCell also lets its Value
        ''' be set.
        ''' </summary>
        Public ReadOnly Property Value As Object
            Get
                Return _r.Value(Column)
            End Get
        End Property

        Public WriteOnly Property FormatStyle As GridEXFormatStyle
            Set(value As GridEXFormatStyle)
                _r.Paint(Column, value)
            End Set
        End Property
    End Class

    Public Class GridEXFormatStyle
        Public BackColor, ForeColor As Color, FontName As String, FontSize As Single

        Friend Function Font(basis As Font) As Font
            Return New Font(If(FontName, basis.Name), If(FontSize > 0, FontSize, basis.Size), basis.Style)
        End Function
    End Class

    Public Class GridEXValueListItem
        Public ReadOnly Property Value As Object
        Public ReadOnly Property Text As String

        Public Sub New(value As Object, text As String)
            Me.Value = value
            Me.Text = text
        End Sub
    End Class

    Public Class GridEXValueListItemCollection
        Inherits Collection(Of GridEXValueListItem)
    End Class

    ' A column's drop-down list: the column shows DisplayMember of the row whose ValueMember is the value.
    Public Class GridEXDropDown
        Public ReadOnly Columns As New GridEXColumnCollection(Nothing), BuiltInTexts As New GridEXBuiltInTextList
        Public DataSource As Object, DisplayMember, ValueMember As String, EditMode As EditMode
        Public TotalRow As InheritableBoolean, TotalRowPosition As TotalRowPosition
        Public ReadOnly Width As Integer = 300, ScrollBars As Boolean = True, ScrollBarWidth As Integer = SystemInformation.VerticalScrollBarWidth

        ' The plain list has no cell text to select.
        Public Sub SelectCurrentCellText()
        End Sub
    End Class

    Public Class GridEXBuiltInTextList
        Inherits Dictionary(Of GridEXBuiltInText, String)
    End Class

    Public Enum InheritableBoolean
        [False]
        [True]
    End Enum

    Public Enum VisualStyle
        OfficeXP = 1
        Office2003 = 2
        Office2007 = 4
        Office2010 = 5
    End Enum

    Public Enum AggregateFunction
        None
        Sum
    End Enum

    Public Enum ColumnType
        Text
        CheckBox
        BoundImage
        Image
        ImageAndText
    End Enum

    Public Enum EditType
        TextBox
        CheckBox
        DropDownList
        NoEdit
    End Enum

    Public Enum EditMode
        EditOn
        OnProgrammaticChange
    End Enum

    Public Enum SelectableCells
        All
        ListOnly
    End Enum

    Public Enum RowType
        Record
        FilterRow
    End Enum

    Public Enum FilterMode
        None
        Automatic
    End Enum

    Public Enum CardViewGridlines : FieldsOnly : End Enum
    Public Enum CellToolTip : Both : End Enum
    Public Enum ColumnAutoSizeMode : None : End Enum
    Public Enum ColumnSetNavigation : None : End Enum
    Public Enum ConditionOperator : Contains : End Enum
    Public Enum ExportMode : AllRows : End Enum
    Public Enum FilterEditType : Combo : End Enum
    Public Enum FilterRowButtonStyle : ConditionOperatorDropDown : End Enum
    Public Enum FilterRowUpdateMode : WhenValueChanges : End Enum
    Public Enum FitColumnsMode : SizingColumns : End Enum
    Public Enum GroupMode : Collapsible : End Enum
    Public Enum GroupTotals : Always : End Enum
    Public Enum RowHeaderContent : Both : End Enum
    Public Enum TotalRowPosition : BottomFixed : End Enum
    Public Enum View : CardView : End Enum

    Public Enum EnterKeyBehavior
        MoveToNextCell
        TabToNextColumn
    End Enum

    Public Enum GridEXBuiltInText
        ClearCellFilterConditionTooltip
        ClearValueClearConditionOperator
        ConditionOperatorBeginsWith
        ConditionOperatorContains
        ConditionOperatorEndsWith
        ConditionOperatorEqualTo
        ConditionOperatorGreaterThan
        ConditionOperatorGreaterThanOrEqualTo
        ConditionOperatorIsEmpty
        ConditionOperatorIsNotEmpty
        ConditionOperatorLessThan
        ConditionOperatorLessThanOrEqualTo
        ConditionOperatorNotEqualTo
        Contains
        EndsWith
        Equals
        Greater
        GreaterOrEquals
        GroupByBoxInfo
        Less
        LessOrEquals
        NoFilter
        NotEquals
        SetFilter
        StartsWith
        [True]
    End Enum

End Namespace
