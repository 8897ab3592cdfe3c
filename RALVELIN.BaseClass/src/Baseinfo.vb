''' <summary>
''' Maps one row of the BaseInfo table onto a nested row object and turns that object's field state
''' into SQL text, which it runs through E_Data. Each column lives in a typed holder that carries
''' its column name, its value and two flags, IsDbNull and isBonded; the public properties only read
''' and write those holders. The insert and update builders walk the holders in a fixed order, add a
''' column only when its flags call for it, and then trim the trailing comma. The overloads that
''' take arguments reset every holder, copy in the non-zero and non-empty arguments, and hand off to
''' the flag-driven builder, so the holders are state shared by both paths.
''' </summary>
Public Class Baseinfo

    ''' <summary>
    ''' One row object per Baseinfo instance; the values and flags left in its holders between calls
    ''' are exactly what the flag-driven Insert and Edit read.
    ''' </summary>
    Public Row As New clsRow

    ''' <summary>
    ''' Keeps one typed holder per column; the Name set in each initializer is the literal column
    ''' name pasted into the SQL text, so it has to match the database column.
    ''' </summary>
    Public Class clsRow
        ''' <summary>
        ''' Table name concatenated verbatim into every statement built below.
        ''' </summary>
        Friend _TableName As String = "BaseInfo"
        Friend _Id As DataType.Type.stcLong = New DataType.Type.stcLong With {.Name = "ID"}
        Friend _DomId As DataType.Type.stcLong = New DataType.Type.stcLong With {.Name = "DOM_ID"}
        Friend _DomiId As DataType.Type.stcLong = New DataType.Type.stcLong With {.Name = "DOMI_ID"}
        Friend _BiID As DataType.Type.stcLong = New DataType.Type.stcLong With {.Name = "BI_ID"}
        Friend _Code As DataType.Type.stcLong = New DataType.Type.stcLong With {.Name = "CODE"}
        Friend _Title As DataType.Type.stcString = New DataType.Type.stcString With {.Name = "TITLE"}

        ''' <summary>
        ''' Every holder is reset once here, before any property can be assigned.
        ''' </summary>
        Sub New()
            Reset()
        End Sub

#Region " ========== Reset ========== "

        ''' <summary>
        ''' Resets all six holders, ID included; the Insert and Edit overloads that take arguments
        ''' call this before copying those arguments in.
        ''' </summary>
        Sub Reset()
            _Id.Reset()
            _DomId.Reset()
            _DomiId.Reset()
            _BiID.Reset()
            _Code.Reset()
            _Title.Reset()

        End Sub

#End Region

#Region " ========== Property ========== "
        ''' <summary>
        ''' Each property in this region only forwards to its holder's Value; whether assigning also
        ''' changes the holder's isBonded flag is up to the holder type.
        ''' </summary>
        Public Property Id As Long
            Set(ByVal value As Long)
                _Id.Value = value
            End Set
            Get
                Return _Id.Value
            End Get
        End Property

        Public Property DomId As Long
            Set(ByVal value As Long)
                _DomId.Value = value
            End Set
            Get
                Return _DomId.Value
            End Get
        End Property

        Public Property DomiId As Long
            Set(ByVal value As Long)
                _DomiId.Value = value
            End Set
            Get
                Return _DomiId.Value
            End Get
        End Property

        Public Property biId As Long
            Set(ByVal value As Long)
                _BiID.Value = value
            End Set
            Get
                Return _BiID.Value
            End Get
        End Property

        Public Property Code As Long
            Set(ByVal value As Long)
                _Code.Value = value
            End Set
            Get
                Return _Code.Value
            End Get
        End Property

        Public Property Title As String
            Set(ByVal value As String)
                _Title.Value = value
            End Set
            Get
                Return _Title.Value
            End Get
        End Property


#End Region

#Region " ========== IsDbNull ========== "
        ''' <summary>
        ''' Only the Edit builders use these flags, and they test IsDbNull before isBonded, so a
        ''' true flag writes column=NULL whatever Value holds; Insert never reads them.
        ''' </summary>
        Public Property IsDbNullId As Boolean
            Set(ByVal value As Boolean)
                _Id.IsDbNull = value
            End Set
            Get
                Return _Id.IsDbNull
            End Get
        End Property

        Public Property IsDbNullDomId As Boolean
            Set(ByVal value As Boolean)
                _DomId.IsDbNull = value
            End Set
            Get
                Return _DomId.IsDbNull
            End Get
        End Property

        Public Property IsDbNullDomiId As Boolean
            Set(ByVal value As Boolean)
                _DomiId.IsDbNull = value
            End Set
            Get
                Return _DomiId.IsDbNull
            End Get
        End Property

        Public Property IsDbNullBiId As Boolean
            Set(ByVal value As Boolean)
                _BiID.IsDbNull = value
            End Set
            Get
                Return _BiID.IsDbNull
            End Get
        End Property

        Public Property IsDbNullCode As Boolean
            Set(ByVal value As Boolean)
                _Code.IsDbNull = value
            End Set
            Get
                Return _Code.IsDbNull
            End Get
        End Property

        Public Property IsDbNullTitle As Boolean
            Set(ByVal value As Boolean)
                _Title.IsDbNull = value
            End Set
            Get
                Return _Title.IsDbNull
            End Get
        End Property

#End Region

#Region " ========== Insert ========== "

        ''' <summary>
        ''' Builds the column list and the value list side by side, adding one entry per holder
        ''' whose isBonded is true, in the order DOM_ID, DOMI_ID, BI_ID, CODE, TITLE; ID is never
        ''' listed. With DomId 3 and Title x bonded, the text is INSERT INTO BaseInfo(DOM_ID,TITLE)
        ''' VALUES(3,'x') ;SELECT SCOPE_IDENTITY().
        ''' </summary>
        Function Insert() As Long

            Dim SqlCol As String = ""
            Dim SqlVal As String = ""

            SqlCol = "INSERT INTO " & _TableName & "("
            SqlVal = ") VALUES("

            ' Long values go in unquoted, as plain digits.
            If _DomId.isBonded Then
                SqlCol = SqlCol & _DomId.Name & ","
                SqlVal = SqlVal & _DomId.Value & ","
            End If

            If _DomiId.isBonded Then
                SqlCol = SqlCol & _DomiId.Name & ","
                SqlVal = SqlVal & _DomiId.Value & ","
            End If

            If _BiID.isBonded Then
                SqlCol = SqlCol & _BiID.Name & ","
                SqlVal = SqlVal & _BiID.Value & ","
            End If

            If _Code.isBonded Then
                SqlCol = SqlCol & _Code.Name & ","
                SqlVal = SqlVal & _Code.Value & ","
            End If

            If _Title.isBonded Then
                SqlCol = SqlCol & _Title.Name & ","
                ' Text is wrapped in single quotes and each embedded quote is doubled, so it's
                ' becomes 'it''s'.
                SqlVal = SqlVal & "'" & Replace(_Title.Value, "'", "''") & "',"
            End If


            ' Every included entry ends in a comma, so one trailing comma is cut from each list;
            ' when nothing was included, both lists end in an opening parenthesis, nothing is cut,
            ' and the statement carries empty lists.
            If SqlCol.EndsWith(",") Then
                SqlCol = Mid(SqlCol, 1, Len(SqlCol) - 1)
            End If

            If SqlVal.EndsWith(",") Then
                SqlVal = Mid(SqlVal, 1, Len(SqlVal) - 1)
            End If

            ' The insert and SELECT SCOPE_IDENTITY() travel in one batch, so the returned scalar
            ' is the identity generated by this insert, and it becomes the function's Long result.
            Return E_Data.ExecuteScalar(Nothing, SqlCol & SqlVal & ") ;SELECT SCOPE_IDENTITY()")

        End Function

        ''' <summary>
        ''' Resets, then assigns only arguments that differ from their type's default: for a Long,
        ''' comparing with Nothing is comparing with 0, so a 0 is never assigned, and an empty title
        ''' is never assigned either. The result is whatever the flag-driven Insert returns.
        ''' </summary>
        Function Insert(ByVal pDomId As Long _
                                     , ByVal pDomiId As Long _
                                     , ByVal pBiId As Long _
                                     , ByVal pCode As Long _
                                     , ByVal pTitle As String _
                                    ) As Long
            Reset()

            If Not pDomId = Nothing Then
                DomId = pDomId
            End If

            If Not pDomiId = Nothing Then
                DomiId = pDomiId
            End If

            If Not pBiId = Nothing Then
                biId = pBiId
            End If

            If Not pCode = Nothing Then
                Code = pCode
            End If

            If Not pTitle = "" Then
                Title = pTitle
            End If

            Return Insert()

        End Function


