''' <summary>
''' Reads and writes rows of the BaseValue table through a nested row object whose typed holders
''' keep each column's name, value, and IsDbNull and isBonded flags. Insert and the ID-based Edit
''' build SQL text from the holders in the order BSI_ID, Value, From_Date, To_Date; ID is never part
''' of an insert and is set only by the condition-based Edit. The two date columns are held and
''' written as quoted text, exactly like Value. The overloads taking arguments reset the holders,
''' copy in non-zero and non-empty arguments, and then call the flag-driven builders, which run
''' every statement through E_Data.
''' </summary>
Public Class Basevalue

    ''' <summary>
    ''' The single row object of this instance; its holders keep values and flags between calls, and
    ''' the flag-driven Insert and Edit read them as they stand.
    ''' </summary>
    Public Row As New clsRow

    ''' <summary>
    ''' One typed holder per column; each Name is the literal column name written into the SQL,
    ''' including the mixed-case Value, From_Date and To_Date.
    ''' </summary>
    Public Class clsRow
        Friend _TableName As String = "BaseValue"
        Friend _Id As DataType.Type.stcLong = New DataType.Type.stcLong With {.Name = "ID"}
        Friend _BsiId As DataType.Type.stcLong = New DataType.Type.stcLong With {.Name = "BSI_ID"}
        Friend _Value As DataType.Type.stcString = New DataType.Type.stcString With {.Name = "Value"}
        ''' <summary>
        ''' Both date columns are held as strings, so whatever text the caller sets is sent inside
        ''' quotes, with only its quotes doubled; its format has to be one the column accepts.
        ''' </summary>
        Friend _FromDate As DataType.Type.stcString = New DataType.Type.stcString With {.Name = "From_Date"}
        Friend _ToDate As DataType.Type.stcString = New DataType.Type.stcString With {.Name = "To_Date"}

        ''' <summary>
        ''' Resets every holder once at construction.
        ''' </summary>
        Sub New()
            Reset()
        End Sub

#Region " ========== Reset ========== "

        ''' <summary>
        ''' Resets all five holders, ID included; the Insert and Edit overloads that take arguments
        ''' call this before copying those arguments in.
        ''' </summary>
        Sub Reset()
            _Id.Reset()
            _BsiId.Reset()
            _Value.Reset()
            _FromDate.Reset()
            _ToDate.Reset()

        End Sub

#End Region

#Region " ========== Property ========== "
        ''' <summary>
        ''' Properties in this region only forward to their holder's Value; any effect on isBonded
        ''' comes from the holder type.
        ''' </summary>
        Public Property Id As Long
            Set(ByVal value As Long)
                _Id.Value = value
            End Set
            Get
                Return _Id.Value
            End Get
        End Property

        Public Property BsiId As Long
            Set(ByVal value As Long)
                _BsiId.Value = value
            End Set
            Get
                Return _BsiId.Value
            End Get
        End Property

        Public Property Value As String
            Set(ByVal value As String)
                _Value.Value = value
            End Set
            Get
                Return _Value.Value
            End Get
        End Property

        Public Property FromDate As String
            Set(ByVal value As String)
                _FromDate.Value = value
            End Set
            Get
                Return _FromDate.Value
            End Get
        End Property

        Public Property ToDate As String
            Set(ByVal value As String)
                _ToDate.Value = value
            End Set
            Get
                Return _ToDate.Value
            End Get
        End Property


#End Region

#Region " ========== IsDbNull ========== "
        ''' <summary>
        ''' Only the Edit builders read these flags, checking IsDbNull before isBonded, so a true
        ''' flag writes column=NULL; Insert ignores them.
        ''' </summary>
        Public Property IsDbNullId As Boolean
            Set(ByVal value As Boolean)
                _Id.IsDbNull = value
            End Set
            Get
                Return _Id.IsDbNull
            End Get
        End Property

        Public Property IsDbNullBsiId As Boolean
            Set(ByVal value As Boolean)
                _BsiId.IsDbNull = value
            End Set
            Get
                Return _BsiId.IsDbNull
            End Get
        End Property

        Public Property IsDbNullValue As Boolean
            Set(ByVal value As Boolean)
                _Value.IsDbNull = value
            End Set
            Get
                Return _Value.IsDbNull
            End Get
        End Property

        Public Property IsDbNullFromDate As Boolean
            Set(ByVal value As Boolean)
                _FromDate.IsDbNull = value
            End Set
            Get
                Return _FromDate.IsDbNull
            End Get
        End Property

        Public Property IsDbNullToDate As Boolean
            Set(ByVal value As Boolean)
                _ToDate.IsDbNull = value
            End Set
            Get
                Return _ToDate.IsDbNull
            End Get
        End Property

#End Region

