''' <summary>
''' Keeps one row of the DOM_ITEMS table in typed column fields and turns them into SQL text that
''' E_Data runs. Each field carries a column Name, a Value, an isBonded flag and an IsDbNull flag.
''' The properties write these fields; Insert and Edit then read them to choose which columns enter
''' the statement. The single Row object keeps its field state between calls, so values from one
''' statement carry into the next until Reset runs, and the argument overloads of Insert and Edit
''' call Reset first. The readers build SELECT statements from an ID or from condition text the
''' caller supplies.
''' </summary>
Public Class DomItems
    ''' <summary>
    ''' Shared by every caller of this DomItems instance, so a field set for one statement stays set
    ''' for the next unless Reset is called.
    ''' </summary>
    Public Row As New clsRow()
    Public Class clsRow
        ''' <summary>
        ''' Placed into every INSERT, UPDATE, DELETE and SELECT built below, so it must match the
        ''' database table name.
        ''' </summary>
        Friend _TableName As String = "DOM_ITEMS"
        Friend _DomId As DataType.Type.stcLong
        Friend _DomCode As DataType.Type.stcLong
        Friend _DomTitle As DataType.Type.stcString
        Friend _Id As DataType.Type.stcLong
        Friend _Code As DataType.Type.stcLong
        Friend _Title As DataType.Type.stcString
        ''' <summary>
        ''' Each Name is the exact column text written into generated SQL, so renaming a column in
        ''' the table means changing it here.
        ''' </summary>
        Public Sub New()
            _DomId.Name = "DOM_ID"
            _DomCode.Name = "DOM_CODE"
            _DomTitle.Name = "DOM_TITLE"
            _Id.Name = "ID"
            _Code.Name = "CODE"
            _Title.Name = "TITLE"
            Reset()
        End Sub
        ''' <summary>
        ''' Called by the constructor and by the argument overloads of Insert and Edit, so those
        ''' overloads start from whatever state Reset leaves in each field.
        ''' </summary>
        Public Sub Reset()
            _DomId.Reset()
            _DomCode.Reset()
            _DomTitle.Reset()
            _Id.Reset()
            _Code.Reset()
            _Title.Reset()
        End Sub
        ''' <summary>
        ''' Forwards to the field's Value; Insert and Edit emit the column only when the field
        ''' reports isBonded.
        ''' </summary>
        Public Property DomId() As Int64
            Get
                Return _DomId.Value
            End Get
            Set(ByVal value As Int64)
                _DomId.Value = value
            End Set
        End Property
        Public Property DomCode() As Int64
            Get
                Return _DomCode.Value
            End Get
            Set(ByVal value As Int64)
                _DomCode.Value = value
            End Set
        End Property
        Public Property DomTitle() As String
            Get
                Return _DomTitle.Value
            End Get
            Set(ByVal value As String)
                _DomTitle.Value = value
            End Set
        End Property
        Public Property Id() As Int64
            Get
                Return _Id.Value
            End Get
            Set(ByVal value As Int64)
                _Id.Value = value
            End Set
        End Property
        Public Property Code() As Int64
            Get
                Return _Code.Value
            End Get
            Set(ByVal value As Int64)
                _Code.Value = value
            End Set
        End Property
        Public Property Title() As String
            Get
                Return _Title.Value
            End Get
            Set(ByVal value As String)
                _Title.Value = value
            End Set
        End Property
        ''' <summary>
        ''' A true value makes both Edit overloads write DOM_ID = NULL whatever Value holds. Insert
        ''' never reads this flag.
        ''' </summary>
        Public Property IsDbNullDomId() As Boolean
            Get
                Return _DomId.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _DomId.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDomCode() As Boolean
            Get
                Return _DomCode.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _DomCode.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullDomTitle() As Boolean
            Get
                Return _DomTitle.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _DomTitle.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullId() As Boolean
            Get
                Return _Id.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Id.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullCode() As Boolean
            Get
                Return _Code.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Code.IsDbNull = value
            End Set
        End Property
        Public Property IsDbNullTitle() As Boolean
            Get
                Return _Title.IsDbNull
            End Get
            Set(ByVal value As Boolean)
                _Title.IsDbNull = value
            End Set
        End Property
        ''' <summary>
        ''' Builds the column list Str1 and the value list Str2 side by side, appending one name and
        ''' one value per bonded field so positions line up. _Id is skipped, so the database must
        ''' fill ID itself.
        ''' </summary>
        Public Function Insert() As Int64
            Dim Str1 As String = ""
            Dim Str2 As String = ""
            Str1 = "INSERT INTO " & _TableName & "("
            Str2 = ") VALUES("

            If (_DomId.isBonded) Then
                Str1 += _DomId.Name & ","
                Str2 += _DomId.Value & ","
            End If

            If (_DomCode.isBonded) Then
                Str1 += _DomCode.Name & ","
                Str2 += _DomCode.Value & ","
            End If

            If (_DomTitle.isBonded) Then
                Str1 += _DomTitle.Name & ","
                ' Doubles each single quote so the text stays one SQL string literal, e.g. it's
                ' becomes 'it''s'; numeric values above are concatenated unquoted.
                Str2 += "'" & Replace(_DomTitle.Value, "'", "''") & "',"
            End If

            If (_Code.isBonded) Then
                Str1 += _Code.Name & ","
                Str2 += _Code.Value & ","
            End If

            If (_Title.isBonded) Then
                Str1 += _Title.Name & ","
                Str2 += "'" & Replace(_Title.Value, "'", "''") & "',"
            End If
            'id are not included in Insert Function
            If (Str1.EndsWith(",")) Then
                ' Drops the last comma. For bonded DOM_ID=5 and CODE=7 the result is INSERT INTO
                ' DOM_ITEMS(DOM_ID,CODE) VALUES(5,7) ;. With nothing bonded, no comma is present
                ' and the text becomes INSERT INTO DOM_ITEMS() VALUES().
                Str1 = Mid(Str1, 1, Len(Str1) - 1)
            End If
            If (Str2.EndsWith(",")) Then
                Str2 = Mid(Str2, 1, Len(Str2) - 1)
            End If
            Return E_Data.ExecuteScalar(Nothing, Str1 & Str2 & ") ;/*SELECT SCOPE_IDENTITY()*/")

        End Function
        ''' <summary>
        ''' Resets the row and then sets only the arguments that carry a value before delegating to
        ''' Insert().
        ''' </summary>
        Public Function Insert(pDomId As Int64, pDomCode As Int64, pDomTitle As String, pCode As Int64, pTitle As String) As Int64

            Reset()

            ' Comparing an Int64 with Nothing compares with 0, so passing 0 leaves the column
            ' unset and out of the INSERT.
            If pDomId <> Nothing Then
                DomId = pDomId
            End If

            If pDomCode <> Nothing Then
                DomCode = pDomCode
            End If

            ' In VB string comparison Nothing equals "", so both an empty and a Nothing title
            ' leave the column out.
            If pDomTitle <> "" Then
                DomTitle = pDomTitle
            End If

            If pCode <> Nothing Then
                Code = pCode
            End If

            If pTitle <> "" Then
                Title = pTitle
            End If

            Return Insert()
        End Function

        ''' <summary>
        ''' Updates the single row whose ID equals pId. For each column, IsDbNull is tested first
        ''' and wins over isBonded. ID itself is never placed in the SET list here.
        ''' </summary>
        Public Sub Edit(pId As Int64)

            Dim Str1 As String = "UPDATE " & _TableName & " SET "

            If (_DomId.IsDbNull = True) Then
                ' Unlike Insert, this path can write NULL explicitly, which is the only way the
                ' class clears a column.
                Str1 &= _DomId.Name & " = NULL ,"
            Else
                If (_DomId.isBonded) Then
                    Str1 += _DomId.Name & "=" & _DomId.Value & ","
                End If
            End If

            If (_DomCode.IsDbNull = True) Then
                Str1 &= _DomCode.Name & " = NULL ,"
            Else
                If (_DomCode.isBonded) Then
                    Str1 += _DomCode.Name & "=" & _DomCode.Value & ","
                End If
            End If

            If (_DomTitle.IsDbNull = True) Then
                Str1 &= _DomTitle.Name & " = NULL ,"
            Else
                If (_DomTitle.isBonded) Then
                    Str1 += _DomTitle.Name & "='" & Replace(_DomTitle.Value, "'", "''") & "',"
                End If
            End If

            If (_Code.IsDbNull = True) Then
                Str1 &= _Code.Name & " = NULL ,"
            Else
                If (_Code.isBonded) Then
                    Str1 += _Code.Name & "=" & _Code.Value & ","
                End If
            End If

            If (_Title.IsDbNull = True) Then
                Str1 &= _Title.Name & " = NULL ,"
            Else
                If (_Title.isBonded) Then
                    Str1 += _Title.Name & "='" & Replace(_Title.Value, "'", "''") & "',"
                End If
            End If

            If (Str1.EndsWith(",")) Then
                ' Removes the trailing comma, e.g. UPDATE DOM_ITEMS SET CODE=7,TITLE='x', becomes
                ' ...CODE=7,TITLE='x' before the WHERE is appended.
                Str1 = Mid(Str1, 1, Len(Str1) - 1)
            End If

            ' pId is concatenated as a number, so the WHERE clause matches exactly one ID value.
            E_Data.ExecuteNonquery(Nothing, Str1 & " WHERE ID =" & pId & "")

        End Sub
        ''' <summary>
        ''' Same argument filtering as the Insert overload: zero numbers and empty titles are not
        ''' set. It returns pId unchanged, not a value read from the database.
        ''' </summary>
        Public Function Edit(pDomId As Int64, pDomCode As Int64, pDomTitle As String, pId As Int64, pCode As Int64, pTitle As String) As Int64

            Reset()

            If pDomId <> Nothing Then
                DomId = pDomId
            End If

            If pDomCode <> Nothing Then
                DomCode = pDomCode
            End If

            If pDomTitle <> "" Then
                DomTitle = pDomTitle
            End If

            If pCode <> Nothing Then
                Code = pCode
            End If

            If pTitle <> "" Then
                Title = pTitle
            End If

            Edit(pId)
            Return pId

        End Function

        ''' <summary>
        ''' Differs from Edit(pId) in two ways: ID is included in the SET list when it is bonded or
        ''' flagged null, and the caller's Condition text is appended after WHERE exactly as given.
        ''' </summary>
        Public Sub Edit(Condition As String)

            Dim Str1 As String = " UPDATE " & _TableName & " SET "

            If (_DomId.IsDbNull = True) Then
                Str1 &= _DomId.Name & " = NULL ,"
            Else
                If (_DomId.isBonded) Then
                    Str1 += _DomId.Name & "=" & _DomId.Value & ","
                End If
            End If

            If (_DomCode.IsDbNull = True) Then
                Str1 &= _DomCode.Name & " = NULL ,"
            Else
                If (_DomCode.isBonded) Then
                    Str1 += _DomCode.Name & "=" & _DomCode.Value & ","
                End If
            End If

            If (_DomTitle.IsDbNull = True) Then
                Str1 &= _DomTitle.Name & " = NULL ,"
            Else
                If (_DomTitle.isBonded) Then
                    Str1 += _DomTitle.Name & "='" & Replace(_DomTitle.Value, "'", "''") & "',"
                End If
            End If

            ' Allows the ID column itself to be rewritten on every row the condition matches.
            If (_Id.IsDbNull = True) Then
                Str1 &= _Id.Name & " = NULL ,"
            Else
                If (_Id.isBonded) Then
                    Str1 += _Id.Name & "=" & _Id.Value & ","
                End If
            End If

            If (_Code.IsDbNull = True) Then
                Str1 &= _Code.Name & " = NULL ,"
            Else
                If (_Code.isBonded) Then
                    Str1 += _Code.Name & "=" & _Code.Value & ","
                End If
            End If

            If (_Title.IsDbNull = True) Then
                Str1 &= _Title.Name & " = NULL ,"
            Else
                If (_Title.isBonded) Then
                    Str1 += _Title.Name & "='" & Replace(_Title.Value, "'", "''") & "',"
                End If
            End If

            If (Str1.EndsWith(",")) Then
                Str1 = Mid(Str1, 1, Len(Str1) - 1)
            End If

            E_Data.ExecuteNonquery(Nothing, Str1 & " WHERE " & Condition & "")
        End Sub
        ''' <summary>
        ''' Condition is appended verbatim after WHERE.
        ''' </summary>
        Public Sub Delete(Condition As String)
            E_Data.ExecuteNonquery(Nothing, " DELETE " & _TableName & " WHERE " & Condition & "")
        End Sub
        ''' <summary>
        ''' Each GetXxx reads one column of the row whose ID matches, returning the ExecuteScalar
        ''' result converted to String.
        ''' </summary>
        Public Function GetDomId(Id As Int64) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _DomId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetDomCode(Id As Int64) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _DomCode.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetDomTitle(Id As Int64) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _DomTitle.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetId(Id As Int64) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Id.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetCode(Id As Int64) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Code.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        Public Function GetTitle(Id As Int64) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Title.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function
        ''' <summary>
        ''' Returns the first row of the result, or Nothing when no row has that ID.
        ''' </summary>
        Public Function GetInfo(Id As Int64) As DataRow
            Dim DT As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE ID = " & Id)
            If (DT.Rows.Count > 0) Then Return DT.Rows(0)
            Return Nothing
        End Function
        ''' <summary>
        ''' Condition is appended verbatim after WHERE. When several rows match, only the first
        ''' returned row is given back.
        ''' </summary>
        Public Function GetInfo(Condition As String) As DataRow
            Dim DT As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE  " & Condition)
            If (DT.Rows.Count > 0) Then Return DT.Rows(0)
            Return Nothing
        End Function
        ''' <summary>
        ''' Empty or blank Condition and Order omit their clauses, e.g.
        ''' Select("CODE=3","ID,TITLE","TITLE") runs SELECT ID,TITLE FROM DOM_ITEMS WHERE  CODE=3
        ''' ORDER BY  TITLE. Calling Trim on a Nothing Condition or Order throws.
        ''' </summary>
        Public Function [Select](Condition As String, Columns As String, Optional Order As String = "") As DataTable
            Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & IIf(Condition.Trim() <> "", " WHERE  " & Condition, "") & IIf(Order.Trim() <> "", " ORDER BY  " & Order, ""))
        End Function
    End Class

End Class
