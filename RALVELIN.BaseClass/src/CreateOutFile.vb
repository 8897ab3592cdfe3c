Imports RALVELIN.DataType.Type
''' <summary>
''' Maps rows of the CreateOutFile table to objects and builds the SQL statements for them as plain
''' text. The nested clsRow holds one stcInteger or stcString wrapper per column, and each wrapper
''' carries its column name, its value and the isBonded and IsDbNull flags. The expected order is to
''' construct the row, set properties, then call Insert or Edit. Those methods walk the wrappers in
''' a fixed order and emit only the columns whose flags are set. Every statement goes to the shared
''' E_Data helper; Delete and Select take caller-written SQL fragments instead of wrapper state.
''' </summary>
Public Class Createoutfile
    ''' <summary>
    ''' One clsRow is created with the outer object and reused for every call, so wrapper state
    ''' carries over from one Insert or Edit to the next until Reset is run.
    ''' </summary>
    Public Row As New clsRow
    Public Class clsRow

        ''' <summary>
        ''' Concatenated as the target table into every statement that Insert, both Edit overloads,
        ''' Delete and Select build.
        ''' </summary>
        Friend _TableName As String = "CreateOutFile" ' Bảng
        ''' <summary>
        ''' The ID column is named and reset like the others, but Insert never writes it and neither
        ''' Edit overload puts it in the SET list; an ID value only reaches SQL through the pId
        ''' argument of Edit.
        ''' </summary>
        Friend _Id As stcInteger
        Friend _CfId As stcInteger
        Friend _Name As stcString 'Văn bản
        Friend _FieldFrsName As stcString 'Văn bản
        Friend _FieldEngName As stcString 'Văn bản
        Friend _Nameoutfile As stcString 'Văn bản
        Friend _Outfiletype As stcString 'Văn bản
        Friend _Formula As stcString 'Văn bản
        Friend _Formula_Translate As stcString 'Văn bản
        Friend _FieldType As stcInteger ' Giá trị nguyên
        Friend _Priority As stcInteger ' Giá trị nguyên
        Friend _IS_Total As stcInteger ' Giá trị nguyên
        Friend _IS_Reward As stcInteger ' Giá trị nguyên

        ''' <summary>
        ''' Each Name assigned here is concatenated verbatim into INSERT and UPDATE text, so it must
        ''' match the real column name exactly.
        ''' </summary>
        Public Sub New()
            '
            ' Initialize fields
            '
            _Id.Name = "ID"
            _CfId.Name = "CF_ID"
            _FieldType.Name = "FieldType"
            _Priority.Name = "Priority"
            _Name.Name = "Name"
            _FieldFrsName.Name = "Field_Frs_Name"
            _FieldEngName.Name = "Field_Eng_Name"
            _Nameoutfile.Name = "NameOutFile"
            _Outfiletype.Name = "OutFileType"
            _Formula.Name = "Formula"
            _Formula_Translate.Name = "Formula_Translate"
            _IS_Total.Name = "IS_Total"
            _IS_Reward.Name = "IS_Reward"

            ' Runs after every wrapper has its name, so the object starts with all wrapper state
            ' in its reset condition.
            Call Reset()
        End Sub

        ''' <summary>
        ''' Resets all thirteen wrappers in one step; call it before reusing Row for a different
        ''' record, because the Insert and Edit methods never reset anything themselves.
        ''' </summary>
        Public Sub Reset()
            _Id.Reset()
            _CfId.Reset()
            _FieldType.Reset()
            _Priority.Reset()
            _Name.Reset()
            _FieldFrsName.Reset()
            _FieldEngName.Reset()
            _Nameoutfile.Reset()
            _Outfiletype.Reset()
            _Formula.Reset()
            _Formula_Translate.Reset()
            _IS_Total.Reset()
            _IS_Reward.Reset()
        End Sub

        ''' <summary>
        ''' Every property only reads or writes the wrapper's Value; whether a set also marks the
        ''' column for writing depends on the wrapper type, and Insert and Edit check that flag.
        ''' </summary>
        Public Property Id() As Integer
            Get
                Return _Id.Value
            End Get
            Set(ByVal Value As Integer)
                _Id.Value = Value
            End Set
        End Property

        Public Property CfId() As Integer
            Get
                Return _CfId.Value
            End Get
            Set(ByVal Value As Integer)
                _CfId.Value = Value
            End Set
        End Property

        Public Property FieldType() As Integer
            Get
                Return _FieldType.Value
            End Get
            Set(ByVal Value As Integer)
                _FieldType.Value = Value
            End Set
        End Property

        Public Property Priority() As Integer
            Get
                Return _Priority.Value
            End Get
            Set(ByVal Value As Integer)
                _Priority.Value = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return _Name.Value
            End Get
            Set(ByVal Value As String)
                _Name.Value = Value
            End Set
        End Property

        Public Property FieldFrsName() As String
            Get
                Return _FieldFrsName.Value
            End Get
            Set(ByVal Value As String)
                _FieldFrsName.Value = Value
            End Set
        End Property

        Public Property FieldEngName() As String
            Get
                Return _FieldEngName.Value
            End Get
            Set(ByVal Value As String)
                _FieldEngName.Value = Value
            End Set
        End Property

        Public Property Nameoutfile() As String
            Get
                Return _Nameoutfile.Value
            End Get
            Set(ByVal Value As String)
                _Nameoutfile.Value = Value
            End Set
        End Property

        Public Property Outfiletype() As String
            Get
                Return _Outfiletype.Value
            End Get
            Set(ByVal Value As String)
                _Outfiletype.Value = Value
            End Set
        End Property

        Public Property Formula() As String
            Get
                Return _Formula.Value
            End Get
            Set(ByVal Value As String)
                _Formula.Value = Value
            End Set
        End Property

        ''' <summary>
        ''' The property name is spelled Formula_TransLate, but it maps to the _Formula_Translate
        ''' wrapper and the Formula_Translate column.
        ''' </summary>
        Public Property Formula_TransLate() As String
            Get
                Return _Formula_Translate.Value
            End Get
            Set(ByVal Value As String)
                _Formula_Translate.Value = Value
            End Set
        End Property

        Public Property IS_Total() As Integer
            Get
                Return _IS_Total.Value
            End Get
            Set(ByVal Value As Integer)
                _IS_Total.Value = Value
            End Set
        End Property

        Public Property IS_Reward() As Integer
            Get
                Return _IS_Reward.Value
            End Get
            Set(ByVal Value As Integer)
                _IS_Reward.Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Builds the column list and the value list side by side, so the two stay in the same
        ''' order. With CfId=5 and Name "O'Hara" bonded, the result is INSERT INTO
        ''' CreateOutFile(CF_ID,Name) VALUES(5,'O''Hara') ;SELECT SCOPE_IDENTITY(). The identity
        ''' value that comes back is converted to Long.
        ''' </summary>
        Public Function Insert() As Long
            Dim strField As String = ""
            Dim strValue As String = ""

            strField = "INSERT INTO " & _TableName & "("
            strValue = ") VALUES("

            ' Numeric columns are appended without quotes, using VB's default integer-to-string
            ' conversion.
            If _CfId.isBonded = True Then
                strField += _CfId.Name & ","
                strValue += _CfId.Value & ","
            End If

            If _FieldType.isBonded = True Then
                strField += _FieldType.Name & ","
                strValue += _FieldType.Value & ","
            End If

            If _Priority.isBonded = True Then
                strField += _Priority.Name & ","
                strValue += _Priority.Value & ","
            End If

            ' String columns are wrapped in single quotes and any embedded quote is doubled, so
            ' O'Hara becomes 'O''Hara'.
            If _Name.isBonded = True Then
                strField += _Name.Name & ","
                strValue += "'" & Replace(_Name.Value, "'", "''") & "',"
            End If

            If _FieldFrsName.isBonded = True Then
                strField += _FieldFrsName.Name & ","
                strValue += "'" & Replace(_FieldFrsName.Value, "'", "''") & "',"
            End If

            If _FieldEngName.isBonded = True Then
                strField += _FieldEngName.Name & ","
                strValue += "'" & Replace(_FieldEngName.Value, "'", "''") & "',"
            End If

            If _Nameoutfile.isBonded = True Then
                strField += _Nameoutfile.Name & ","
                strValue += "'" & Replace(_Nameoutfile.Value, "'", "''") & "',"
            End If

            If _Outfiletype.isBonded = True Then
                strField += _Outfiletype.Name & ","
                strValue += "'" & Replace(_Outfiletype.Value, "'", "''") & "',"
            End If

            If _Formula.isBonded = True Then
                strField += _Formula.Name & ","
                strValue += "'" & Replace(_Formula.Value, "'", "''") & "',"
            End If
            If _Formula_Translate.isBonded = True Then
                strField += _Formula_Translate.Name & ","
                strValue += "'" & Replace(_Formula_Translate.Value, "'", "''") & "',"
            End If
            If _IS_Total.isBonded = True Then
                strField += _IS_Total.Name & ","
                strValue += _IS_Total.Value & ","
            End If

            If _IS_Reward.isBonded = True Then
                strField += _IS_Reward.Name & ","
                strValue += _IS_Reward.Value & ","
            End If
            ' Each bonded column leaves a trailing comma, and this removes it. If no column is
            ' bonded, strField still ends with "(" and the text becomes INSERT INTO
            ' CreateOutFile() VALUES() ;SELECT SCOPE_IDENTITY().
            If strField.EndsWith(",") Then
                strField = Mid(strField, 1, Len(strField) - 1)
            End If

            If strValue.EndsWith(",") Then
                strValue = Mid(strValue, 1, Len(strValue) - 1)
            End If

            ' SCOPE_IDENTITY runs in the same batch as the INSERT, so the scalar returned is the
            ' identity generated in that scope. The first argument passed to ExecuteScalar is
            ' Nothing.
            Return E_Data.ExecuteScalar(Nothing, strField & strValue & ") ;SELECT SCOPE_IDENTITY()")
        End Function

        ''' <summary>
        ''' Updates the row whose ID equals pId. For each column, IsDbNull is tested before
        ''' isBonded, so a column flagged null is written as NULL even if it also holds a bonded
        ''' value.
        ''' </summary>
        Public Sub Edit(ByVal pId As Long)
            Dim strField As String = "UPDATE " & _TableName & " SET "


            ' The NULL branch appends "=NULL ," with a space before the comma. The final trim
            ' therefore leaves "NULL " at the end, which only adds whitespace before WHERE.
            If _CfId.IsDbNull = True Then
                strField += _CfId.Name & "=NULL ,"
            Else
                If _CfId.isBonded = True Then
                    strField += _CfId.Name & "=" & _CfId.Value & ","
                End If
            End If
            If _FieldType.IsDbNull = True Then
                strField += _FieldType.Name & "=NULL ,"
            Else
                If _FieldType.isBonded = True Then
                    strField += _FieldType.Name & "=" & _FieldType.Value & ","
                End If
            End If
            If _Priority.IsDbNull = True Then
                strField += _Priority.Name & "=NULL ,"
            Else
                If _Priority.isBonded = True Then
                    strField += _Priority.Name & "=" & _Priority.Value & ","
                End If
            End If
            ' For CfId bonded to 7 and Name flagged null with pId 12, the text becomes UPDATE
            ' CreateOutFile SET CF_ID=7,Name=NULL  WHERE ID =12.
            If _Name.IsDbNull = True Then
                strField += _Name.Name & "=NULL ,"
            Else
                If _Name.isBonded = True Then
                    strField += _Name.Name & "='" & Replace(_Name.Value, "'", "''") & "',"
                End If
            End If

            If _FieldFrsName.IsDbNull = True Then
                strField += _FieldFrsName.Name & "=NULL ,"
            Else
                If _FieldFrsName.isBonded = True Then
                    strField += _FieldFrsName.Name & "='" & Replace(_FieldFrsName.Value, "'", "''") & "',"
                End If
            End If
            If _FieldEngName.IsDbNull = True Then
                strField += _FieldEngName.Name & "=NULL ,"
            Else
                If _FieldEngName.isBonded = True Then
                    strField += _FieldEngName.Name & "='" & Replace(_FieldEngName.Value, "'", "''") & "',"
                End If
            End If
            If _Nameoutfile.IsDbNull = True Then
                strField += _Nameoutfile.Name & "=NULL ,"
            Else
                If _Nameoutfile.isBonded = True Then
                    strField += _Nameoutfile.Name & "='" & Replace(_Nameoutfile.Value, "'", "''") & "',"
                End If
            End If
            If _Outfiletype.IsDbNull = True Then
                strField += _Outfiletype.Name & "=NULL ,"
            Else
                If _Outfiletype.isBonded = True Then
                    strField += _Outfiletype.Name & "='" & Replace(_Outfiletype.Value, "'", "''") & "',"
                End If
            End If

            If _Formula.IsDbNull = True Then
                strField += _Formula.Name & "=NULL ,"
            Else
                If _Formula.isBonded = True Then
                    strField += _Formula.Name & "='" & Replace(_Formula.Value, "'", "''") & "',"
                End If
            End If

            If _Formula_Translate.IsDbNull = True Then
                strField += _Formula_Translate.Name & "=NULL ,"
            Else
                If _Formula_Translate.isBonded = True Then
                    strField += _Formula_Translate.Name & "='" & Replace(_Formula_Translate.Value, "'", "''") & "',"
                End If
            End If
            If _IS_Total.IsDbNull = True Then
                strField += _IS_Total.Name & "=NULL ,"
            Else
                If _IS_Total.isBonded = True Then
                    strField += _IS_Total.Name & "=" & _IS_Total.Value & ","
                End If
            End If
            If _IS_Reward.IsDbNull = True Then
                strField += _IS_Reward.Name & "=NULL ,"
            Else
                If _IS_Reward.isBonded = True Then
                    strField += _IS_Reward.Name & "=" & _IS_Reward.Value & ","
                End If
            End If
            ' If no column is null or bonded, the text still ends with "SET " and nothing is
            ' trimmed, so the statement has an empty SET list.
            If strField.EndsWith(",") Then
                strField = Mid(strField, 1, Len(strField) - 1)
            End If

            ' pId is concatenated as a number. The result of ExecuteNonquery is discarded, so the
            ' caller gets no affected-row count.
            E_Data.ExecuteNonquery(Nothing, strField & " WHERE ID =" & pId & "")
        End Sub


        ''' <summary>
        ''' Uses the same SET-building logic as the pId overload but applies it to every row
        ''' matching Condition. Its column list is a separate copy, so any column change must be
        ''' made in both overloads.
        ''' </summary>
        Public Sub Edit(ByVal Condition As String)
            Dim strField As String = " UPDATE " & _TableName & " SET "


            ' Same precedence as the other overload: a column flagged IsDbNull becomes NULL and
            ' its value is ignored.
            If _CfId.IsDbNull = True Then
                strField += _CfId.Name & "=NULL ,"
            Else
                If _CfId.isBonded = True Then
                    strField += _CfId.Name & "=" & _CfId.Value & ","
                End If
            End If
            If _FieldType.IsDbNull = True Then
                strField += _FieldType.Name & "=NULL ,"
            Else
                If _FieldType.isBonded = True Then
                    strField += _FieldType.Name & "=" & _FieldType.Value & ","
                End If
            End If
            If _Priority.IsDbNull = True Then
                strField += _Priority.Name & "=NULL ,"
            Else
                If _Priority.isBonded = True Then
                    strField += _Priority.Name & "=" & _Priority.Value & ","
                End If
            End If
            If _Name.IsDbNull = True Then
                strField += _Name.Name & "=NULL ,"
            Else
                If _Name.isBonded = True Then
                    strField += _Name.Name & "='" & Replace(_Name.Value, "'", "''") & "',"
                End If
            End If

            If _FieldFrsName.IsDbNull = True Then
                strField += _FieldFrsName.Name & "=NULL ,"
            Else
                If _FieldFrsName.isBonded = True Then
                    strField += _FieldFrsName.Name & "='" & Replace(_FieldFrsName.Value, "'", "''") & "',"
                End If
            End If
            If _FieldEngName.IsDbNull = True Then
                strField += _FieldEngName.Name & "=NULL ,"
            Else
                If _FieldEngName.isBonded = True Then
                    strField += _FieldEngName.Name & "='" & Replace(_FieldEngName.Value, "'", "''") & "',"
                End If
            End If
            If _Nameoutfile.IsDbNull = True Then
                strField += _Nameoutfile.Name & "=NULL ,"
            Else
                If _Nameoutfile.isBonded = True Then
                    strField += _Nameoutfile.Name & "='" & Replace(_Nameoutfile.Value, "'", "''") & "',"
                End If
            End If
            If _Outfiletype.IsDbNull = True Then
                strField += _Outfiletype.Name & "=NULL ,"
            Else
                If _Outfiletype.isBonded = True Then
                    strField += _Outfiletype.Name & "='" & Replace(_Outfiletype.Value, "'", "''") & "',"
                End If
            End If

            If _Formula.IsDbNull = True Then
                strField += _Formula.Name & "=NULL ,"
            Else
                If _Formula.isBonded = True Then
                    strField += _Formula.Name & "='" & Replace(_Formula.Value, "'", "''") & "',"
                End If
            End If

            If _Formula_Translate.IsDbNull = True Then
                strField += _Formula_Translate.Name & "=NULL ,"
            Else
                If _Formula_Translate.isBonded = True Then
                    strField += _Formula_Translate.Name & "='" & Replace(_Formula_Translate.Value, "'", "''") & "',"
                End If
            End If

            If _IS_Total.IsDbNull = True Then
                strField += _IS_Total.Name & "=NULL ,"
            Else
                If _IS_Total.isBonded = True Then
                    strField += _IS_Total.Name & "=" & _IS_Total.Value & ","
                End If
            End If
            If _IS_Reward.IsDbNull = True Then
                strField += _IS_Reward.Name & "=NULL ,"
            Else
                If _IS_Reward.isBonded = True Then
                    strField += _IS_Reward.Name & "=" & _IS_Reward.Value & ","
                End If
            End If

            ' Removes the trailing comma left by the last column written. The leading space in
            ' this overload's statement text has no effect on the SQL.
            If strField.EndsWith(",") Then
                strField = Mid(strField, 1, Len(strField) - 1)
            End If

            ' Condition is inserted verbatim after WHERE with no quoting. An empty Condition
            ' leaves a bare WHERE at the end of the statement.
            E_Data.ExecuteNonquery(Nothing, strField & " WHERE " & Condition & "")
        End Sub


        ''' <summary>
        ''' Uses the T-SQL form DELETE table WHERE, without FROM. Condition is appended verbatim,
        ''' and an empty string leaves WHERE with nothing after it.
        ''' </summary>
        Public Sub Delete(ByVal Condition As String)
            E_Data.ExecuteNonquery(Nothing, " DELETE " & _TableName & " WHERE " & Condition & "")
        End Sub

        ''' <summary>
        ''' Columns goes straight into the select list. WHERE and ORDER BY are added only when the
        ''' trimmed argument is non-empty. Select("CF_ID=3", "*", "Priority") gives SELECT * FROM
        ''' CreateOutFile WHERE  CF_ID=3 ORDER BY  Priority. Passing Nothing as Condition makes the
        ''' Trim call throw.
        ''' </summary>
        Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable
            ' IIf evaluates both branches before choosing one. Here each branch is only string
            ' concatenation, so computing the unused branch has no side effect. Unlike the other
            ' calls, ExecuteDataTable receives just the SQL text.
            Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & IIf(Condition.Trim() <> "", " WHERE  " & Condition, "") & IIf(Order.Trim() <> "", " ORDER BY  " & Order, ""))
        End Function
    End Class
End Class
