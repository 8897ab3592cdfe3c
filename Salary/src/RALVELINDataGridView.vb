' Wraps a Janus GridEX grid and a tool strip in one control that binds data to the grid and passes
' the grid's events on to its own. The grid is set up by one of three methods. Initialize fills a
' new DataTable from a SQL query run on xCon through Mdl_Open_Data. Initialize_DB binds a table
' the caller supplies. Initialize2 builds columns from a format string. Each of them ends by
' making the columns list-only and switching to the Office2007 style. The constructor sets the
' filter, grouping and total-row defaults, builds the toolbar and calls Hook, which routes most
' grid events to this control's events; toolbar clicks print, export, expand or collapse groups,
' or resize columns.
Imports Janus.Windows.GridEX
Imports System.Data.Sql

Partial Public Class RALVELINDataGridView
    ''' <summary>
    ''' Put in front of the form's title in the print preview page header, as "Company_Name -
    ''' title"; if it is never set, `&amp;` treats Nothing as empty text.
    ''' </summary>
    Public Company_Name As String
#Region " Events plus RaiseEvents "
    ''' <summary>
    ''' Most of these events are raised again by the handlers that Hook wires to the inner grid, and
    ''' a few by Handles clauses below. Each one passes on the sender and argument object that the
    ''' grid raised.
    ''' </summary>
    Public Event RecordAdded As System.EventHandler
    Public Event RecordUpdated As System.EventHandler
    Public Event DeletingRecord As RowActionCancelEventHandler
    Public Event RecordsDeleted As System.EventHandler
    Public Event AddingRecord As System.ComponentModel.CancelEventHandler
    Public Event UpdatingRecord As System.ComponentModel.CancelEventHandler
    Public Event DeletingRecords As System.ComponentModel.CancelEventHandler
    Public Event UpdatingCell As Janus.Windows.GridEX.UpdatingCellEventHandler
    Public Event EditingCell As Janus.Windows.GridEX.EditingCellEventHandler
    Public Event CellUpdated As Janus.Windows.GridEX.ColumnActionEventHandler
    Public Event CellValueChanged As Janus.Windows.GridEX.ColumnActionEventHandler
    Public Event RowEditCanceled As Janus.Windows.GridEX.RowActionEventHandler
    Public Event RowCheckStateChanged As Janus.Windows.GridEX.RowCheckStateChangeEventHandler
    Public Event RowCheckStateChanging As Janus.Windows.GridEX.RowCheckStateChangingEventHandler
    Public Event GetNewRow As Janus.Windows.GridEX.GetNewRowEventHandler
    Public Event FormattingRow As Janus.Windows.GridEX.RowLoadEventHandler
    Public Event SelectionChanged As System.EventHandler
    Public Event GroupsChanged As Janus.Windows.GridEX.GroupsChangedEventHandler
    ''' <summary>
    ''' When this is not Nothing, CurrentValue and CurrentDataRow read this row instead of the
    ''' grid's current row.
    ''' </summary>
    Private vCurrentDataRow As GridEXRow
    ''' <summary>
    ''' Shadows the base KeyDown so that keys pressed inside the inner grid are reported here; it is
    ''' raised from _JanusGrid_KeyDown.
    ''' </summary>
    Public Shadows Event KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    ''' <summary>
    ''' Shadows the base DoubleClick; _JanusGrid_DoubleClick raises it only when the current row is
    ''' a data record.
    ''' </summary>
    Public Shadows Event DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
    Public Event InitCustomEdit As Janus.Windows.GridEX.InitCustomEditEventHandler
    Public Event EndCustomEdit As Janus.Windows.GridEX.EndCustomEditEventHandler
    Public Event ColumnButtonClick As Janus.Windows.GridEX.ColumnActionEventHandler
    Public Event ApplyingFilter As System.ComponentModel.CancelEventHandler

    ' The ToolBar is raising this event when an item is clicked.
    Public Event ItemClick As ToolStripItemClickedEventHandler
#End Region

    ''' <summary>
    ''' All three Initialize methods call this last, so a grid set up through them ends in
    ''' Office2007, replacing the Office2003 default set in the constructor.
    ''' </summary>
    Public Sub Graphic_Load()
        _JanusGrid.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007
    End Sub
    ''' <summary>
    ''' Runs queryString on the connection in xCon and appends the result rows to db_Table. Any
    ''' exception, including one from a missing connection, is passed to E_Error.Error_Box and gives
    ''' False; Initialize then stops before binding anything.
    ''' </summary>
    Private Function Mdl_Open_Data(ByVal db_Table As DataTable, ByVal queryString As String) As Boolean
        Dim DBAdapter As New SqlClient.SqlDataAdapter
        DBAdapter.SelectCommand = New SqlClient.SqlCommand(queryString, Me.xCon)
        Try
            DBAdapter.Fill(db_Table)
            Return True
        Catch ex As Exception
            MdlsPoblic.E_Error.Error_Box(ex)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Cels_IS_Blue and Cels_IS_Red are comma-separated, zero-based column positions; for example
    ''' "2,5" styles columns 2 and 5. Val turns each piece into a number, so a blank piece means
    ''' column 0. Any error, such as a position past the last column, jumps to L0 and shows a
    ''' message, leaving the grid partly set up.
    ''' </summary>
    Public Sub Initialize(ByVal Sql_String As String, Optional ByVal isTotalRow As Boolean = False, _
            Optional ByVal Cels_IS_Blue As String = "", Optional ByVal Cels_IS_Red As String = "")
        On Error GoTo L0
        ' A new table on each call, so rows from an earlier query are never merged with the new
        ' result.
        Dim RZDB As New DataTable
        If Mdl_Open_Data(RZDB, Sql_String) = False Then Exit Sub
        _JanusGrid.DataSource = RZDB

        ' RootTable can be Nothing before the first binding; creating it here gives the loop a
        ' column collection to add to.
        If _JanusGrid.RootTable Is Nothing Then
            _JanusGrid.RootTable = New Janus.Windows.GridEX.GridEXTable
        End If
        _JanusGrid.RowHeaderContent = Janus.Windows.GridEX.RowHeaderContent.Both
        For I As Integer = 0 To RZDB.Columns.Count - 1
            If Not _JanusGrid.RootTable.Columns.Contains(RZDB.Columns(I).ColumnName) Then
                _JanusGrid.RootTable.Columns.Add(RZDB.Columns(I).ColumnName)
            End If
            _JanusGrid.RootTable.Columns(I).DataMember = RZDB.Columns(I).ColumnName
            _JanusGrid.RootTable.Columns(I).Visible = True
            _JanusGrid.RootTable.Columns(I).FilterRowComparison = Janus.Windows.GridEX.ConditionOperator.Contains
            _JanusGrid.RootTable.Columns(I).Caption = RZDB.Columns(I).Caption
        Next
        ' The number format adds thousands separators and up to three decimals: 1234567.5 shows as
        ' 1,234,567.5 and zero shows as 0. Unlike in Initialize_DB, no Sum aggregate is set on
        ' these columns here.
        If Cels_IS_Blue <> "" Then
            Dim vcolm As Integer
            Dim vTmp() As String = Cels_IS_Blue.Split(",")
            For I As Integer = 0 To vTmp.Length - 1
                vcolm = Val(vTmp(I))
                _JanusGrid.RootTable.Columns(vcolm).FormatString = "###,###,###,###,###,##0.###"
                _JanusGrid.RootTable.Columns(vcolm).TotalFormatString = "###,###,###,###,###,##0.###"
                _JanusGrid.RootTable.Columns(vcolm).CellStyle.ForeColor = Color.Blue
                _JanusGrid.RootTable.Columns(vcolm).CellStyle.FontName = "H_Titr"
            Next
        End If
        ' Columns in this list get a Sum aggregate, which appears in the total row when isTotalRow
        ' is True. The text colour applied is LightSteelBlue.
        If Cels_IS_Red <> "" Then
            Dim vcolm As Integer
            Dim vTmp() As String = Cels_IS_Red.Split(",")
            For I As Integer = 0 To vTmp.Length - 1
                vcolm = Val(vTmp(I))
                _JanusGrid.RootTable.Columns(vcolm).AggregateFunction = AggregateFunction.Sum
                _JanusGrid.RootTable.Columns(vcolm).FormatString = "###,###,###,###,###,##0.###"
                _JanusGrid.RootTable.Columns(vcolm).TotalFormatString = "###,###,###,###,###,##0.###"
                _JanusGrid.RootTable.Columns(vcolm).CellStyle.ForeColor = Color.LightSteelBlue
                _JanusGrid.RootTable.Columns(vcolm).CellStyle.FontName = "H_Titr"
            Next
        End If
        ' The setter marks every RootTable column ListOnly for cell selection.
        ReadOnlyAll = True

        ' Only ever turns the total row on; False leaves the grid's existing TotalRow setting
        ' unchanged.
        If isTotalRow Then
            _JanusGrid.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        End If
        _JanusGrid.RootTable.CellToolTip = CellToolTip.Both

        Graphic_Load()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Same setup as Initialize, but it binds DBL directly and runs no query. Blue-listed columns
    ''' also get a Sum aggregate, and neither list sets a TotalFormatString.
    ''' </summary>
    Public Sub Initialize_DB(ByVal DBL As DataTable, Optional ByVal isTotalRow As Boolean = False, _
            Optional ByVal Cels_IS_Blue As String = "", Optional ByVal Cels_IS_Red As String = "")
        On Error GoTo L0
        _JanusGrid.DataSource = DBL

        If _JanusGrid.RootTable Is Nothing Then
            _JanusGrid.RootTable = New Janus.Windows.GridEX.GridEXTable
        End If
        _JanusGrid.RowHeaderContent = Janus.Windows.GridEX.RowHeaderContent.Both
        For I As Integer = 0 To DBL.Columns.Count - 1
            If Not _JanusGrid.RootTable.Columns.Contains(DBL.Columns(I).ColumnName) Then
                _JanusGrid.RootTable.Columns.Add(DBL.Columns(I).ColumnName)
            End If
            _JanusGrid.RootTable.Columns(I).DataMember = DBL.Columns(I).ColumnName
            _JanusGrid.RootTable.Columns(I).Visible = True
            _JanusGrid.RootTable.Columns(I).FilterRowComparison = Janus.Windows.GridEX.ConditionOperator.Contains
            _JanusGrid.RootTable.Columns(I).Caption = DBL.Columns(I).Caption
        Next
        If Cels_IS_Blue <> "" Then
            Dim vcolm As Integer
            Dim vTmp() As String = Cels_IS_Blue.Split(",")
            For I As Integer = 0 To vTmp.Length - 1
                vcolm = Val(vTmp(I))
                _JanusGrid.RootTable.Columns(vcolm).AggregateFunction = AggregateFunction.Sum
                _JanusGrid.RootTable.Columns(vcolm).FormatString = "###,###,###,###,###,##0.###"
                _JanusGrid.RootTable.Columns(vcolm).CellStyle.ForeColor = Color.Blue
                _JanusGrid.RootTable.Columns(vcolm).CellStyle.FontName = "h_Titr"
            Next
        End If
        If Cels_IS_Red <> "" Then
            Dim vcolm As Integer
            Dim vTmp() As String = Cels_IS_Red.Split(",")
            For I As Integer = 0 To vTmp.Length - 1
                vcolm = Val(vTmp(I))
                _JanusGrid.RootTable.Columns(vcolm).AggregateFunction = AggregateFunction.Sum
                _JanusGrid.RootTable.Columns(vcolm).FormatString = "###,###,###,###,###,##0.###"
                _JanusGrid.RootTable.Columns(vcolm).CellStyle.ForeColor = Color.LightSteelBlue
                _JanusGrid.RootTable.Columns(vcolm).CellStyle.FontName = "h_Titr"
            Next
        End If
        ReadOnlyAll = True

        If isTotalRow Then
            _JanusGrid.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        End If
        _JanusGrid.RootTable.CellToolTip = CellToolTip.Both

        Graphic_Load()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' ColumFormat holds column specs separated by ';', and each spec holds fields separated by ':'
    ''' in the order listed below. For example, "Name:FName:120::Text" gives column FName the
    ''' caption Name, a width of 120 and the Text column type. Nothing is bound here, and there is
    ''' no error handler, so conversion errors reach the caller.
    ''' </summary>
    Public Sub Initialize2(ByVal ColumFormat As String, Optional ByVal isTotalRow As Boolean = False)
        If ColumFormat Is Nothing Then Exit Sub
        Dim C_W As Integer = _JanusGrid.Width - 5
        '_Format Hedear
        '0=caption
        '1=ColumnName
        '2=Widht
        '3=FormatString(cell)
        '4=ColumType(cell)
        '5=AggregateFunction(fooster + Header)
        '6=TotalFormatSting(footer)
        '8=dataRead/write
        '-------------------
        Dim FormatG As String() = ColumFormat.Split(";")

        ' Created if missing so that the column loop has a table to add to, even before any data
        ' is bound.
        If _JanusGrid.RootTable Is Nothing Then _JanusGrid.RootTable = New Janus.Windows.GridEX.GridEXTable

        If _JanusGrid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True Then
            C_W = C_W - (_JanusGrid.RootTable.RowHeaderWidth * 3)
        End If
        If _JanusGrid.ScrollBars Then
            C_W = C_W - _JanusGrid.ScrollBarWidth
        End If


        _JanusGrid.RowHeaderContent = Janus.Windows.GridEX.RowHeaderContent.Both
        ' Specs with fewer than two fields, such as the empty piece after a trailing ';', are
        ' skipped. An empty column name ends the whole method at once, which also skips the
        ' grid-wide settings after the loop.
        For I As Integer = 0 To FormatG.Length - 1
            Dim Str As String() = FormatG(I).Split(":")

            If Str.Length > 1 Then
                If Str(1) = "" Then Exit Sub
                ' Columns are looked up by key Str(1) from here on, so a name that already exists
                ' is reconfigured rather than added twice.
                If Not _JanusGrid.RootTable.Columns.Contains(Str(1)) Then _JanusGrid.RootTable.Columns.Add(Str(1))
                _JanusGrid.RootTable.Columns(Str(1)).DataMember = Str(1)
                _JanusGrid.RootTable.Columns(Str(1)).Visible = True
                _JanusGrid.RootTable.Columns(Str(1)).FilterRowComparison = ConditionOperator.Contains
                _JanusGrid.RootTable.Columns(Str(1)).Caption = Trim(Str(0))
                ' Every spec that has a name must also have a width in field 2. A missing field or
                ' non-numeric text makes this line throw.
                _JanusGrid.RootTable.Columns(Str(1)).Width = CInt(Str(2))

                '-----------------Cell style ------------------------------
                If Str.Length - 1 > 2 Then
                    ' Field 3 accepts "Time" (a HH:mm format), "Num" (whole numbers with grouping
                    ' and a TextBox editor), "Price" (changes only the font) or any other text,
                    ' which is used as a format string.
                    If Not Str(3) = "" Then
                        Select Case Str(3)
                            Case "Time"
                                _JanusGrid.RootTable.Columns(Str(1)).FormatString = "HH:mm"
                            Case "Num"
                                _JanusGrid.RootTable.Columns(Str(1)).FormatString = "###,###,###,###,##0"
                                _JanusGrid.RootTable.Columns(Str(1)).EditType = EditType.TextBox
                            Case "Price"
                                _JanusGrid.RootTable.Columns(Str(1)).CellStyle.FontName = "H_Titr"
                            Case Else
                                _JanusGrid.RootTable.Columns(Str(1)).FormatString = Str(3)
                        End Select
                        ' The input mask copies whatever FormatString the column has at this
                        ' point, so for "Price" it is the format the column already had.
                        _JanusGrid.RootTable.Columns(Str(1)).InputMask = _JanusGrid.RootTable.Columns(Str(1)).FormatString
                    End If
                End If
                '-----------------Cell style ------------------------------
                If Str.Length - 1 > 3 Then
                    If Not Str(4) = "" Then
                        ' Field 4 picks the column kind. "ComboBox" changes only the edit type to
                        ' a drop-down list, whose items come from InitDropDown; unknown names are
                        ' ignored.
                        Select Case Str(4)
                            Case "CheckBox"
                                _JanusGrid.RootTable.Columns(Str(1)).ColumnType = ColumnType.CheckBox
                                _JanusGrid.RootTable.Columns(Str(1)).EditType = EditType.CheckBox
                                _JanusGrid.RootTable.Columns(Str(1)).CheckBoxTrueValue = True
                            Case "BoundImage"
                                _JanusGrid.RootTable.Columns(Str(1)).ColumnType = ColumnType.BoundImage
                            Case "ImageAndText"
                                _JanusGrid.RootTable.Columns(Str(1)).ColumnType = ColumnType.ImageAndText
                            Case "Image"
                                _JanusGrid.RootTable.Columns(Str(1)).ColumnType = ColumnType.Image
                            Case "Text"
                                _JanusGrid.RootTable.Columns(Str(1)).ColumnType = ColumnType.Text
                            Case "ComboBox"
                                _JanusGrid.RootTable.Columns(Str(1)).EditType = EditType.DropDownList
                        End Select
                    End If
                End If
                '-------------------------------------------------------
                If Str.Length - 1 > 4 Then
                    ' Field 5 is an AggregateFunction value written as an integer. Any non-empty
                    ' value also turns on the total row at table and grid level, fixed at the
                    ' bottom, so one aggregated column is enough to show the totals row.
                    If Not Str(5) = "" Then
                        _JanusGrid.RootTable.Columns(Str(1)).AggregateFunction = CInt(Str(5))
                        _JanusGrid.RootTable.Columns(Str(1)).TotalFormatString = "###,###,###,###,##0"
                        _JanusGrid.RootTable.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
                        _JanusGrid.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
                        _JanusGrid.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
                    End If
                End If
                If Str.Length - 1 > 5 Then
                    ' Field 6 replaces the whole-number total format that field 5 set.
                    If Not Str(6) = "" Then
                        _JanusGrid.RootTable.Columns(Str(1)).TotalFormatString = Str(6)
                    End If
                End If
                ' Field 8 is read only when a spec has at least nine fields. The string is
                ' converted to Boolean, so "False" or "0" makes the column NoEdit, and text that
                ' is neither a Boolean nor a number throws.
                If Str.Length - 1 > 7 Then
                    If Str(8) = False Then
                        _JanusGrid.RootTable.Columns(Str(1)).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    End If
                End If

            End If
        Next
        '-----------------------------------
        _JanusGrid.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        ' Editing is switched on for the table and the grid; a per-column NoEdit from field 8
        ' still applies.
        _JanusGrid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        ' Changes only the size to 10 and keeps the grid's current font name, style and unit.
        Grid.Font = New Font(Grid.Font.Name, 10, Grid.Font.Style, Grid.Font.Unit)
        Grid.ColumnSetNavigation = CType(0, Janus.Windows.GridEX.ColumnSetNavigation)
        ReadOnlyAll = True

        ' Forces a bottom-fixed total row even when no spec set an aggregate.
        If isTotalRow Then
            Grid.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
            Grid.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        End If
        Graphic_Load()
    End Sub

    ''' <summary>
    ''' Get returns the Position of the grid's current row, or -1 when there is none. Set moves the
    ''' CurrencyManager of this control's own DataSource through its BindingContext, and does
    ''' nothing when DataSource is Nothing.
    ''' </summary>
    Public Property CurrentRowIndex() As Integer
        Get
            If Not _JanusGrid.CurrentRow Is Nothing Then
                Return _JanusGrid.CurrentRow.Position
            Else
                Return -1
            End If
        End Get
        Set(ByVal Index As Integer)
            If Not Me.DataSource Is Nothing Then
                Dim Current As CurrencyManager = Me.BindingContext(Me.DataSource)
                Current.Position = Index
            End If
        End Set
    End Property
    ''' <summary>
    ''' The default property. It returns the rows of the DataSource table whose CheckedMember column
    ''' equals 1, sorted by ValueMember; for example, "Sel" gives the filter "Sel=1". A DataSource
    ''' that is not a DataTable makes the cast fail.
    ''' </summary>
    Default Public ReadOnly Property SelectedDataRows(ByVal CheckedMember As String) As DataRow()
        Get
            Return CType(Me.DataSource, DataTable).Select(CheckedMember & "=1", Me.ValueMember)
        End Get
    End Property
    ''' <summary>
    ''' Filters a copy of the table and returns a new table holding only the matching rows. The
    ''' DataSource table's DefaultView.RowFilter is not changed.
    ''' </summary>
    ReadOnly Property SelectedDataTable(ByVal CheckedMember As String) As DataTable
        Get
            Dim dt As DataTable
            dt = CType(Me.DataSource, DataTable).Copy()
            dt.DefaultView.RowFilter = CheckedMember & "=1"
            Return dt.DefaultView.ToTable()
        End Get
    End Property
    ''' <summary>
    ''' Write-only, so the current state can't be read back. It does nothing while RootTable is
    ''' Nothing, which lets the constructor set it before any columns exist.
    ''' </summary>
    Public WriteOnly Property ReadOnlyAll() As Boolean
        Set(ByVal Value As Boolean)
            If _JanusGrid.RootTable Is Nothing Then Exit Property
            For Each Col As Janus.Windows.GridEX.GridEXColumn In _JanusGrid.RootTable.Columns
                If Value Then
                    _JanusGrid.RootTable.Columns(Col.Key).SelectableCells = Janus.Windows.GridEX.SelectableCells.ListOnly
                Else
                    _JanusGrid.RootTable.Columns(Col.Key).SelectableCells = Janus.Windows.GridEX.SelectableCells.All
                End If
            Next
        End Set
    End Property
    ''' <summary>
    ''' Get returns Office2007 while the inner grid does not exist. Set ignores any exception the
    ''' grid throws and always invalidates the control so that it repaints.
    ''' </summary>
    Public Property VisualStyle() As Janus.Windows.GridEX.VisualStyle
        Get
            If _JanusGrid Is Nothing Then
                Return Janus.Windows.GridEX.VisualStyle.Office2007
            Else
                Return _JanusGrid.VisualStyle
            End If
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.VisualStyle)
            If Not _JanusGrid Is Nothing Then
                Try
                    _JanusGrid.VisualStyle = Value
                Catch ex As Exception

                End Try
            End If
            MyBase.Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Per-column version of ReadOnlyAll, addressed by column key; Get reports True only when the
    ''' column's SelectableCells is ListOnly.
    ''' </summary>
    Public Property [ReadOnly](ByVal ColumnName As String) As Boolean
        Get
            Return _JanusGrid.RootTable.Columns(ColumnName).SelectableCells = Janus.Windows.GridEX.SelectableCells.ListOnly

        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                _JanusGrid.RootTable.Columns(ColumnName).SelectableCells = Janus.Windows.GridEX.SelectableCells.ListOnly
            Else
                _JanusGrid.RootTable.Columns(ColumnName).SelectableCells = Janus.Windows.GridEX.SelectableCells.All
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same as the key overload, but addressed by position in RootTable.Columns.
    ''' </summary>
    Public Property [ReadOnly](ByVal ColumnID As Integer) As Boolean
        Get
            Return _JanusGrid.RootTable.Columns(ColumnID).SelectableCells = Janus.Windows.GridEX.SelectableCells.ListOnly

        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                _JanusGrid.RootTable.Columns(ColumnID).SelectableCells = Janus.Windows.GridEX.SelectableCells.ListOnly
            Else
                _JanusGrid.RootTable.Columns(ColumnID).SelectableCells = Janus.Windows.GridEX.SelectableCells.All
            End If
        End Set
    End Property
#Region " Overridden Properties "
    Protected Overrides Sub RefreshItem(ByVal index As Integer)
    End Sub

    Public Overrides Property SelectedIndex() As Integer
        Get

        End Get
        Set(ByVal Value As Integer)

        End Set
    End Property

    Protected Overrides Sub SetItemsCore(ByVal items As System.Collections.IList)
    End Sub


#End Region

    ''' <summary>
    ''' Exposes the inner grid itself. Hook runs only in the constructor, so after this setter
    ''' replaces the grid, the handlers Hook added stay on the grid that existed at construction.
    ''' </summary>
    Public Property Grid() As GridEX
        Get
            Return _JanusGrid
        End Get
        Set(ByVal Value As GridEX)
            _JanusGrid = Value
        End Set
    End Property
    ''' <summary>
    ''' Fills the column's value list from dt.DefaultView, so the view's current sort and filter
    ''' decide which items appear and in what order. The first item's value becomes the column
    ''' default. An empty view leaves the list empty and the default unchanged, and CStr throws on a
    ''' DBNull display value.
    ''' </summary>
    Public Sub InitDropDown(ByVal dt As DataTable, ByVal ColumnName As String, ByVal ValueMember As String, ByVal DisplayMember As String)

        _JanusGrid.RootTable.Columns(ColumnName).HasValueList = True
        Dim VLst As Janus.Windows.GridEX.GridEXValueListItemCollection = _JanusGrid.RootTable.Columns(ColumnName).ValueList
        Dim dtv As DataView = dt.DefaultView
        ' Clearing first means that repeated calls replace the list instead of adding to it.
        VLst.Clear()
        For i As Integer = 0 To dtv.Count - 1
            Dim drv As DataRowView = dtv.Item(i)
            VLst.Add(New Janus.Windows.GridEX.GridEXValueListItem(drv(ValueMember), CStr(drv(DisplayMember))))
            If i = 0 Then _JanusGrid.RootTable.Columns(ColumnName).DefaultValue = drv(ValueMember)
        Next
    End Sub
    ''' <summary>
    ''' Builds a separate GridEXDropDown with its own columns, attaches it to ColumnName and turns
    ''' the value list off. Its field order differs from Initialize2: 0 is the key, 1 and 2 are a
    ''' width ratio, 3 the caption, 4 the format, 5 the column kind, 6 an integer aggregate, and 7
    ''' the total format.
    ''' </summary>
    Public Sub InitDropDown(ByVal vDataTable As DataTable, ByVal ColumnName As String, ByVal ValueMember As String, ByVal DisplayMember As String, ByVal ColumFormat As String)
        If ColumFormat.Trim = "" Then Exit Sub
        Dim Grid As New Janus.Windows.GridEX.GridEXDropDown

        ' The base width for the ratio in field 1/field 2. If C_W is 300, the fields "1:3" give
        ' 300 * 1 / 3 = 100.
        Dim C_W As Integer = Grid.Width - 5
        If Grid.ScrollBars Then
            C_W = C_W - Grid.ScrollBarWidth
        End If
        Dim FormatG As String() = ColumFormat.Split(";")
        For I As Integer = 0 To FormatG.Length - 1
            Dim Str As String() = FormatG(I).Split(":")
            ' An empty key ends the method before the drop-down is attached, so columns added so
            ' far are dropped along with it.
            If Str(0) = "" Then Exit Sub
            Dim Col As Janus.Windows.GridEX.GridEXColumn
            ' Every spec needs at least four fields, because field 3 (the caption) is read
            ' unconditionally below.
            Col = Grid.Columns.Add(Str(0))
            Col.Visible = True
            Col.FilterRowComparison = ConditionOperator.Contains
            Col.Caption = Str(3)
            ' A zero or blank field 2 gives an infinite or NaN width, and converting that to an
            ' Integer throws.
            Col.Width = C_W * Val(Str(1)) / Val(Str(2))

            '-----------------Cell style ------------------------------
            If Str.Length - 1 > 3 Then
                If Str(4) <> "" Then
                    Grid.Columns(Str(0)).FormatString = Str(4)
                End If
            End If
            '-----------------Cell style ------------------------------
            If Str.Length - 1 > 4 Then
                If Str(5) <> "" Then
                    Select Case Str(5)
                        Case "CheckBox"
                            Grid.Columns(Str(0)).ColumnType = ColumnType.CheckBox
                            Grid.Columns(Str(0)).EditType = EditType.CheckBox
                            Grid.Columns(Str(0)).CheckBoxFalseValue = False
                            Grid.Columns(Str(0)).CheckBoxTrueValue = True
                        Case "BoundImage"
                            Grid.Columns(Str(0)).ColumnType = ColumnType.BoundImage
                        Case "ImageAndText"
                            Grid.Columns(Str(0)).ColumnType = ColumnType.ImageAndText
                        Case "Image"
                            Grid.Columns(Str(0)).ColumnType = ColumnType.Image
                        Case "Text"
                            Grid.Columns(Str(0)).ColumnType = ColumnType.Text
                    End Select
                End If
            End If
            '-------------------------------------------------------
            If Str.Length - 1 > 5 Then
                If Str(6) <> "" Then
                    ' A non-empty field 6 also turns on a bottom-fixed total row in the drop-down.
                    Grid.Columns(Str(0)).AggregateFunction = CInt(Str(6))
                    Grid.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
                    Grid.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
                    Grid.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
                End If
            End If
            If Str.Length - 1 > 6 Then
                If Str(7) <> "" Then
                    Grid.Columns(Str(0)).TotalFormatString = Str(7)
                End If
            End If
        Next
        '-----------------------------------
        Grid.DisplayMember = DisplayMember
        Grid.ValueMember = ValueMember
        Grid.DataSource = vDataTable
        Grid.EditMode = EditMode.OnProgrammaticChange

        _JanusGrid.RootTable.Columns(ColumnName).DropDown = Grid
        ' Turning HasValueList off makes the drop-down grid supply the choices and replaces any
        ' list set by the four-argument overload.
        _JanusGrid.RootTable.Columns(ColumnName).HasValueList = False
    End Sub

    Public Property RowHeaders() As Janus.Windows.GridEX.InheritableBoolean
        Get
            Return _JanusGrid.RowHeaders
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.InheritableBoolean)
            _JanusGrid.RowHeaders = Value
        End Set
    End Property
    ''' <summary>
    ''' Expand All and Collapse All are enabled only while at least one group exists. The event is
    ''' raised after the buttons are updated, so subscribers see the new button state.
    ''' </summary>
    Protected Sub OnGroupsChanged(ByVal sender As Object, ByVal e As GroupsChangedEventArgs)
        If e.Table.Groups.Count > 0 Then
            Toolbar_Expand = True
        Else
            Toolbar_Expand = False
        End If
        RaiseEvent GroupsChanged(sender, e)
    End Sub

    ' Initialize
    Public Sub New()
        ' We always call InitializeComponent() first.
        InitializeComponent()
        ' The filter row applies its condition automatically each time a value changes, using the
        ' operator drop-down.
        _JanusGrid.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges
        _JanusGrid.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        _JanusGrid.FilterRowButtonStyle = Janus.Windows.GridEX.FilterRowButtonStyle.ConditionOperatorDropDown
        ' Localized captions for the filter row's operator menu and for the group-by box hint.
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ClearValueClearConditionOperator) = "پاک کردن"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorBeginsWith) = "شروع عبارت"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorContains) = "قسمتی از عبارت"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorEndsWith) = "پایان عبارت"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorEqualTo) = "برابر"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorGreaterThan) = "بزرگتر"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorGreaterThanOrEqualTo) = "بزرگتر مساوی"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorIsEmpty) = "بدون مقدار"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorIsNotEmpty) = "با مقدار"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorNotEqualTo) = "مخالف"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorLessThan) = "کوچکتر"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.ConditionOperatorLessThanOrEqualTo) = "کوچکتر مساوی"
        _JanusGrid.BuiltInTexts(GridEXBuiltInText.GroupByBoxInfo) = "به منظور دسته بندی اطلاعات، عنوان ستون مورد نظر را به داخل این قسمت بکشید"
        _JanusGrid.GroupByBoxVisible = True
        _JanusGrid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        _JanusGrid.RowHeaderFormatStyle.FontSize = 8
        _JanusGrid.RowHeaderFormatStyle.FontName = "Impact"
        _JanusGrid.ColumnAutoSizeMode = ColumnAutoSizeMode.None
        ' Columns are fitted to the control's width by default; the first resize menu item turns
        ' this off and sizes them to their content.
        _JanusGrid.ColumnAutoResize = True
        _JanusGrid.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        _JanusGrid.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsible
        _JanusGrid.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        _JanusGrid.TotalRowFormatStyle.FontName = "h_Titr"
        _JanusGrid.TotalRowFormatStyle.BackColor = Color.FromArgb(220, 220, 220)
        ' Pressing Enter moves to the next column instead of the next row.
        _JanusGrid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextColumn
        ' then we hook up the events we want to be notified of.
        Hook()

        ' Defaults
        _JanusGrid.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        ' Has no effect here if RootTable does not yet exist; the Initialize methods set it again
        ' after they create columns.
        ReadOnlyAll = True
        ' Toolbar 
        _ToolBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System

        ' Toolbar items are found later by Name ("Print", "Excel", "Expand", "Collapse",
        ' "RecourdCount"), so renaming one breaks _ToolBar_ItemClicked, Toolbar_Expand or the
        ' record-count update.
        Dim Print As New System.Windows.Forms.ToolStripButton
        Print.Name = "Print"
        Print.Text = "چاپ"
        _ToolBar.Items.Add(Print)
        Dim Excel As New System.Windows.Forms.ToolStripButton
        Excel.Name = "Excel"
        Excel.Text = "اكسل"
        _ToolBar.Items.Add(Excel)

        Dim separ As New ToolStripSeparator()
        _ToolBar.Items.Add(separ)

        ' Both group buttons start disabled; OnGroupsChanged enables them once the grid is
        ' grouped.
        Dim btnExpand As New System.Windows.Forms.ToolStripButton
        btnExpand.Name = "Expand"
        btnExpand.Enabled = False
        btnExpand.Text = "Expand All"
        _ToolBar.Items.Add(btnExpand)
        Dim btnCollapse As New System.Windows.Forms.ToolStripButton
        btnCollapse.Name = "Collapse"
        btnCollapse.Enabled = False
        btnCollapse.Text = "Collapsed All"
        _ToolBar.Items.Add(btnCollapse)
        '--------------------------------------------------------
        Dim btnResizeG1 As New System.Windows.Forms.ToolStripDropDownButton
        ' Items inside a drop-down button do not raise the tool strip's own ItemClicked, so each
        ' item gets its own Click handler, routed to Resize_Click.
        Dim btnResizeG11 As New System.Windows.Forms.ToolStripMenuItem
        Dim btnResizeG12 As New System.Windows.Forms.ToolStripMenuItem
        btnResizeG11.Name = "Resize"
        btnResizeG11.Text = "مرتب سازي 1"
        AddHandler btnResizeG11.Click, AddressOf Resize_Click

        btnResizeG12.Name = "Resize2"
        btnResizeG12.Text = "مرتب سازي 2"
        AddHandler btnResizeG12.Click, AddressOf Resize_Click

        btnResizeG1.Name = "ResizeT"
        btnResizeG1.Text = "مرتب سازي ستونها"
        btnResizeG1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {btnResizeG11, btnResizeG12})
        _ToolBar.Items.AddRange(New ToolStripItem() {btnResizeG1})
        '--------------------------------------------------------
        Dim RecourdCount As New System.Windows.Forms.ToolStripTextBox
        RecourdCount.Name = "RecourdCount"
        RecourdCount.Text = _JanusGrid.RecordCount
        RecourdCount.Enabled = False
        RecourdCount.BackColor = Color.WhiteSmoke
        RecourdCount.ForeColor = Color.Black
        _ToolBar.Items.Add(RecourdCount)

        _ToolBar.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        _ToolBar.GripStyle = ToolStripGripStyle.Hidden
    End Sub

#Region " Underlying event mapping "

    ''' <summary>
    ''' Called once from the constructor. A second call would add each handler again and raise every
    ''' passed-on event twice.
    ''' </summary>
    Private Sub Hook()
        AddHandler _JanusGrid.RecordUpdated, AddressOf OnRecordUpdated
        AddHandler _JanusGrid.RecordAdded, AddressOf OnRecordAdded
        AddHandler _JanusGrid.RecordsDeleted, AddressOf OnRecordsDeleted
        AddHandler _JanusGrid.AddingRecord, AddressOf OnAddingRecord
        AddHandler _JanusGrid.UpdatingRecord, AddressOf OnUpdatingRecord
        AddHandler _JanusGrid.DeletingRecords, AddressOf OnDeletingRecords

        AddHandler _JanusGrid.KeyPress, AddressOf OnKeyPress
        AddHandler _JanusGrid.UpdatingCell, AddressOf OnUpdatingCell
        AddHandler _JanusGrid.EditingCell, AddressOf OnEditingCell
        AddHandler _JanusGrid.CellUpdated, AddressOf OnCellUpdated
        AddHandler _JanusGrid.CellValueChanged, AddressOf OnCellValueChanged
        AddHandler _JanusGrid.RowEditCanceled, AddressOf OnRowEditCanceled
        AddHandler _JanusGrid.RowCheckStateChanged, AddressOf OnRowCheckStateChanged
        AddHandler _JanusGrid.RowCheckStateChanging, AddressOf OnRowCheckStateChanging
        AddHandler _JanusGrid.GetNewRow, AddressOf OnGetNewRow
        AddHandler _JanusGrid.FormattingRow, AddressOf OnFormattingRow
        AddHandler _JanusGrid.SizeChanged, AddressOf OnGridSizeChanged

        AddHandler _JanusGrid.InitCustomEdit, AddressOf OnInitCustomEdit
        AddHandler _JanusGrid.EndCustomEdit, AddressOf OnEndCustomEdit
        AddHandler _JanusGrid.ColumnButtonClick, AddressOf OnColumnButtonClick
        AddHandler _JanusGrid.ApplyingFilter, AddressOf OnApplyingFilter


        AddHandler _JanusGrid.GroupsChanged, AddressOf OnGroupsChanged
    End Sub

    Protected Sub OnApplyingFilter(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RaiseEvent ApplyingFilter(sender, e)
    End Sub
    Protected Sub OnColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs)
        RaiseEvent ColumnButtonClick(sender, e)
    End Sub
    Protected Sub OnEndCustomEdit(ByVal Sender As Object, ByVal e As Janus.Windows.GridEX.EndCustomEditEventArgs)
        RaiseEvent EndCustomEdit(Sender, e)
    End Sub
    Protected Sub OnInitCustomEdit(ByVal Sender As Object, ByVal e As Janus.Windows.GridEX.InitCustomEditEventArgs)
        RaiseEvent InitCustomEdit(Sender, e)
    End Sub
    Protected Sub OnFormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs)
        RaiseEvent FormattingRow(sender, e)
    End Sub
    Protected Sub OnGetNewRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.GetNewRowEventArgs)
        RaiseEvent GetNewRow(sender, e)
    End Sub
    Protected Sub OnRowCheckStateChanging(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowCheckStateChangeEventArgs)
        ' The argument object is cast to the changing-args type that the public
        ' RowCheckStateChanging event declares.
        RaiseEvent RowCheckStateChanging(sender, CType(e, Janus.Windows.GridEX.RowCheckStateChangingEventArgs))
    End Sub
    Protected Sub OnRowCheckStateChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowCheckStateChangeEventArgs)
        RaiseEvent RowCheckStateChanged(sender, e)

    End Sub
    Protected Sub OnRowEditCanceled(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs)
        RaiseEvent RowEditCanceled(sender, e)
    End Sub
    Protected Sub OnCellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs)
        RaiseEvent CellValueChanged(sender, e)

    End Sub
    Protected Sub OnCellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs)
        RaiseEvent CellUpdated(sender, e)
    End Sub

    Protected Sub OnEditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs)
        RaiseEvent EditingCell(sender, e)
    End Sub
    Protected Sub OnUpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs)
        RaiseEvent UpdatingCell(sender, e)
    End Sub
    Protected Sub OnDeletingRecords(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RaiseEvent DeletingRecords(sender, e)
    End Sub
    Protected Sub OnUpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RaiseEvent UpdatingRecord(sender, e)
    End Sub
    ''' <summary>
    ''' Only in the filter row, a typed Persian keheh or Persian yeh is replaced with the Arabic kaf
    ''' or Arabic yeh, and alef with madda with a bare alef. Keys in other rows, or with no current
    ''' row, pass through unchanged.
    ''' </summary>
    Protected Sub OnKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If _JanusGrid.CurrentRow Is Nothing Then Exit Sub
        If _JanusGrid.CurrentRow.RowType = RowType.FilterRow Then e.KeyChar = CChar(e.KeyChar.ToString.Replace("ک", "ك").Replace("آ", "ا").Replace("ی", "ي"))

    End Sub
    Protected Sub OnAddingRecord(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent AddingRecord(sender, e)
    End Sub
    Protected Sub OnRecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent RecordsDeleted(sender, e)
    End Sub
    Protected Sub OnRecordAdded(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent RecordAdded(sender, e)
    End Sub
    Protected Sub OnRecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent RecordUpdated(sender, e)
    End Sub
    Protected Sub OnGridSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#End Region
    Private xSize_Grid As String
    ''' <summary>
    ''' ItemClick is raised first for every item, including Print and Excel, before the built-in
    ''' action runs.
    ''' </summary>
    Private Sub _ToolBar_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles _ToolBar.ItemClicked

        RaiseEvent ItemClick(sender, e)
        Select Case e.ClickedItem.Name
            Case "Print"
                Try
                    ' An empty grid prints nothing. Any exception during the preview, including a
                    ' missing parent form in FindForm, is caught and ignored.
                    If Grid.RecordCount = 0 Then Exit Sub
                    Dim PrintPreview As New System.Windows.Forms.PrintPreviewDialog
                    Dim printDoc As New Janus.Windows.GridEX.GridEXPrintDocument()
                    printDoc.GridEX = Grid
                    ' PrintDocument margins are in hundredths of an inch, so the top margin leaves
                    ' about one inch for the page header.
                    printDoc.DefaultPageSettings.Margins.Left = 30
                    printDoc.DefaultPageSettings.Margins.Right = 30
                    printDoc.DefaultPageSettings.Margins.Top = 100
                    printDoc.DefaultPageSettings.Margins.Bottom = 30
                    printDoc.PageHeaderCenter = Company_Name & " - " & Me.FindForm.Text
                    printDoc.FitColumns = Janus.Windows.GridEX.FitColumnsMode.SizingColumns
                    PrintPreview.Document = printDoc
                    PrintPreview.Height = My.Computer.Screen.WorkingArea.Height
                    PrintPreview.Width = My.Computer.Screen.WorkingArea.Width
                    PrintPreview.ShowDialog()

                Catch ex As Exception
                End Try
            ' Exports all rows, including child tables and collapsed group rows, with headers.
            ' Cancelling the dialog does nothing. The stream is closed even when Export throws,
            ' and that exception then reaches the caller because there is no Catch.
            Case "Excel"
                Dim sv1 As New SaveFileDialog
                sv1.DefaultExt = "*.xls"
                sv1.Filter = "Excel (*.xls) |*.xls"
                Dim ges As New Janus.Windows.GridEX.Export.GridEXExporter()
                ges.GridEX = Grid
                ges.ExportMode = Janus.Windows.GridEX.ExportMode.AllRows
                ges.IncludeChildTables = True
                ges.IncludeCollapsedRows = True
                ges.IncludeHeaders = True
                If sv1.ShowDialog = DialogResult.OK Then
                    Dim s As System.IO.Stream
                    s = sv1.OpenFile
                    Try
                        ges.Export(s)
                    Finally
                        s.Close()
                    End Try
                    MessageBox.Show(" فایل  " & sv1.FileName & vbCrLf & "  " & "در مسیر انتخابی ذخیره شد" & " ")
                End If

            Case "Expand"
                _JanusGrid.ExpandGroups()
            Case "Collapse"
                _JanusGrid.CollapseGroups()
        End Select
    End Sub
    ''' <summary>
    ''' Dispatches on the clicked item's name through a late-bound call. "Resize2" reapplies the
    ''' last widths given to Resize_Grid; if Resize_Grid was never called, xSize_Grid is Nothing,
    ''' which equals "" in a VB string comparison, so the columns are auto-sized.
    ''' </summary>
    Sub Resize_Click(ByVal sender As Object, ByVal e As EventArgs)
        Select Case sender.name
            Case "Resize"
                _JanusGrid.ColumnAutoResize = False
                _JanusGrid.AutoSizeColumns()
            Case "Resize2"
                Resize_Grid(xSize_Grid)
        End Select
    End Sub
    ''' <summary>
    ''' Copies this control's DataSource to the inner grid, so setting DataSource on the control
    ''' binds the grid.
    ''' </summary>
    Private Sub DataGridView_DataSourceChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.DataSourceChanged
        _JanusGrid.DataSource = Me.DataSource
    End Sub

    ''' <summary>
    ''' Double-clicks on group headers, the filter row or the total row are not passed on.
    ''' </summary>
    Private Sub _JanusGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles _JanusGrid.DoubleClick
        If _JanusGrid.CurrentRow Is Nothing Then Exit Sub
        If _JanusGrid.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
            RaiseEvent DoubleClick(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Recomputed on every repaint of the grid, so the toolbar count follows filtering and data
    ''' changes.
    ''' </summary>
    Private Sub _JanusGrid_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles _JanusGrid.Invalidated
        ' ** Simple bound method to update the container display with # rows.
        _ToolBar.Items("RecourdCount").Text = "تعداد ركورد: " & CStr(_JanusGrid.RecordCount)
    End Sub
    Private Sub _JanusGrid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _JanusGrid.KeyDown
        RaiseEvent KeyDown(sender, e)
    End Sub

    ''' <summary>
    ''' Col is a position in the underlying table, not in the grid's column order. The result is
    ''' Nothing when there is no current row or when that row is not a record. The String return
    ''' type converts the value, and that conversion fails on DBNull; the String-key overload
    ''' returns the raw Object instead.
    ''' </summary>
    Public ReadOnly Property CurrentValue(ByVal Col As Integer) As String
        Get
            If vCurrentDataRow Is Nothing Then
                If _JanusGrid.CurrentRow Is Nothing Then Return Nothing
                If _JanusGrid.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                    Return CType(_JanusGrid.CurrentRow.DataRow, DataRowView)(Col)
                End If
            Else
                If vCurrentDataRow.DataRow Is Nothing Then Return Nothing
                If vCurrentDataRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                    Return CType(vCurrentDataRow.DataRow, DataRowView)(Col)
                End If
            End If
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Same lookup as the Integer overload, by column name, returning the value unconverted,
    ''' including DBNull.
    ''' </summary>
    Public ReadOnly Property CurrentValue(ByVal Col As String) As Object
        Get
            If vCurrentDataRow Is Nothing Then
                If _JanusGrid.CurrentRow Is Nothing Then Return Nothing
                If _JanusGrid.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                    Return CType(_JanusGrid.CurrentRow.DataRow, DataRowView)(Col)
                End If
            Else
                If vCurrentDataRow.DataRow Is Nothing Then Return Nothing
                If vCurrentDataRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                    Return CType(vCurrentDataRow.DataRow, DataRowView)(Col)
                End If
            End If
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Returns the DataRow behind the current record, or the row in vCurrentDataRow when that is
    ''' set; group, filter and total rows give Nothing.
    ''' </summary>
    Public ReadOnly Property CurrentDataRow() As DataRow
        Get
            If vCurrentDataRow Is Nothing Then
                If _JanusGrid.CurrentRow Is Nothing Then Return Nothing
                If _JanusGrid.CurrentRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                    Return CType(_JanusGrid.CurrentRow.DataRow, DataRowView).Row
                End If
            Else

                If vCurrentDataRow.DataRow Is Nothing Then Return Nothing
                If vCurrentDataRow.RowType = Janus.Windows.GridEX.RowType.Record Then
                    Return CType(vCurrentDataRow.DataRow, DataRowView).Row
                End If
            End If
            Return Nothing
        End Get
    End Property

    Private Sub _JanusGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _JanusGrid.SelectionChanged
        RaiseEvent SelectionChanged(sender, e)
    End Sub
    Public ReadOnly Property RowCount() As Integer
        Get
            Return _JanusGrid.RowCount
        End Get
    End Property
    ''' <summary>
    ''' Despite the property's name, this reads and writes the column's Caption; the column key is
    ''' not changed.
    ''' </summary>
    Public Property ColumnName(ByVal ColumnIndex As Integer) As String
        Get
            Return _JanusGrid.RootTable.Columns(ColumnIndex).Caption
        End Get
        Set(ByVal Value As String)
            _JanusGrid.RootTable.Columns(ColumnIndex).Caption = Value
        End Set
    End Property
    Private _Con As SqlClient.SqlConnection
    ''' <summary>
    ''' The connection Mdl_Open_Data uses. It must be set before Initialize is called, otherwise the
    ''' query fails, the error box is shown and the grid is not bound.
    ''' </summary>
    Public Property xCon() As SqlClient.SqlConnection
        Get
            Return _Con
        End Get
        Set(ByVal value As SqlClient.SqlConnection)
            _Con = value
        End Set
    End Property

    ''' <summary>
    ''' Get reports only the Expand button's state; Set always changes Expand and Collapse together.
    ''' </summary>
    Public Property Toolbar_Expand() As Boolean
        Get
            Return _ToolBar.Items("Expand").Enabled
        End Get
        Set(ByVal value As Boolean)
            _ToolBar.Items("Expand").Enabled = value
            _ToolBar.Items("Collapse").Enabled = value

        End Set
    End Property

    ''' <summary>
    ''' Calls GetRows each time it is read, so keep the array in a variable rather than reading this
    ''' property inside a loop.
    ''' </summary>
    Public ReadOnly Property Rows() As GridEXRow()
        Get
            Return _JanusGrid.GetRows()
        End Get
    End Property
    ''' <summary>
    ''' Row is an index into the Rows array and Col a cell index. Each call assigns a new style
    ''' object, which replaces any earlier style on that cell.
    ''' </summary>
    Public Sub Row_Style(ByVal Row As Integer, ByVal Col As Integer, ByVal BackColor As Color)
        Dim gfs As New GridEXFormatStyle()
        gfs.BackColor = BackColor
        Rows(Row).Cells(Col).FormatStyle = gfs
    End Sub
    ''' <summary>
    ''' Stores Size_Grid so that the "Resize2" menu item can reapply it. For example, "80,120" sets
    ''' column 0 to 80 and column 1 to 120; later columns keep their widths, and a blank piece sets
    ''' a width of 0.
    ''' </summary>
    Public Sub Resize_Grid(ByVal Size_Grid As String)
        xSize_Grid = Size_Grid
        _JanusGrid.ColumnAutoResize = True
        If Size_Grid = "" Then
            _JanusGrid.AutoSizeColumns()
        Else
            Dim Wid As Integer
            Dim Wid_Str() As String = Size_Grid.Split(",")
            For I As Integer = 0 To Wid_Str.Length - 1
                Wid = Val(Wid_Str(I))
                _JanusGrid.RootTable.Columns(I).Width = Wid
            Next
        End If

    End Sub
    ''' <summary>
    ''' Clone copies only the schema, and each checked row's DataRow is then imported into it. The
    ''' result is an empty table when nothing is checked, and Nothing when the grid has no data
    ''' source.
    ''' </summary>
    Public Function GetCheckedInGrid() As DataTable
        If Grid.DataSource Is Nothing Then Return Nothing
        Dim ChekDataTable As DataTable
        ChekDataTable = CType(Grid.DataSource, DataTable).Clone
        For Each ARow As Janus.Windows.GridEX.GridEXRow In Grid.GetCheckedRows
            ChekDataTable.ImportRow(CType(ARow.DataRow, DataRowView).Row)
        Next
        Return ChekDataTable

    End Function
    ''' <summary>
    ''' The grid's RootTable columns; reading this before RootTable exists fails.
    ''' </summary>
    Public ReadOnly Property Columns() As Janus.Windows.GridEX.GridEXColumnCollection
        Get
            Return _JanusGrid.RootTable.Columns
        End Get
    End Property
End Class