#End Region

#Region " ========== Edit ========== "

        ''' <summary>
        ''' Builds UPDATE ... SET from the holders, leaving ID out, and targets the one row whose ID
        ''' equals pId. Each column is checked for IsDbNull first, which wins and writes
        ''' column=NULL; otherwise the column is written only when isBonded. With IsDbNullCode true,
        ''' Title x bonded, nothing else flagged and pId 7, the text is UPDATE BaseInfo SET
        ''' CODE=NULL,TITLE='x' WHERE ID =7.
        ''' </summary>
        Sub Edit(ByVal pId As Long)

            Dim SqlCmdStr As String = "UPDATE " & _TableName & " SET "
            If _DomId.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _DomId.Name & "=NULL,"
            Else
                If _DomId.isBonded Then
                    SqlCmdStr = SqlCmdStr & _DomId.Name & "=" & _DomId.Value & ","
                End If
            End If
            If _DomiId.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _DomiId.Name & "=NULL,"
            Else
                If _DomiId.isBonded Then
                    SqlCmdStr = SqlCmdStr & _DomiId.Name & "=" & _DomiId.Value & ","
                End If
            End If
            If _BiID.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _BiID.Name & "=NULL,"
            Else
                If _BiID.isBonded Then
                    SqlCmdStr = SqlCmdStr & _BiID.Name & "=" & _BiID.Value & ","
                End If
            End If
            If _Code.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _Code.Name & "=NULL,"
            Else
                If _Code.isBonded Then
                    SqlCmdStr = SqlCmdStr & _Code.Name & "=" & _Code.Value & ","
                End If
            End If
            If _Title.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _Title.Name & "=NULL,"
            Else
                If _Title.isBonded Then
                    SqlCmdStr = SqlCmdStr & _Title.Name & "='" & Replace(_Title.Value, "'", "''") & "',"
                End If
            End If

            ' Strips the comma left by the last assignment; if no column qualified, the text still
            ' ends in SET and a space, and nothing is trimmed.
            If SqlCmdStr.EndsWith(",") Then
                SqlCmdStr = Mid(SqlCmdStr, 1, Len(SqlCmdStr) - 1)
            End If

            E_Data.ExecuteNonquery(Nothing, SqlCmdStr & " WHERE ID =" & pId & "")
        End Sub

        ''' <summary>
        ''' Applies the same filtering as the Insert overload that takes arguments, so 0 and empty
        ''' strings are never assigned, then runs Edit(pId). It is declared As Long but has no
        ''' Return, so the caller receives 0.
        ''' </summary>
        Function Edit(ByVal pId As Long _
                                      , ByVal pDomId As Long _
                                      , ByVal pDomiId As Long _
                                      , ByVal pBiId As Long _
                                      , ByVal pCode As Long _
                                      , ByVal pTitle As String _
                                     ) As Long
            Reset()

            If Not pDomId = Nothing Then
                DomId = pDomId
            End If

            If Not pDomiId = Nothing Then
                DomiId = pDomiId
            End If

            If Not pBiId = Nothing Then
                biId = pBiId
            End If

            If Not pCode = Nothing Then
                Code = pCode
            End If

            If Not pTitle = "" Then
                Title = pTitle
            End If

            Edit(pId)

        End Function

        ''' <summary>
        ''' Same builder as Edit(pId), except that ID is also emitted, as NULL or as its bonded
        ''' value. Condition is appended after WHERE exactly as given, so it must be a complete
        ''' predicate such as CODE=5, and it may match many rows.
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
            If _DomId.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _DomId.Name & "=NULL,"
            Else
                If _DomId.isBonded Then
                    SqlCmdStr = SqlCmdStr & _DomId.Name & "=" & _DomId.Value & ","
                End If
            End If
            If _DomiId.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _DomiId.Name & "=NULL,"
            Else
                If _DomiId.isBonded Then
                    SqlCmdStr = SqlCmdStr & _DomiId.Name & "=" & _DomiId.Value & ","
                End If
            End If
            If _BiID.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _BiID.Name & "=NULL,"
            Else
                If _BiID.isBonded Then
                    SqlCmdStr = SqlCmdStr & _BiID.Name & "=" & _BiID.Value & ","
                End If
            End If
            If _Code.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _Code.Name & "=NULL,"
            Else
                If _Code.isBonded Then
                    SqlCmdStr = SqlCmdStr & _Code.Name & "=" & _Code.Value & ","
                End If
            End If
            If _Title.IsDbNull Then
                SqlCmdStr = SqlCmdStr & _Title.Name & "=NULL,"
            Else
                If _Title.isBonded Then
                    SqlCmdStr = SqlCmdStr & _Title.Name & "='" & Replace(_Title.Value, "'", "''") & "',"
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
        ''' Removes every row matching Condition, which is pasted after WHERE unchanged; T-SQL
        ''' accepts DELETE without FROM, as written here.
        ''' </summary>
        Sub Delete(ByVal Condition As String)
            E_Data.ExecuteNonquery(Nothing, " DELETE " & _TableName & " WHERE " & Condition & "")
        End Sub

#End Region

#Region " ========== GetId ========== "
        ''' <summary>
        ''' Each Get function below selects one column, named by its holder, from the row whose ID
        ''' matches, and returns the scalar as String.
        ''' </summary>
        Function GetId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Id.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region

#Region " ========== GetDomId ========== "
        Function GetDomId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _DomId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region

#Region " ========== GetDomiId ========== "
        Function GetDomiId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _DomiId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region

#Region " ========== GetBiId ========== "
        Function GetBiId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _BiID.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region

#Region " ========== GetCode ========== "
        Function GetCode(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Code.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region

#Region " ========== GetTitle ========== "
        Function GetTitle(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Title.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
#End Region


#Region " ========== Select ========== "
        ''' <summary>
        ''' WHERE and ORDER BY are added only when their argument is non-blank after Trim, so
        ''' whitespace counts as absent; neither may be Nothing, since Trim is called on it.
        ''' Select("CODE=5", "ID,TITLE", "TITLE") builds SELECT ID,TITLE FROM BaseInfo WHERE  CODE=5
        ''' ORDER BY  TITLE.
        ''' </summary>
        Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable
            Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & _
                        IIf(Condition.Trim <> "", " WHERE  " & Condition, "") & _
                        IIf(Order.Trim <> "", " ORDER BY  " & Order, ""))
        End Function
#End Region

    End Class


End Class
