Imports RALVELIN.Data
Imports RALVELIN.DataType
Imports RALVELIN.DataType.Type
Imports RALVELIN.BaseClass.Z_Public_Mdl
''' <summary>
''' Maps rows of the Salary_Confg table to an object and builds SQL text for inserting, updating,
''' deleting and reading them, handing each statement to E_Data. The nested clsRow holds one column
''' descriptor per table column. The typed properties read and write each descriptor's Value, and
''' the IsDbNull properties read and write its null flag. Insert and Edit walk the descriptors in a
''' fixed order and emit only columns whose isBonded is true, and Edit also emits NULL for flagged
''' columns, so callers set the properties they want written before calling them. The parameter
''' overloads call Reset first, copy the supplied arguments in, then delegate to the column-driven
''' Insert or Edit, and new keys are computed as MAXID plus one.
''' </summary>
Public Class SalaryConfg
	Public Row As New clsRow
	Public Class clsRow
		''' <summary>
		''' Every statement built below is concatenated around this name, so all methods act on this
		''' one table only.
		''' </summary>
		Friend _TableName As String = "Salary_Confg" 'Name Of Table

		'*************************************************************** Name Of Columns START *********************************************************************
		Friend _Id As New stcInteger With {.Name = "ID"}
		''' <summary>
		''' Like _Id above, each descriptor pairs the column name used verbatim in the SQL (.Name)
		''' with the field's value and flags; only .Name reaches the SQL, so its spelling and case
		''' may differ from the property names.
		''' </summary>
		Friend _Itemname As New stcString With {.Name = "ItemName"}
		Friend _Itemeng As New stcString With {.Name = "ItemEng"}
		Friend _Code As New stcInteger With {.Name = "CODE"}
		Friend _Itemvalue As New stcString With {.Name = "ItemVALUE"}
		Friend _StartDate As New stcString With {.Name = "Start_DATE"}
		Friend _EndDate As New stcString With {.Name = "END_Date"}
		Friend _Descriptions As New stcString With {.Name = "Descriptions"}
		'*************************************************************** Name Of Columns END ************************************************************************
		Sub New()
			' A new row starts with every descriptor in its reset state.
			Reset()
		End Sub

		''' <summary>
		''' The parameter overloads of Insert and Edit call this first, so each statement starts
		''' from the reset state rather than from whatever an earlier caller set.
		''' </summary>
		Public Sub Reset()
			_Id.Reset() 
			_Itemname.Reset() 
			_Itemeng.Reset() 
			_Code.Reset() 
			_Itemvalue.Reset() 
			_StartDate.Reset() 
			_EndDate.Reset() 
			_Descriptions.Reset() 
		End Sub

'*********************** Property Denition START ************************
		
		Public Property Id() As Integer
			Get
				' The properties only forward to the descriptors; the SQL methods read the
				' descriptors directly, not these properties.
				Return _Id.Value
			End Get
			Set(value As Integer)
				_Id.Value = value
			End Set
		End Property
		Public Property Itemname() As String
			Get
				Return _Itemname.Value
			End Get
			Set(value As String)
				_Itemname.Value = value
			End Set
		End Property
		Public Property Itemeng() As String
			Get
				Return _Itemeng.Value
			End Get
			Set(value As String)
				_Itemeng.Value = value
			End Set
		End Property
		Public Property Code() As Integer
			Get
				Return _Code.Value
			End Get
			Set(value As Integer)
				_Code.Value = value
			End Set
		End Property
		Public Property Itemvalue() As String
			Get
				Return _Itemvalue.Value
			End Get
			Set(value As String)
				_Itemvalue.Value = value
			End Set
		End Property
		Public Property StartDate() As String
			Get
				Return _StartDate.Value
			End Get
			Set(value As String)
				_StartDate.Value = value
			End Set
		End Property
		Public Property EndDate() As String
			Get
				Return _EndDate.Value
			End Get
			Set(value As String)
				_EndDate.Value = value
			End Set
		End Property
		Public Property Descriptions() As String
			Get
				Return _Descriptions.Value
			End Get
			Set(value As String)
				_Descriptions.Value = value
			End Set
		End Property


'*********************** Property Denition END ************************

'*********************** IS DBNULL Denition START **********************
		
		Public Property IsDbNullId() As Boolean
			Get
				' A set IsDbNull flag makes Edit write column=NULL whatever the value is; Insert
				' never reads these flags and only checks isBonded.
				Return _Id.IsDbNull
			End Get
			Set(value As Boolean)
				_Id.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullItemname() As Boolean
			Get
				Return _Itemname.IsDbNull
			End Get
			Set(value As Boolean)
				_Itemname.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullItemeng() As Boolean
			Get
				Return _Itemeng.IsDbNull
			End Get
			Set(value As Boolean)
				_Itemeng.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullCode() As Boolean
			Get
				Return _Code.IsDbNull
			End Get
			Set(value As Boolean)
				_Code.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullItemvalue() As Boolean
			Get
				Return _Itemvalue.IsDbNull
			End Get
			Set(value As Boolean)
				_Itemvalue.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullStartDate() As Boolean
			Get
				Return _StartDate.IsDbNull
			End Get
			Set(value As Boolean)
				_StartDate.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullEndDate() As Boolean
			Get
				Return _EndDate.IsDbNull
			End Get
			Set(value As Boolean)
				_EndDate.IsDbNull = value
			End Set
		End Property
		Public Property IsDbNullDescriptions() As Boolean
			Get
				Return _Descriptions.IsDbNull
			End Get
			Set(value As Boolean)
				_Descriptions.IsDbNull = value
			End Set
		End Property

'*********************** IS DBNULL Denition END ************************


		Public Function Insert() As Long
			Dim Names As String = ""
			Dim vals As String = ""
			' The key is the current highest ID plus one, e.g. with IDs up to 41 the new row gets
			' 42, and an empty table gives 0 + 1 = 1. The same pId is written into the row and
			' returned.
			Dim pId As Long = MAXID() + 1
			' ID is always the first column; the others are appended only when bound, each
			' followed by a comma that is trimmed at the end.
			Names = "INSERT INTO " & _TableName & "(ID,"
			vals = ") VALUES(" & pId & ","

			If _Itemname.isBonded Then
				Names &= _Itemname.Name & ","
				' String values are quoted, and each embedded single quote is doubled, e.g. O'Neil
				' becomes 'O''Neil'.
				vals &= "'" & Replace(_Itemname.Value, "'", "''") & "',"
			End If
			If _Itemeng.isBonded Then
				Names &= _Itemeng.Name & ","
				vals &= "'" & Replace(_Itemeng.Value, "'", "''") & "',"
			End If
			If _Code.isBonded Then
				Names &= _Code.Name & ","
				' Code is numeric, so it is emitted without quotes.
				vals &= _Code.Value & ","
				
			End If
			If _Itemvalue.isBonded Then
				Names &= _Itemvalue.Name & ","
				vals &= "'" & Replace(_Itemvalue.Value, "'", "''") & "',"
			End If
			If _StartDate.isBonded Then
				Names &= _StartDate.Name & ","
				vals &= "'" & Replace(_StartDate.Value, "'", "''") & "',"
			End If
			If _EndDate.isBonded Then
				Names &= _EndDate.Name & ","
				vals &= "'" & Replace(_EndDate.Value, "'", "''") & "',"
			End If
			If _Descriptions.isBonded Then
				Names &= _Descriptions.Name & ","
				vals &= "'" & Replace(_Descriptions.Value, "'", "''") & "',"
			End If

			' When nothing is bound, Names is "INSERT INTO Salary_Confg(ID," and vals is ")
			' VALUES(42,", so the two trims still yield INSERT INTO Salary_Confg(ID) VALUES(42).
			If Names.EndsWith(",") Then
				Names = Mid(Names, 1, Len(Names) - 1)
			End If

			If vals.EndsWith(",") Then
				vals = Mid(vals, 1, Len(vals) - 1)
			End If
			' The column list is closed by the ") VALUES(" prefix of vals. The result of
			' ExecuteScalar is discarded, and the caller gets pId instead.
			E_Data.ExecuteScalar(Nothing,Names & vals & ") /*;SELECT SCOPE_IDENTITY()*/")


			Return pId

		End Function


		''' <summary>
		''' Empty strings and a Code of 0 count as not supplied, so those properties are not
		''' assigned and keep their reset state. This overload therefore cannot set a column to an
		''' empty string or Code to 0.
		''' </summary>
		Public Function Insert( pItemname as String ,  pItemeng as String ,  pCode as integer ,  pItemvalue as String ,  pStartDate as String ,  pEndDate as String ,  pDescriptions as String ) As Long
			Reset()
			If pItemname <> "" Then Itemname = pItemname
			If pItemeng <> "" Then Itemeng = pItemeng
			If pCode <> 0 Then Code = pCode
			If pItemvalue <> "" Then Itemvalue = pItemvalue
			If pStartDate <> "" Then StartDate = pStartDate
			If pEndDate <> "" Then EndDate = pEndDate
			If pDescriptions <> "" Then Descriptions = pDescriptions

			Return Insert() 
		End Function


		''' <summary>
		''' Updates the row whose ID equals pId and never changes ID itself. For each column a set
		''' IsDbNull flag takes precedence and writes NULL; otherwise the column is written only
		''' when bound.
		''' </summary>
		Public Sub Edit(pId as long)
			Dim Comm As String
			Comm = "UPDATE " & _TableName & " SET "

			If _Itemname.IsDbNull Then
				Comm &= _Itemname.Name & "=NULL ,"
			Else
				If _Itemname.isBonded Then Comm &= _Itemname.Name & "='" & Replace(_Itemname.Value, "'", "''") & "',"
			End If

			If _Itemeng.IsDbNull Then
				Comm &= _Itemeng.Name & "=NULL ,"
			Else
				If _Itemeng.isBonded Then Comm &= _Itemeng.Name & "='" & Replace(_Itemeng.Value, "'", "''") & "',"
			End If

			If _Code.IsDbNull Then
				Comm &= _Code.Name & "=NULL ,"
			Else
				If _Code.isBonded Then Comm &= _Code.Name & "=" & _Code.Value & ","
				
			End If

			If _Itemvalue.IsDbNull Then
				Comm &= _Itemvalue.Name & "=NULL ,"
			Else
				If _Itemvalue.isBonded Then Comm &= _Itemvalue.Name & "='" & Replace(_Itemvalue.Value, "'", "''") & "',"
			End If

			If _StartDate.IsDbNull Then
				Comm &= _StartDate.Name & "=NULL ,"
			Else
				If _StartDate.isBonded Then Comm &= _StartDate.Name & "='" & Replace(_StartDate.Value, "'", "''") & "',"
			End If

			If _EndDate.IsDbNull Then
				Comm &= _EndDate.Name & "=NULL ,"
			Else
				If _EndDate.isBonded Then Comm &= _EndDate.Name & "='" & Replace(_EndDate.Value, "'", "''") & "',"
			End If

			If _Descriptions.IsDbNull Then
				Comm &= _Descriptions.Name & "=NULL ,"
			Else
				If _Descriptions.isBonded Then Comm &= _Descriptions.Name & "='" & Replace(_Descriptions.Value, "'", "''") & "',"
			End If

			' NULL entries end in " ," and value entries in ",", so this trim removes only the
			' last comma, leaving at most a space before WHERE.
			If Comm.EndsWith(",") Then
				Comm = Mid(Comm, 1, Len(Comm) - 1)
			End If
			E_Data.ExecuteNonquery(Nothing,Comm & " WHERE ID =" & pId & "" )

		End Sub

		''' <summary>
		''' Uses the same not-supplied rule as the parameter Insert. pId is converted with CLng so
		''' the call resolves to the key-based Edit rather than the Condition overload.
		''' </summary>
		Public Function Edit( pId as integer ,  pItemname as String ,  pItemeng as String ,  pCode as integer ,  pItemvalue as String ,  pStartDate as String ,  pEndDate as String ,  pDescriptions as String ) As Long
			Reset()
			If pItemname <> "" Then Itemname = pItemname
			If pItemeng <> "" Then Itemeng = pItemeng
			If pCode <> 0 Then Code = pCode
			If pItemvalue <> "" Then Itemvalue = pItemvalue
			If pStartDate <> "" Then StartDate = pStartDate
			If pEndDate <> "" Then EndDate = pEndDate
			If pDescriptions <> "" Then Descriptions = pDescriptions

			Edit(CLng(pId)) 
		End Function


		''' <summary>
		''' The caller's text goes after WHERE unchanged, so this can update many rows. Unlike the
		''' key-based Edit, it also writes ID when _Id is bound or flagged as null.
		''' </summary>
		Public Sub Edit(ByVal Condition As String)
			Dim Comm As String
			Comm = " UPDATE " & _TableName & " SET "

			If _Id.IsDbNull Then
				Comm &= _Id.Name & "=NULL ,"
			Else
				If _Id.isBonded Then Comm &= _Id.Name & "=" & _Id.Value & ","
			End If

			If _Itemname.IsDbNull Then
				Comm &= _Itemname.Name & "=NULL ,"
			Else
				If _Itemname.isBonded Then Comm &= _Itemname.Name & "='" & Replace(_Itemname.Value, "'", "''") & "',"
			End If

			If _Itemeng.IsDbNull Then
				Comm &= _Itemeng.Name & "=NULL ,"
			Else
				If _Itemeng.isBonded Then Comm &= _Itemeng.Name & "='" & Replace(_Itemeng.Value, "'", "''") & "',"
			End If

			If _Code.IsDbNull Then
				Comm &= _Code.Name & "=NULL ,"
			Else
				If _Code.isBonded Then Comm &= _Code.Name & "=" & _Code.Value & ","
				
			End If

			If _Itemvalue.IsDbNull Then
				Comm &= _Itemvalue.Name & "=NULL ,"
			Else
				If _Itemvalue.isBonded Then Comm &= _Itemvalue.Name & "='" & Replace(_Itemvalue.Value, "'", "''") & "',"
			End If

			If _StartDate.IsDbNull Then
				Comm &= _StartDate.Name & "=NULL ,"
			Else
				If _StartDate.isBonded Then Comm &= _StartDate.Name & "='" & Replace(_StartDate.Value, "'", "''") & "',"
			End If

			If _EndDate.IsDbNull Then
				Comm &= _EndDate.Name & "=NULL ,"
			Else
				If _EndDate.isBonded Then Comm &= _EndDate.Name & "='" & Replace(_EndDate.Value, "'", "''") & "',"
			End If

			If _Descriptions.IsDbNull Then
				Comm &= _Descriptions.Name & "=NULL ,"
			Else
				If _Descriptions.isBonded Then Comm &= _Descriptions.Name & "='" & Replace(_Descriptions.Value, "'", "''") & "',"
			End If

			If Comm.EndsWith(",") Then
				Comm = Mid(Comm, 1, Len(Comm) - 1)
			End If
			E_Data.ExecuteNonquery(Nothing,Comm & " WHERE " & Condition & "" )
		End Sub

		''' <summary>
		''' Condition is appended verbatim after WHERE, and every matching row is deleted.
		''' </summary>
		Public Sub Delete(ByVal Condition As String)
			E_Data.ExecuteNonquery(Nothing," DELETE " & _TableName & " WHERE " & Condition & "" )
		End Sub
		''' <summary>
		''' Each Get helper selects one column of the row with this ID through ExecuteScalar and
		''' returns the result as a String.
		''' </summary>
		Public Function GetId(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing,"SELECT " & _Id.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function
		Public Function GetItemname(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing,"SELECT " & _Itemname.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function
		Public Function GetItemeng(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing,"SELECT " & _Itemeng.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function
		Public Function GetCode(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing,"SELECT " & _Code.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function
		Public Function GetItemvalue(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing,"SELECT " & _Itemvalue.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function
		Public Function GetStartDate(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing,"SELECT " & _StartDate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function
		Public Function GetEndDate(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing,"SELECT " & _EndDate.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function
		Public Function GetDescriptions(ByVal Id As Long) As String
			Return E_Data.ExecuteScalar(Nothing,"SELECT " & _Descriptions.Name & " FROM " & _TableName & " WHERE ID =" & Id)
		End Function

		''' <summary>
		''' Returns the first row of the result, or Nothing when no row has this ID.
		''' </summary>
		Public Function GetInfo(ByVal Id As Long) As DataRow
			Dim tbl As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE ID = " & Id)
			If tbl.Rows.Count > 0 Then
				Return tbl.Rows(0)
			Else
				Return Nothing
			End If
		End Function

		''' <summary>
		''' Works like the ID version but with a caller-supplied condition; when several rows match,
		''' only the first one returned is given back.
		''' </summary>
		Public Function GetInfo(ByVal Condition As String) As DataRow
			Dim tbl As DataTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE  " & Condition)
			If tbl.Rows.Count > 0 Then
				Return tbl.Rows(0)
			Else
				Return Nothing
			End If
		End Function

		''' <summary>
		''' WHERE and ORDER BY are added only when their text is non-blank after trimming. For
		''' example, Condition " " and Order "CODE" give SELECT cols FROM Salary_Confg ORDER BY
		''' CODE.
		''' </summary>
		Public Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable
			Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & IIf(Condition.Trim <> "", " WHERE  " & Condition, "") & IIf(Order.Trim <> "", " ORDER BY  " & Order, ""))
		End Function
		''' <summary>
		''' ISNULL turns the MAX of an empty table into 0, so the first key Insert assigns is 1.
		''' </summary>
		Public Function MAXID() As Long
			Return E_Data.ExecuteScalar(Nothing," Select ISNULL(MAX(ID),0) FROM " & _TableName)
			
		End Function
	End Class
End Class