#Region " ========== Insert ========== "

        ''' <summary>
        ''' Adds one column/value pair per holder whose isBonded is true, in the order BSI_ID,
        ''' Value, From_Date, To_Date; ID is never listed. With BsiId 4 and Value a bonded, the text
        ''' is INSERT INTO BaseValue(BSI_ID,Value) VALUES(4,'a') ;SELECT SCOPE_IDENTITY().
        ''' </summary>
        Function Insert() As Long

            Dim SqlCol As String = ""
            Dim SqlVal As String = ""

            SqlCol = "INSERT INTO " & _TableName & "("
            SqlVal = ") VALUES("

            If _BsiId.isBonded Then
                SqlCol = SqlCol & _BsiId.Name & ","
                SqlVal = SqlVal & _BsiId.Value & ","
            End If

            If _Value.isBonded Then
                SqlCol = SqlCol & _Value.Name & ","
                ' All three text columns are quoted with embedded quotes doubled, so it's is sent
                ' as 'it''s'.
                SqlVal = SqlVal & "'" & Replace(_Value.Value, "'", "''") & "',"
            End If

            If _FromDate.isBonded Then
                SqlCol = SqlCol & _FromDate.Name & ","
                SqlVal = SqlVal & "'" & Replace(_FromDate.Value, "'", "''") & "',"
            End If

            If _ToDate.isBonded Then
                SqlCol = SqlCol & _ToDate.Name & ","
                SqlVal = SqlVal & "'" & Replace(_ToDate.Value, "'", "''") & "',"
            End If


            ' Each entry ends in a comma, so one is trimmed from each list; with nothing bonded,
            ' neither list ends in a comma and the statement has empty lists.
            If SqlCol.EndsWith(",") Then
                SqlCol = Mid(SqlCol, 1, Len(SqlCol) - 1)
            End If

            If SqlVal.EndsWith(",") Then
                SqlVal = Mid(SqlVal, 1, Len(SqlVal) - 1)
            End If

            ' Running the insert and SELECT SCOPE_IDENTITY() as one batch makes the returned
            ' scalar the identity generated by this insert.
            Return E_Data.ExecuteScalar(Nothing, SqlCol & SqlVal & ") ;SELECT SCOPE_IDENTITY()")

        End Function

        ''' <summary>
        ''' Resets, then assigns BsiId only when it is not 0 (a Long compared with Nothing is
        ''' compared with 0) and each string only when it is not empty. The flag-driven Insert then
        ''' builds and runs the statement, and its result is returned.
        ''' </summary>
        Function Insert(ByVal pBsiId As Long _
                                     , ByVal pValue As String _
                                     , ByVal pFromDate As String _
                                     , ByVal pToDate As String _
                                    ) As Long
            Reset()

            If Not pBsiId = Nothing Then
                BsiId = pBsiId
            End If

            If Not pValue = "" Then
                Value = pValue
            End If

            If Not pFromDate = "" Then
                FromDate = pFromDate
            End If

            If Not pToDate = "" Then
                ToDate = pToDate
            End If
            Return Insert()

        End Function


#End Region

