Imports RALVELIN.DataType.Type
Imports RALVELIN.Data
''' <summary>
''' Table wrapper for Domain_Items whose Insert picks the new ID itself through MAXID and writes it
''' explicitly.
''' </summary>
Public Class DomainItems
    ''' <summary>
    ''' Single row object of this instance; its holders keep values and flags between calls.
    ''' </summary>
    Public Row As New clsRow
    Public Class clsRow

        Friend _TableName As String = "Domain_Items" ' Bảng
        ''' <summary>
        ''' The holders get no New or initializer here; the constructor assigns each Name, which
        ''' becomes the column name in the SQL.
        ''' </summary>
        Friend _Id As stcLong ' ID integer
        Friend _DomId As stcLong 'integer
        Friend _Code As stcLong 'integer
        Friend _Title As stcString 'nchar(10)
        Friend _Comment As stcString 'nchar(10)

        Public Sub New()
            '
            ' Initialize fields
            '
            _Id.Name = "ID"
            _DomId.Name = "DOM_ID"
            _Code.Name = "CODE"
            _Title.Name = "TITLE"
            _Comment.Name = "Comment"

            ' Reset runs only after all five Names are set.
            Call Reset()
        End Sub

        ''' <summary>
        ''' Resets all five holders; the Insert and Edit overloads that take arguments call it
        ''' before copying those arguments in.
        ''' </summary>
        Public Sub Reset()
            _Id.Reset()
            _DomId.Reset()
            _Code.Reset()
            _Title.Reset()
            _Comment.Reset()
        End Sub

        ''' <summary>
        ''' Properties here only forward to their holder's Value; any effect on isBonded comes from
        ''' the holder type.
        ''' </summary>
        Public Property Id() As Long
            Get
                Return _Id.Value
            End Get
            Set(ByVal Value As Long)
                _Id.Value = Value
            End Set
        End Property

        Public Property DomId() As Long
            Get
                Return _DomId.Value
            End Get
            Set(ByVal Value As Long)
                _DomId.Value = Value
            End Set
        End Property

        Public Property Code() As Long
            Get
                Return _Code.Value
            End Get
            Set(ByVal Value As Long)
                _Code.Value = Value
            End Set
        End Property

        Public Property Title() As String
            Get
                Return _Title.Value
            End Get
            Set(ByVal Value As String)
                _Title.Value = Value
            End Set
        End Property

        Public Property Comment() As String
            Get
                Return _Comment.Value
            End Get
            Set(ByVal Value As String)
                _Comment.Value = Value
            End Set
        End Property

        ''' <summary>
        ''' Only the Edit builders read these flags; there, IsDbNull wins over isBonded and writes
        ''' NULL, while Insert ignores them.
        ''' </summary>
        Public Property IsDbNullId() As Boolean
            Get
                Return _Id.IsDbNull
            End Get
            Set(ByVal Value As Boolean)
                _Id.IsDbNull = Value
            End Set
        End Property

        Public Property IsDbNullDomId() As Boolean
            Get
                Return _DomId.IsDbNull
            End Get
            Set(ByVal Value As Boolean)
                _DomId.IsDbNull = Value
            End Set
        End Property

        Public Property IsDbNullCode() As Boolean
            Get
                Return _Code.IsDbNull
            End Get
            Set(ByVal Value As Boolean)
                _Code.IsDbNull = Value
            End Set
        End Property

        Public Property IsDbNullTitle() As Boolean
            Get
                Return _Title.IsDbNull
            End Get
            Set(ByVal Value As Boolean)
                _Title.IsDbNull = Value
            End Set
        End Property

        Public Property IsDbNullComment() As Boolean
            Get
                Return _Comment.IsDbNull
            End Get
            Set(ByVal Value As Boolean)
                _Comment.IsDbNull = Value
            End Set
        End Property
        ''' <summary>
        ''' The ID is computed here as MAXID()+1 and is always listed first. It is followed by each
        ''' column whose isBonded is true, in the order DOM_ID, CODE, TITLE, Comment.
        ''' </summary>
        Public Function Insert() As Long
            Dim strField As String = ""
            Dim strValue As String = ""

            ' If the largest ID above 1000 is 1005, newId is 1006; with no such row, MAXID yields
            ' 1001 and newId is 1002.
            Dim newId As Long = MAXID() + 1

            ' Because both lists start with ID, they are never empty: with nothing bonded, the
            ' text is INSERT INTO Domain_Items(ID) VALUES(1002) once the trailing commas are cut.
            strField = "INSERT INTO " & _TableName & "(ID,"
            strValue = ") VALUES(" & newId & ","

            If _DomId.isBonded = True Then
                strField += _DomId.Name & ","
                strValue += _DomId.Value & ","
            End If

            If _Code.isBonded = True Then
                strField += _Code.Name & ","
                strValue += _Code.Value & ","
            End If

            If _Title.isBonded = True Then
                strField += _Title.Name & ","
                ' Text is quoted with embedded quotes doubled, so it's becomes 'it''s'.
                strValue += "'" & Replace(_Title.Value, "'", "''") & "',"
            End If

            If _Comment.isBonded = True Then
                strField += _Comment.Name & ","
                strValue += "'" & Replace(_Comment.Value, "'", "''") & "',"
            End If

            If strField.EndsWith(",") Then
                strField = Mid(strField, 1, Len(strField) - 1)
            End If

            If strValue.EndsWith(",") Then
                strValue = Mid(strValue, 1, Len(strValue) - 1)
            End If

            E_Data.ExecuteScalar(Nothing, strField & strValue & ") /*;SELECT SCOPE_IDENTITY()*/")
            Return newId
        End Function

        ''' <summary>
        ''' The empty Then branches mean that 0 and empty-string arguments are never assigned; other
        ''' arguments go through the properties, then the flag-driven Insert runs and its newId is
        ''' returned.
        ''' </summary>
        Public Function Insert(ByVal pDomId As Long, ByVal pCode As Long, ByVal pTitle As String, ByVal pComment As String) As Long
            Call Reset()

            If pDomId = 0 Then
            Else
                DomId = pDomId
            End If

            If pCode = 0 Then
            Else
                Code = pCode
            End If

            If pTitle = "" Then
            Else
                Title = pTitle
            End If

            If pComment = "" Then
            Else
                Comment = pComment
            End If
            Return Insert()

        End Function

        ''' <summary>
        ''' Builds the SET list without ID for the row whose ID is pId. Per column, IsDbNull wins
        ''' and writes NULL; otherwise the column is written only when isBonded. With Code 5 bonded,
        ''' nothing else flagged and pId 1002, the text is UPDATE Domain_Items SET CODE=5 WHERE ID
        ''' =1002.
        ''' </summary>
        Public Sub Edit(ByVal pId As Long)
            Dim strField As String = "UPDATE " & _TableName & " SET "


            If _DomId.IsDbNull = True Then
                ' The NULL form ends in a space and a comma, which still satisfies the EndsWith
                ' check below.
                strField += _DomId.Name & "=NULL ,"
            Else
                If _DomId.isBonded = True Then
                    strField += _DomId.Name & "=" & _DomId.Value & ","
                End If
            End If


            If _Code.IsDbNull = True Then
                strField += _Code.Name & "=NULL ,"
            Else
                If _Code.isBonded = True Then
                    strField += _Code.Name & "=" & _Code.Value & ","
                End If
            End If


            If _Title.IsDbNull = True Then
                strField += _Title.Name & "=NULL ,"
            Else
                If _Title.isBonded = True Then
                    strField += _Title.Name & "='" & Replace(_Title.Value, "'", "''") & "',"
                End If
            End If


            If _Comment.IsDbNull = True Then
                strField += _Comment.Name & "=NULL ,"
            Else
                If _Comment.isBonded = True Then
                    strField += _Comment.Name & "='" & Replace(_Comment.Value, "'", "''") & "',"
                End If
            End If

            ' Trims the last comma; with no qualifying column, the text ends in SET and nothing is
            ' cut.
            If strField.EndsWith(",") Then
                strField = Mid(strField, 1, Len(strField) - 1)
            End If

            E_Data.ExecuteNonquery(Nothing, strField & " WHERE ID =" & pId & "")
        End Sub

        ''' <summary>
        ''' Same filtering as the Insert overload that takes arguments; then Edit(pId) runs and pId
        ''' itself is returned, not any count from the database.
        ''' </summary>
        Public Function Edit(ByVal pId As Long, ByVal pDomId As Long, ByVal pCode As Long, ByVal pTitle As String, ByVal pComment As String) As Long
            Call Reset()

            If pDomId = 0 Then
            Else
                DomId = pDomId
            End If

            If pCode = 0 Then
            Else
                Code = pCode
            End If

            If pTitle = "" Then
            Else
                Title = pTitle
            End If

            If pComment = "" Then
            Else
                Comment = pComment
            End If

            Edit(pId)
            Return pId

        End Function


        ''' <summary>
        ''' Like Edit(pId), but ID may be set as well. Condition is appended after WHERE as given,
        ''' so it must be a full predicate, and it can touch many rows.
        ''' </summary>
        Public Sub Edit(ByVal Condition As String)
            Dim strField As String = " UPDATE " & _TableName & " SET "


            If _Id.IsDbNull = True Then
                strField += _Id.Name & "=NULL ,"
            Else
                If _Id.isBonded = True Then
                    strField += _Id.Name & "=" & _Id.Value & ","
                End If
            End If


            If _DomId.IsDbNull = True Then
                strField += _DomId.Name & "=NULL ,"
            Else
                If _DomId.isBonded = True Then
                    strField += _DomId.Name & "=" & _DomId.Value & ","
                End If
            End If


            If _Code.IsDbNull = True Then
                strField += _Code.Name & "=NULL ,"
            Else
                If _Code.isBonded = True Then
                    strField += _Code.Name & "=" & _Code.Value & ","
                End If
            End If


            If _Title.IsDbNull = True Then
                strField += _Title.Name & "=NULL ,"
            Else
                If _Title.isBonded = True Then
                    strField += _Title.Name & "='" & Replace(_Title.Value, "'", "''") & "',"
                End If
            End If


            If _Comment.IsDbNull = True Then
                strField += _Comment.Name & "=NULL ,"
            Else
                If _Comment.isBonded = True Then
                    strField += _Comment.Name & "='" & Replace(_Comment.Value, "'", "''") & "',"
                End If
            End If

            If strField.EndsWith(",") Then
                strField = Mid(strField, 1, Len(strField) - 1)
            End If

            E_Data.ExecuteNonquery(Nothing, strField & " WHERE " & Condition & "")
        End Sub


        ''' <summary>
        ''' Deletes every row matching Condition, which is pasted after WHERE unchanged, using the
        ''' T-SQL form without FROM.
        ''' </summary>
        Public Sub Delete(ByVal Condition As String)
            E_Data.ExecuteNonquery(Nothing, " DELETE " & _TableName & " WHERE " & Condition & "")
        End Sub

        ''' <summary>
        ''' Each Get function selects one column, named by its holder, for the matching ID and
        ''' returns the scalar as String.
        ''' </summary>
        Public Function GetId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Id.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function

        Public Function GetDomId(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _DomId.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function

        Public Function GetCode(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Code.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function


        Public Function GetTitle(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Title.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function

        Public Function GetComment(ByVal Id As Long) As String
            Return E_Data.ExecuteScalar(Nothing, "SELECT " & _Comment.Name & " FROM " & _TableName & " WHERE ID =" & Id)
        End Function

        ''' <summary>
        ''' Returns the first row of SELECT * for this ID, or Nothing when no row matches.
        ''' </summary>
        Public Function GetInfo(ByVal Id As Long) As DataRow
            Dim mTable As DataTable
            mTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE ID = " & Id)
            If mTable.Rows.Count > 0 Then Return mTable.Rows(0) Else Return Nothing
        End Function

        ''' <summary>
        ''' Condition goes after WHERE as given; with several matches, only the first row returned
        ''' by the query is kept.
        ''' </summary>
        Public Function GetInfo(ByVal Condition As String) As DataRow
            Dim mTable As DataTable
            mTable = E_Data.ExecuteDataTable("SELECT * FROM " & _TableName & " WHERE  " & Condition)
            If mTable.Rows.Count > 0 Then Return mTable.Rows(0) Else Return Nothing
        End Function


        ''' <summary>
        ''' WHERE and ORDER BY are added only when non-blank after Trim, and neither argument may be
        ''' Nothing.
        ''' </summary>
        Function [Select](ByVal Condition As String, ByVal Columns As String, Optional ByVal Order As String = "") As DataTable
            Return E_Data.ExecuteDataTable("SELECT " & Columns & " FROM " & _TableName & IIf(Condition.Trim() <> "", " WHERE  " & Condition, "") & IIf(Order.Trim() <> "", " ORDER BY  " & Order, ""))
        End Function

        ''' <summary>
        ''' Looks only at IDs above 1000 and falls back to 1001 when there are none, so Insert never
        ''' produces an ID below 1002; IDs of 1000 or less never affect the result.
        ''' </summary>
        Function MAXID() As Long
            Return E_Data.ExecuteScalar(Nothing, " Select ISNULL(MAX(ID),1001)  FROM " & _TableName & " WHERE ID >1000 ")
        End Function
    End Class
End Class
