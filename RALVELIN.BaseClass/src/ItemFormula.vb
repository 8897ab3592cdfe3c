Imports RALVELIN.DataType.Type
Public Class ItemFormula 
	''' <summary>
	''' Row is the single working buffer for this table, and every Insert and Edit reads whatever
	''' its fields hold at call time. Values set by an earlier use therefore carry into the next
	''' statement unless Reset runs first.
	''' </summary>
	Public Row As New clsRow
	Public Class clsRow
		''' <summary>
		''' The table name is joined into every statement below. The WHERE clauses of Edit(Long),
		''' the Get functions and GetInfo(Long) still spell out ID by hand, so renaming that column
		''' means changing them too.
		''' </summary>
		Friend _TableName As String = "ItemFormula"
		''' <summary>
		''' Each buffer field pairs a column name with a value and two flags, isBonded and IsDbNull,
		''' which Insert and Edit test to decide which columns appear in the SQL.
		''' </summary>
		Friend _Id As stcInteger
		Friend _CfId As stcInteger
		Friend _Name As stcString
		Friend _FieldFrsName As stcString
		Friend _FieldEngName As stcString
		Friend _Nameoutfile As stcString
		Friend _FormulaType As stcInteger
		Friend _Formula As stcString
		Friend _Formula_Translate As stcString
		Public Sub New()
			' These Name strings are the literal column names placed into the generated INSERT,
			' UPDATE and SELECT text.
			_Id.Name = "ID"
			_CfId.Name = "CF_ID"
			_Name.Name = "Name"
			_FieldFrsName.Name = "FrsName"
			_FieldEngName.Name = "EngName"
			_Nameoutfile.Name = "NameOutFile"
			_FormulaType.Name = "FormulaType"
			_Formula.Name = "Formula"
			_Formula_Translate.Name = "Formula_Translate"
			' Reset is called last, after every buffer has its column name.
			Reset()
		End Sub

		''' <summary>
		''' The parameterised Insert and Edit overloads call this first so that fields set by a
		''' previous use of Row do not slip into the new statement.
		''' </summary>
		Public Sub Reset() 
			_Id.Reset() 
			_CfId.Reset() 
			_Name.Reset() 
			_FieldFrsName.Reset() 
			_FieldEngName.Reset() 
			_Nameoutfile.Reset() 
			_FormulaType.Reset() 
			_Formula.Reset() 
			_Formula_Translate.Reset() 
		End Sub

		''' <summary>
		''' Each value property forwards straight to the Value of its buffer, so a caller setting a
		''' property is what feeds Insert and Edit.
		''' </summary>
		Public Property Id() As Integer
			Get
				Return _Id.Value
			End Get
			Set(ByVal value As Integer)
				_Id.Value = value 
			End Set
		End Property
		Public Property CfId() As Integer
			Get
				Return _CfId.Value
			End Get
			Set(ByVal value As Integer)
				_CfId.Value = value 
			End Set
		End Property
		Public Property Name() As String
			Get
				Return _Name.Value
			End Get
			Set(ByVal value As String)
				_Name.Value = value 
			End Set
		End Property
		Public Property FieldFrsName() As String
			Get
				Return _FieldFrsName.Value
			End Get
			Set(ByVal value As String)
				_FieldFrsName.Value = value 
			End Set
		End Property
		Public Property FieldEngName() As String
			Get
				Return _FieldEngName.Value
			End Get
			Set(ByVal value As String)
				_FieldEngName.Value = value 
			End Set
		End Property
		Public Property Nameoutfile() As String
			Get
				Return _Nameoutfile.Value
			End Get
			Set(ByVal value As String)
				_Nameoutfile.Value = value 
			End Set
		End Property
		Public Property FormulaType() As Integer
			Get
				Return _FormulaType.Value
			End Get
			Set(ByVal value As Integer)
				_FormulaType.Value = value 
			End Set
		End Property
		Public Property Formula() As String
			Get
				Return _Formula.Value
			End Get
			Set(ByVal value As String)
				_Formula.Value = value 
			End Set
		End Property
		Public Property Formula_TransLate() As String
			Get
				Return _Formula_Translate.Value
			End Get
			Set(ByVal value As String)
				_Formula_Translate.Value = value 
			End Set
		End Property
		''' <summary>
		''' Edit tests IsDbNull before isBonded, so a field flagged null is written as column=NULL
		''' even if a value was also set. Insert never reads IsDbNull.
		''' </summary>
		Public Property IsDbNullId() As Boolean
			Get
				Return _Id.IsDbNull
			End Get
			Set(ByVal value As Boolean)
				_Id.IsDbNull = value 
			End Set
		End Property
		Public Property IsDbNullCfId() As Boolean
			Get
				Return _CfId.IsDbNull
			End Get
			Set(ByVal value As Boolean)
				_CfId.IsDbNull = value 
			End Set
		End Property
		Public Property IsDbNullName() As Boolean
			Get
				Return _Name.IsDbNull
			End Get
			Set(ByVal value As Boolean)
				_Name.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullFieldFrsName() As Boolean
			Get
				Return _FieldFrsName.IsDbNull
			End Get
			Set(ByVal value As Boolean)
				_FieldFrsName.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullFieldEngName() As Boolean
			Get
				Return _FieldEngName.IsDbNull
			End Get
			Set(ByVal value As Boolean)
				_FieldEngName.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullNameoutfile() As Boolean
			Get
				Return _Nameoutfile.IsDbNull
			End Get
			Set(ByVal value As Boolean)
				_Nameoutfile.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullFormulaType() As Boolean
			Get
				Return _FormulaType.IsDbNull
			End Get
			Set(ByVal value As Boolean)
				_FormulaType.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullFormula() As Boolean
			Get
				Return _Formula.IsDbNull
			End Get
			Set(ByVal value As Boolean)
				_Formula.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullFormula_Translate() As Boolean
			Get
				Return _Formula_Translate.IsDbNull
			End Get
			Set(ByVal value As Boolean)
				_Formula_Translate.IsDbNull = value
			End Set
		End Property
		''' <summary>
		''' Builds the column list and the value list side by side, taking only the bonded fields,
		''' in a fixed order. Id is never included, so the database supplies it. For example, with
		''' only Name="A'B" and FormulaType=2 bonded, the text is INSERT INTO
		''' ItemFormula(Name,FormulaType) VALUES('A''B','2') ;SELECT SCOPE_IDENTITY().
		''' </summary>
		Public Function Insert() As Long
			Dim strField As String = ""
			Dim strValue As String = ""

			strField = "INSERT INTO " & _TableName & "("
			strValue = ") VALUES("
			' CfId is numeric, so it is written without quotes.
			If _CfId.isBonded Then
				strField = strField & _CfId.Name & ","
				strValue = strValue & _CfId.Value & ","
			End If
			If _Name.isBonded Then
				strField = strField & _Name.Name & ","
				' Doubling each single quote keeps the SQL string literal closed around values
				' that contain apostrophes.
				strValue = strValue & "'" & Replace(_Name.Value, "'", "''") & "',"
			End If
			If _FieldFrsName.isBonded Then
				strField = strField & _FieldFrsName.Name & ","
				strValue = strValue & "'" & Replace(_FieldFrsName.Value, "'", "''") & "',"
			End If
			If _FieldEngName.isBonded Then
				strField = strField & _FieldEngName.Name & ","
				strValue = strValue & "'" & Replace(_FieldEngName.Value, "'", "''") & "',"
			End If
			If _Nameoutfile.isBonded Then
				strField = strField & _Nameoutfile.Name & ","
				strValue = strValue & "'" & Replace(_Nameoutfile.Value, "'", "''") & "',"
			End If
			If _FormulaType.isBonded Then
				strField = strField & _FormulaType.Name & ","
				' FormulaType is an Integer but is written inside quotes, which leaves the
				' conversion to the database.
				strValue = strValue & "'" & _FormulaType.Value & "',"
			End If
			If _Formula.isBonded Then
				strField = strField & _Formula.Name & ","
				strValue = strValue & "'" & Replace(_Formula.Value, "'", "''") & "',"
			End If
			If _Formula_Translate.isBonded Then
				strField = strField & _Formula_Translate.Name & ","
				strValue = strValue & "'" & Replace(_Formula_Translate.Value, "'", "''") & "',"
			End If

			' Each bonded field leaves a trailing comma, so one is trimmed from each list. If
			' nothing is bonded, no comma exists and both lists stay empty.
			If strField.EndsWith(",") Then strField = Mid(strField, 1, Len(strField) - 1)
			If strValue.EndsWith(",") Then strValue = Mid(strValue, 1, Len(strValue) - 1)

			' The appended SELECT SCOPE_IDENTITY() runs in the same batch, so ExecuteScalar
			' returns the identity value the insert just created.
			Return E_Data.ExecuteScalar(Nothing, strField & strValue & ") ;SELECT SCOPE_IDENTITY()")
		End Function
		''' <summary>
		''' Zero and the empty string count as not supplied and are skipped. This overload therefore
		''' cannot store 0 or "": for example, pFormulaType=0 leaves FormulaType out of the INSERT.
		''' </summary>
		Public Function Insert(ByVal pCfId As Integer,ByVal pName As String,ByVal pFieldFrsName As String,ByVal pFieldEngName As String,ByVal pNameoutfile As String,ByVal pFormulaType As Integer,ByVal pFormula As String,ByVal pFormula_Translate As String) As Long
			Reset() 
			If pCfId <> 0 Then CfId = pCfId
			If pName <> "" Then Name = pName
			If pFieldFrsName <> "" Then FieldFrsName = pFieldFrsName
			If pFieldEngName <> "" Then FieldEngName = pFieldEngName
			If pNameoutfile <> "" Then Nameoutfile = pNameoutfile
			If pFormulaType <> 0 Then FormulaType = pFormulaType
			If pFormula <> "" Then Formula = pFormula
			If pFormula_Translate <> "" Then Formula_TransLate = pFormula_Translate
			Return Insert()
		End Function
		''' <summary>
		''' For each field except Id, IsDbNull produces col=NULL, otherwise isBonded produces
		''' col=value, and otherwise the column is left untouched. Rows are matched on ID = pId. If
		''' no field is null or bonded, the text ends in "SET " with no assignments.
		''' </summary>
		Public Sub Edit(ByVal pId As Long) 
			Dim strSql As String = "UPDATE " & _TableName & " SET "
            ' On a single line, the Else If belongs to the same statement, so a null-flagged field
            ' never also gets its value written.
            If _CfId.IsDbNull Then strSql &= _CfId.Name & "=NULL," Else If _CfId.isBonded Then strSql &= _CfId.Name & "=" & _CfId.Value & ","
            If _Name.IsDbNull Then strSql &= _Name.Name & "=NULL," Else If _Name.isBonded Then strSql &= _Name.Name & "='" & Replace(_Name.Value, "'", "''") & "',"
            If _FieldFrsName.IsDbNull Then strSql &= _FieldFrsName.Name & "=NULL," Else If _FieldFrsName.isBonded Then strSql &= _FieldFrsName.Name & "='" & Replace(_FieldFrsName.Value, "'", "''") & "',"
            If _FieldEngName.IsDbNull Then strSql &= _FieldEngName.Name & "=NULL," Else If _FieldEngName.isBonded Then strSql &= _FieldEngName.Name & "='" & Replace(_FieldEngName.Value, "'", "''") & "',"
            If _Nameoutfile.IsDbNull Then strSql &= _Nameoutfile.Name & "=NULL," Else If _Nameoutfile.isBonded Then strSql &= _Nameoutfile.Name & "='" & Replace(_Nameoutfile.Value, "'", "''") & "',"
            If _FormulaType.IsDbNull Then strSql &= _FormulaType.Name & "=NULL," Else If _FormulaType.isBonded Then strSql &= _FormulaType.Name & "='" & _FormulaType.Value & "',"
            If _Formula.IsDbNull Then strSql &= _Formula.Name & "=NULL," Else If _Formula.isBonded Then strSql &= _Formula.Name & "='" & Replace(_Formula.Value, "'", "''") & "',"
            If _Formula_Translate.IsDbNull Then strSql &= _Formula_Translate.Name & "=NULL," Else If _Formula_Translate.isBonded Then strSql &= _Formula_Translate.Name & "='" & Replace(_Formula_Translate.Value, "'", "''") & "',"
            If strSql.EndsWith(",") Then strSql = Mid(strSql, 1, Len(strSql) - 1)

			E_Data.ExecuteNonquery(Nothing, strSql & " WHERE ID =" & pId )
		End Sub
		''' <summary>
		''' Uses the same skipping of zero and empty values as the Insert overload. The Integer pId
		''' widens to Long, so Edit(Long) is chosen over Edit(String). The return value is pId
		''' itself, not a count of affected rows.
		''' </summary>
		Public Function Edit(ByVal pId As Integer,ByVal pCfId As Integer,ByVal pName As String,ByVal pFieldFrsName As String,ByVal pFieldEngName As String,ByVal pNameoutfile As String,ByVal pFormulaType As Integer,ByVal pFormula As String,ByVal pFormula_Translate As String) As Long
			Reset() 
			If pCfId <> 0 Then CfId = pCfId
			If pName <> "" Then Name = pName
			If pFieldFrsName <> "" Then FieldFrsName = pFieldFrsName
			If pFieldEngName <> "" Then FieldEngName = pFieldEngName
			If pNameoutfile <> "" Then Nameoutfile = pNameoutfile
			If pFormulaType <> 0 Then FormulaType = pFormulaType
			If pFormula <> "" Then Formula = pFormula
			If pFormula_Translate <> "" Then Formula_TransLate = pFormula_Translate
			Edit(pId) 
			Return pId
		End Function
		''' <summary>
		''' Unlike Edit(Long), this overload also includes Id among the SET assignments. Condition
		''' is raw SQL appended after WHERE, so the caller passes a whole predicate such as CF_ID =
		''' 5.
		''' </summary>
		Public Sub Edit(ByVal Condition As String) 
			Dim strSql As String = " UPDATE " & _TableName & " SET "
            If _Id.IsDbNull Then strSql &= _Id.Name & "=NULL," Else If _Id.isBonded Then strSql &= _Id.Name & "=" & _Id.Value & ","
            If _CfId.IsDbNull Then strSql &= _CfId.Name & "=NULL," Else If _CfId.isBonded Then strSql &= _CfId.Name & "=" & _CfId.Value & ","
            If _Name.IsDbNull Then strSql &= _Name.Name & "=NULL," Else If _Name.isBonded Then strSql &= _Name.Name & "='" & Replace(_Name.Value, "'", "''") & "',"
            If _FieldFrsName.IsDbNull Then strSql &= _FieldFrsName.Name & "=NULL," Else If _FieldFrsName.isBonded Then strSql &= _FieldFrsName.Name & "='" & Replace(_FieldFrsName.Value, "'", "''") & "',"
            If _FieldEngName.IsDbNull Then strSql &= _FieldEngName.Name & "=NULL," Else If _FieldEngName.isBonded Then strSql &= _FieldEngName.Name & "='" & Replace(_FieldEngName.Value, "'", "''") & "',"
            If _Nameoutfile.IsDbNull Then strSql &= _Nameoutfile.Name & "=NULL," Else If _Nameoutfile.isBonded Then strSql &= _Nameoutfile.Name & "='" & Replace(_Nameoutfile.Value, "'", "''") & "',"
            If _FormulaType.IsDbNull Then strSql &= _FormulaType.Name & "=NULL," Else If _FormulaType.isBonded Then strSql &= _FormulaType.Name & "='" & _FormulaType.Value & "',"
            If _Formula.IsDbNull Then strSql &= _Formula.Name & "=NULL," Else If _Formula.isBonded Then strSql &= _Formula.Name & "='" & Replace(_Formula.Value, "'", "''") & "',"
            If _Formula_Translate.IsDbNull Then strSql &= _Formula_Translate.Name & "=NULL," Else If _Formula_Translate.isBonded Then strSql &= _Formula_Translate.Name & "='" & Replace(_Formula_Translate.Value, "'", "''") & "',"
            If strSql.EndsWith(",") Then strSql = Mid(strSql, 1, Len(strSql) - 1)

			E_Data.ExecuteNonquery(Nothing, strSql & " WHERE " & Condition )
		End Sub
		Public Sub Delete(ByVal Condition As String) 
			' T-SQL accepts DELETE without FROM. Condition goes in verbatim, so one that matches
			' many rows deletes them all.
			E_Data.ExecuteNonquery(Nothing, " DELETE " & _TableName & " WHERE " & Condition )
		End Sub
		''' <summary>
		''' Each Get function selects one column for the given ID and returns the ExecuteScalar
		''' result as a String. GetId only echoes the ID back when that row exists.
		''' </summary>
		Public Function GetId(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Id.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function	
		Public Function GetCfId(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing, "SELECT " & _CfId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function	
		Public Function GetName(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Name.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function	
		Public Function GetFieldFrsName(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing, "SELECT " & _FieldFrsName.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function	
		Public Function GetFieldEngName(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing, "SELECT " & _FieldEngName.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function	
		Public Function GetNameoutfile(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Nameoutfile.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function	
		Public Function GetFormulaType(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing, "SELECT " & _FormulaType.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function	
		Public Function GetFormula(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Formula.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function	
		Public Function GetFormula_Translate(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Formula_Translate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function	
		''' <summary>
		''' Returns the first row, or Nothing when no row has this ID, so callers must test for
		''' Nothing before reading columns.
		''' </summary>
		Public Function GetInfo(ByVal Id As Long) As DataRow
			Dim dt As DataTable
			dt = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE ID = " & Id)
			If dt.Rows.Count > 0 Then Return dt.Rows(0)
			Return Nothing
		End Function
		''' <summary>
		''' Only the first matching row is returned. Without ORDER BY, SQL does not fix which row
		''' that is when the condition matches several.
		''' </summary>
		Public Function GetInfo(ByVal Condition As String) As DataRow
			Dim dt As DataTable
			dt = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE  " & Condition)
			If dt.Rows.Count > 0 Then Return dt.Rows(0)
			Return Nothing
		End Function
		''' <summary>
		''' Columns, Condition and Order are inserted verbatim, and a clause is left out when its
		''' text trims to empty. For example, Select("", "ID,Name", "Name") gives SELECT ID,Name
		''' FROM ItemFormula ORDER BY  Name. Condition and Order must not be Nothing, since Trim is
		''' called on both.
		''' </summary>
		Public Function [Select](ByVal Condition As String,ByVal Columns As String,Optional ByVal Order As String = "") As DataTable
			Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & IIf(Condition.Trim <> "", " WHERE  " & Condition, "") & IIf(Order.Trim <> "", " ORDER BY  " & Order, ""))
		End Function
	End Class
End Class
