' Builds a multi-select drop-down grid from a compact column spec string, binds it to a DataTable
' and pre-checks rows. Initialize first clears the drop-down's columns and adds a selector column
' "_CHK_" that carries the row check boxes. It then adds one column per spec entry, each sized as
' a fraction of the usable width, and only after that sets the display and value members and the
' data source. The constructor replaces the built-in OK/Cancel and filter-operator texts with the
' strings given there and turns on the drop-down buttons, so every instance shows them without
' further setup.
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.GridEX
Imports System.ComponentModel

<ToolboxItem(True)> _
Public Class CheckedComboBox
    Inherits Janus.Windows.GridEX.EditControls.CheckedComboBox

    Public Sub Initialize(ByVal vDataTable As DataTable,
                          ByVal ValueMember As String,
                          ByVal DisplayMember As String,
                          ByVal ColumFormat As String,
                          ByVal CheckedAll As Boolean,
                          Optional ByVal SelectedIds As String = "")
        ' A Nothing spec leaves the control untouched; its existing columns are not even cleared.
        If ColumFormat Is Nothing Then Exit Sub
        ' Usable width for the spec columns is the drop-down width less 5 and, when scroll bars
        ' are on, less their width. With a 405-pixel list and no scroll bars, W is 400.
        Dim W As Integer = DropDownList.Width - 5
        DropDownList.Columns.Clear()
        If DropDownList.ScrollBars Then
            W = W - DropDownList.ScrollBarWidth
        End If
        Dim ColumnsFormatLeft() As String
        ' Each ';'-separated entry is name:numerator:denominator:caption, optionally followed by a
        ' format string, a column type, an aggregate function number and a total format string.
        ColumnsFormatLeft = ColumFormat.Split(";")
        Dim C As GridEXColumn
        ' The selector column comes first and is fixed at 30 pixels; it is not counted in W.
        C = DropDownList.Columns.Add("_CHK_")
        C.ActAsSelector = True
        C.Width = 30
        Me.ComboStyle = ComboStyle.DropDownList
        Dim I As Integer
        For I = 0 To ColumnsFormatLeft.Length - 1
            Dim Properties() As String = ColumnsFormatLeft(I).Split(":")
            ' An empty name ends the whole method here, before the members, data source and
            ' checked rows below are set.
            If Properties(0) = "" Then
                Exit Sub
            End If
            ' A spec entry for the selector column is skipped because that column already exists.
            If Properties(0) = "_CHK_" Then
                Continue For
            End If
            Dim Colum As GridEXColumn
            Colum = DropDownList.Columns.Add(Properties(0))
            Colum.Visible = True
            Colum.FilterRowComparison = ConditionOperator.Contains

            ' Parts 0 to 3 are read unconditionally, so each entry needs at least four parts.
            Colum.Caption = Properties(3)
            ' Width is W scaled by numerator over denominator; with W = 400, "NAME:1:2:Name" gives
            ' 200 pixels.
            Colum.Width = W * Val(Properties(1)) / Val(Properties(2))
            ' Parts from index 4 on are optional and are read only when the entry is long enough
            ' to hold them.
            If Properties.Length - 1 > 3 Then
                If Properties(4) <> "" Then DropDownList.Columns(Properties(0)).FormatString = Properties(4)
            End If
            If Properties.Length - 1 > 4 Then
                If Properties(5) <> "" Then
                    ' An unrecognised type name leaves the column type as it was when the column
                    ' was added.
                    Select Case Properties(5)
                        Case "CheckBox"
                            DropDownList.Columns(Properties(0)).ColumnType = ColumnType.CheckBox
                            DropDownList.Columns(Properties(0)).EditType = EditType.CheckBox
                            DropDownList.Columns(Properties(0)).CheckBoxFalseValue = False
                            DropDownList.Columns(Properties(0)).CheckBoxTrueValue = True
                        Case "BoundImage"
                            DropDownList.Columns(Properties(0)).ColumnType = ColumnType.BoundImage
                        Case "ImageAndText"
                            DropDownList.Columns(Properties(0)).ColumnType = ColumnType.ImageAndText
                        Case "Image"
                            DropDownList.Columns(Properties(0)).ColumnType = ColumnType.Image
                        Case "Text"
                            DropDownList.Columns(Properties(0)).ColumnType = ColumnType.Text
                    End Select
                End If
            End If
            If Properties.Length - 1 > 5 Then
                If Properties(6) <> "" Then
                    ' The number is used as an aggregate function value; any column that has one
                    ' turns on a total row fixed at the bottom.
                    DropDownList.Columns(Properties(0)).AggregateFunction = CInt(Properties(6))
                    DropDownList.TotalRow = InheritableBoolean.True
                    DropDownList.TotalRow = InheritableBoolean.True
                    DropDownList.TotalRowPosition = TotalRowPosition.BottomFixed
                End If
            End If
            If Properties.Length - 1 > 6 Then
                If Properties(7) <> "" Then DropDownList.Columns(Properties(0)).TotalFormatString = Properties(7)
            End If
        Next

        Me.DropDownDisplayMember = DisplayMember
        Me.DropDownValueMember = ValueMember
        Me.DropDownDataSource = vDataTable
        Me.DropDownList.EditMode = EditMode.EditOn
        ' Rows are checked only after the data source is bound, since there is nothing to check
        ' before. SelectedIds is a comma list of values of the value column.
        If CheckedAll = True Then
            ' CheckedAll takes precedence, so SelectedIds is ignored when it is True.
            Me.CheckAll()
        ElseIf SelectedIds <> "" Then
            ' Each id is trimmed and converted to the value column's data type so that it compares
            ' equal to the bound values; on an Int32 column, "3, 7" becomes 3 and 7. This comma
            ' form matches what ESHcheckListBox.SelectedIds produces.
            Me.CheckedValues = Array.ConvertAll(SelectedIds.Split(","c), Function(Id) Convert.ChangeType(Id.Trim, vDataTable.Columns(ValueMember).DataType))
        End If
    End Sub
    ''' <summary>
    ''' Sets only captions and button visibility; columns and data are left to Initialize.
    ''' </summary>
    Public Sub New()
        ButtonOKText = "تایید"
        ButtonCancelText = "انصراف"
        DropDownButtonsVisible = True
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.ClearCellFilterConditionTooltip) = "پاک کردن"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.StartsWith) = "شروع عبارت"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.Contains) = "قسمتی از عبارت"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.EndsWith) = "پایان عبارت"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.Equals) = "برابر"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.Greater) = "بزرگتر"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.GreaterOrEquals) = "بزرگتر مساوی"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.NoFilter) = "بدون مقدار"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.SetFilter) = "با مقدار"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.NotEquals) = "مخالف"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.Less) = "کوچکتر"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.LessOrEquals) = "کوچکتر مساوی"
        DropDownList.BuiltInTexts.Item(GridEXBuiltInText.True) = ""
        DropDownList.SelectCurrentCellText()
    End Sub
End Class