#Region " ========== Edit ========== "

        ''' <summary>
        ''' Builds the SET list from the holders without ID and updates only the row whose ID is
        ''' pId. Per column, IsDbNull wins and writes NULL; otherwise the column appears only when
        ''' isBonded. With IsDbNullToDate true, nothing else flagged and pId 9, the text is UPDATE
        ''' BaseValue SET To_Date=NULL WHERE ID =9.
        ''' </summary>
        Sub Edit(ByVal pId As Long)

            Dim SqlCmdStr As String = "UPDATE " & _TableName & " SET "
            If _BsiId.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _BsiId.Name & "=NULL,"
            Else
                If _BsiId.isBonded Then
                    SqlCmdStr = SqlCmdStr & _BsiId.Name & "=" & _BsiId.Value & ","
                End If
            End If
            If _Value.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _Value.Name & "=NULL,"
            Else
                If _Value.isBonded Then
                    SqlCmdStr = SqlCmdStr & _Value.Name & "='" & Replace(_Value.Value, "'", "''") & "',"
                End If
            End If
            If _FromDate.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _FromDate.Name & "=NULL,"
            Else
                If _FromDate.isBonded Then
                    SqlCmdStr = SqlCmdStr & _FromDate.Name & "='" & Replace(_FromDate.Value, "'", "''") & "',"
                End If
            End If
            If _ToDate.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _ToDate.Name & "=NULL,"
            Else
                If _ToDate.isBonded Then
                    SqlCmdStr = SqlCmdStr & _ToDate.Name & "='" & Replace(_ToDate.Value, "'", "''") & "',"
                End If
            End If

            ' Drops the comma after the last assignment; with no qualifying column, the text ends
            ' in SET and nothing is trimmed.
            If SqlCmdStr.EndsWith(",") Then
                SqlCmdStr = Mid(SqlCmdStr, 1, Len(SqlCmdStr) - 1)
            End If

            E_Data.ExecuteNonquery(Nothing, SqlCmdStr & " WHERE ID =" & pId & "")
        End Sub

        ''' <summary>
        ''' Same argument filtering as the Insert overload that takes arguments, then Edit(pId)
        ''' runs; the function is declared As Long without a Return, so the caller gets 0.
        ''' </summary>
        Function Edit(ByVal pId As Long _
                                      , ByVal pBsiId As Long _
                                      , ByVal pValue As String _
                                      , ByVal pFromDate As String _
                                      , ByVal pToDate As String _
                                     ) As Long
            Reset()

            If Not pBsiId = Nothing Then
                BsiId = pBsiId
            End If

            If Not pValue = "" Then
                Value = pValue
            End If

            If Not pFromDate = "" Then
                FromDate = pFromDate
            End If

            If Not pToDate = "" Then
                ToDate = pToDate
            End If
            Edit(pId)

        End Function

        ''' <summary>
        ''' Like Edit(pId), but ID can also be set, to NULL or to its bonded value. Condition is
        ''' appended after WHERE as given, so it must be a full predicate, and it may match many
        ''' rows.
        ''' </summary>
        Sub Edit(ByVal Condition As String)

            Dim SqlCmdStr As String = " UPDATE " & _TableName & " SET "
            If _Id.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _Id.Name & "=NULL,"
            Else
                If _Id.isBonded Then
                    SqlCmdStr = SqlCmdStr & _Id.Name & "=" & _Id.Value & ","
                End If
            End If
            If _BsiId.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _BsiId.Name & "=NULL,"
            Else
                If _BsiId.isBonded Then
                    SqlCmdStr = SqlCmdStr & _BsiId.Name & "=" & _BsiId.Value & ","
                End If
            End If
            If _Value.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _Value.Name & "=NULL,"
            Else
                If _Value.isBonded Then
                    SqlCmdStr = SqlCmdStr & _Value.Name & "='" & Replace(_Value.Value, "'", "''") & "',"
                End If
            End If
            If _FromDate.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _FromDate.Name & "=NULL,"
            Else
                If _FromDate.isBonded Then
                    SqlCmdStr = SqlCmdStr & _FromDate.Name & "='" & Replace(_FromDate.Value, "'", "''") & "',"
                End If
            End If
            If _ToDate.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _ToDate.Name & "=NULL,"
            Else
                If _ToDate.isBonded Then
                    SqlCmdStr = SqlCmdStr & _ToDate.Name & "='" & Replace(_ToDate.Value, "'", "''") & "',"
                End If
            End If

            If SqlCmdStr.EndsWith(",") Then
                SqlCmdStr = Mid(SqlCmdStr, 1, Len(SqlCmdStr) - 1)
            End If

            E_Data.ExecuteNonquery(Nothing, SqlCmdStr & " WHERE " & Condition & "")

        End Sub


#End Region

#Region " ========== Delete ========== "
        ''' <summary>
        ''' Deletes every row matching Condition, which is pasted after WHERE unchanged; the T-SQL
        ''' form without FROM is used.
        ''' </summary>
        Sub Delete(ByVal Condition As String)
            E_Data.ExecuteNonquery(Nothing, " DELETE " & _TableName & " WHERE " & Condition & "")
        End Sub

#End Region

#Region " ========== GetId ========== "
        ''' <summary>
        ''' Each Get function selects one column, named by its holder, for the row whose ID matches,
        ''' and returns the scalar as String.
        ''' </summary>
        Function GetId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Id.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region

#Region " ========== GetBsiId ========== "
        Function GetBsiId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _BsiId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region

#Region " ========== GetValue ========== "
        Function GetValue(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Value.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region

#Region " ========== GetFromDate ========== "
        Function GetFromDate(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _FromDate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region

#Region " ========== GetToDate ========== "
        Function GetToDate(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _ToDate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region


#Region " ========== GetInfo ========== "
        ''' <summary>
        ''' Loads the row with this ID via SELECT * into a DataTable and returns its first row, or
        ''' Nothing when no row matches, so callers must test for Nothing before reading columns.
        ''' </summary>
        Function GetInfo(ByVal Id As Long) As DataRow
            Dim TblTmp As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE ID = " & Id)
            If TblTmp.Rows.Count > 0 Then
                Return TblTmp.Rows(0)
            Else
                Return Nothing
            End If

        End Function
        ''' <summary>
        ''' Condition is pasted after WHERE; when several rows match, only the first row of the
        ''' returned table is given back, and with no ORDER BY, which row that is is not fixed.
        ''' </summary>
        Function GetInfo(ByVal Condition As String) As DataRow
            Dim TblTmp As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE  " & Condition)
            If TblTmp.Rows.Count > 0 Then
                Return TblTmp.Rows(0)
            Else
                Return Nothing
            End If

        End Function
#End Region

#Region " ========== Select ========== "
        ''' <summary>
        ''' WHERE and ORDER BY are added only when non-blank after Trim, and neither argument may be
        ''' Nothing. Select("BSI_ID=4", "*") builds SELECT * FROM BaseValue WHERE  BSI_ID=4, with no
        ''' ORDER BY.
        ''' </summary>
        Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable
            Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & _
                        IIf(Condition.Trim <> "", " WHERE  " & Condition, "") & _
                        IIf(Order.Trim <> "", " ORDER BY  " & Order, ""))
        End Function
#End Region

    End Class


End Class
