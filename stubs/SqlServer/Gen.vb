' Stand-in for Microsoft SQL Server: translation of T-SQL queries and expressions (ScriptDom trees)
' into SQLite SQL, with the static types and base columns of what a query returns.

''' <summary>A column of a result or of a FROM source: name, T-SQL type, base table/column.</summary>
Public Class OutCol
    Public Name As String, Type As SqlType, Tbl As String, Col As String, Key As Boolean, NotNull As Boolean, Ident As Boolean
    Public Function Copy(Optional n As String = Nothing) As OutCol
        Dim c = CType(MemberwiseClone(), OutCol)
        If n IsNot Nothing Then c.Name = n
        Return c
    End Function
End Class

Public Class Src
    Public [Alias] As String, Table As String, Cols As List(Of OutCol)
End Class

Public Class Gen
    Public S As Session
    Public Params As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Public LiveVars As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Scopes As New List(Of List(Of Src))
    Private Cap As List(Of String), CapDepth As Integer
    Private ReadOnly Ctes As New Dictionary(Of String, List(Of OutCol))(StringComparer.OrdinalIgnoreCase)

    Public Sub New(s As Session)
        Me.S = s
    End Sub

    Public Shared Function Q(n As String) As String
        Return "`" & n.Replace("`", "``") & "`"
    End Function
    Private Shared Function Eq(a As String, b As String) As Boolean
        Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
    End Function
    Public Shared Function Lit(s As String) As String
        Return "'" & s.Replace("'", "''") & "'"
    End Function
    Private Shared Function Unsup(what As String) As SqlErr
        Return New SqlErr(40517, "Keyword or statement option '" & what & "' is not supported in this version of SQL Server.")
    End Function

    ''' <summary>A variable as a SQLite parameter (or read live while a SELECT assigns it).</summary>
    Public Function P(name As String) As String
        If LiveVars.Contains(name) Then Return "_s('getvar', " & Lit(name) & ")"
        If Not Params.ContainsKey(name) Then Params(name) = "@p" & Params.Count
        Return Params(name)
    End Function

    ''' <summary>The name a table goes by in the catalog and in SQLite.</summary>
    Public Shared Function TableName(o As SchemaObjectName) As String
        Dim b = o.BaseIdentifier.Value, sch = o.SchemaIdentifier?.Value?.ToLower, dbn = o.DatabaseIdentifier?.Value?.ToLower
        If dbn = "tempdb" AndAlso b.ToLower = "sysobjects" Then Return "tempdb_sysobjects"
        If sch = "sys" AndAlso b.ToLower.StartsWith("sys") Then Return b.ToLower
        If sch = "sys" Then Return "sys." & b.ToLower
        If sch = "information_schema" Then Return "INFORMATION_SCHEMA." & b.ToUpper
        Return b
    End Function

    Private Function Scope() As List(Of Src)
        Return Scopes(Scopes.Count - 1)
    End Function
    Public Sub Push()
        Scopes.Add(New List(Of Src))
    End Sub
    Public Sub Pop()
        Scopes.RemoveAt(Scopes.Count - 1)
    End Sub

    Public Function SrcOf(name As String, al As String) As Src
        Dim r As New Src With {.Alias = If(al, name), .Table = name}
        If Ctes.ContainsKey(name) Then r.Cols = Ctes(name) : Return r
        Dim t = S.FindTable(name)
        If t IsNot Nothing Then r.Cols = t.Cols.Select(Function(c) New OutCol With {.Name = c.Name, .Type = c.Type, .Tbl = t.Name, .Col = c.Name, .Key = t.IsKey(c.Name), .NotNull = Not c.Nullable, .Ident = c.Ident}).ToList
        Return r
    End Function

    Public Function ResolveCol(ids As IList(Of Identifier)) As OutCol
        Dim cn = ids(ids.Count - 1).Value, tq = If(ids.Count >= 2, ids(ids.Count - 2).Value, Nothing)
        For i = Scopes.Count - 1 To 0 Step -1
            For Each sc In Scopes(i)
                If tq IsNot Nothing AndAlso Not Eq(sc.Alias, tq) Then Continue For
                If sc.Cols Is Nothing Then Continue For
                Dim c = sc.Cols.FirstOrDefault(Function(x) Eq(x.Name, cn))
                If c IsNot Nothing Then Return c
            Next
        Next
        Return Nothing
    End Function

    ' ---------------------------------------------------------------- queries

    ''' <summary>A query expression; cols gets its output columns (Nothing when a * could not be expanded).</summary>
    Public Function Query(q As QueryExpression, ByRef cols As List(Of OutCol)) As String
        If TypeOf q Is QuerySpecification Then Return Spec(CType(q, QuerySpecification), cols)
        If TypeOf q Is QueryParenthesisExpression Then
            Dim pq = CType(q, QueryParenthesisExpression)
            Dim inner = Query(pq.QueryExpression, cols)
            If pq.OrderByClause Is Nothing And pq.OffsetClause Is Nothing Then Return inner
            Return "SELECT * FROM (" & inner & ")" & Order(pq.OrderByClause, True) & Offset(pq.OffsetClause, Nothing)
        End If
        Dim b = CType(q, BinaryQueryExpression), c2 As List(Of OutCol) = Nothing
        Dim l = Operand(b.FirstQueryExpression, cols), r = Operand(b.SecondQueryExpression, c2)
        If cols IsNot Nothing Then
            cols = cols.Select(Function(c) New OutCol With {.Name = c.Name, .Type = c.Type}).ToList
            If c2 IsNot Nothing AndAlso c2.Count = cols.Count Then
                For i = 0 To cols.Count - 1
                    If cols(i).Type Is Nothing Then cols(i).Type = c2(i).Type
                Next
            End If
        End If
        Dim op = {"UNION", "EXCEPT", "INTERSECT"}(CInt(b.BinaryQueryExpressionType)) & If(b.All, " ALL ", " ")
        Return l & " " & op & r & Order(b.OrderByClause, True) & Offset(b.OffsetClause, Nothing)
    End Function

    Private Function Operand(q As QueryExpression, ByRef cols As List(Of OutCol)) As String
        Dim s = Query(q, cols)
        Dim qs = TryCast(q, QuerySpecification)
        If TypeOf q Is QueryParenthesisExpression OrElse (qs IsNot Nothing AndAlso (qs.OrderByClause IsNot Nothing Or qs.TopRowFilter IsNot Nothing)) Then Return "SELECT * FROM (" & s & ")"
        Return s
    End Function

    Private Function Spec(qs As QuerySpecification, ByRef cols As List(Of OutCol)) As String
        ' FOR XML raises error 40517 here, whereas SQL Server accepts a FOR XML clause on a
        ' SELECT.
        If qs.ForClause IsNot Nothing Then Throw Unsup("FOR XML")
        ' GROUP BY ... WITH ROLLUP or WITH CUBE raises error 40517 here, whereas SQL Server
        ' computes those subtotal rows.
        If qs.GroupByClause IsNot Nothing AndAlso qs.GroupByClause.GroupByOption <> GroupByOption.None Then Throw Unsup("WITH " & qs.GroupByClause.GroupByOption.ToString.ToUpper)
        Push()
        Try
            Dim from = ""
            If qs.FromClause IsNot Nothing Then from = " FROM " & String.Join(", ", qs.FromClause.TableReferences.Select(Function(t) TableRef(t)))
            Dim parts As New List(Of String)
            cols = New List(Of OutCol)
            Dim known = True
            ' SELECT @v = ... ORDER BY: the assignments run over an ordered subquery of the columns they read.
            If qs.OrderByClause IsNot Nothing AndAlso qs.SelectElements.Any(Function(x) TypeOf x Is SelectSetVariable) Then Cap = New List(Of String) : CapDepth = Scopes.Count
            For Each el In qs.SelectElements
                If TypeOf el Is SelectScalarExpression Then
                    Dim se = CType(el, SelectScalarExpression), e = Expr(se.Expression)
                    Dim oc = ColOf(se.Expression)
                    If se.ColumnName IsNot Nothing Then
                        oc.Name = se.ColumnName.Value
                    ElseIf TypeOf se.Expression Is ColumnReferenceExpression Then
                        oc.Name = CType(se.Expression, ColumnReferenceExpression).MultiPartIdentifier.Identifiers.Last.Value
                    Else
                        oc.Name = ""
                    End If
                    cols.Add(oc)
                    parts.Add(e & If(oc.Name = "", "", " AS " & Q(oc.Name)))
                ElseIf TypeOf el Is SelectStarExpression Then
                    Dim st = CType(el, SelectStarExpression)
                    Dim srcs = Scope.Where(Function(x) st.Qualifier Is Nothing OrElse Eq(x.Alias, st.Qualifier.Identifiers.Last.Value)).ToList
                    If srcs.Count = 0 Then Throw New SqlErr(4104, "The multi-part identifier """ & String.Join(".", st.Qualifier.Identifiers.Select(Function(i) i.Value)) & """ could not be bound.")
                    For Each sc In srcs
                        If sc.Cols Is Nothing Then
                            known = False : parts.Add(Q(sc.Alias) & ".*")
                        Else
                            For Each c In sc.Cols
                                cols.Add(c.Copy) : parts.Add(Q(sc.Alias) & "." & Q(c.Name) & " AS " & Q(c.Name))
                            Next
                        End If
                    Next
                Else
                    Dim sv = CType(el, SelectSetVariable), n = sv.Variable.Name
                    Dim e = Expr(sv.Expression)
                    If sv.AssignmentKind <> AssignmentKind.Equals Then e = Compound(sv.AssignmentKind, "_s('getvar', " & Lit(n) & ")", e)
                    parts.Add("_s('setvar', " & Lit(n) & ", " & e & ")")
                    cols.Add(New OutCol With {.Name = ""})
                End If
            Next
            If Not known Then cols = Nothing
            Dim capd = Cap
            Cap = Nothing
            Dim sql = "SELECT " & If(qs.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "") & If(capd Is Nothing, String.Join(", ", parts), String.Join(", ", capd.Select(Function(c, i) c & " AS c" & i).DefaultIfEmpty("1 AS c0"))) & from
            If qs.WhereClause IsNot Nothing Then sql &= Where(qs.WhereClause)
            If qs.GroupByClause IsNot Nothing Then sql &= " GROUP BY " & String.Join(", ", qs.GroupByClause.GroupingSpecifications.Select(Function(g) Expr(CType(g, ExpressionGroupingSpecification).Expression)))
            If qs.HavingClause IsNot Nothing Then sql &= " HAVING " & Bool(qs.HavingClause.SearchCondition)
            sql &= Order(qs.OrderByClause, False)
            If capd IsNot Nothing Then Return "SELECT " & String.Join(", ", parts) & " FROM (" & sql & If(qs.TopRowFilter Is Nothing, " LIMIT -1", Offset(Nothing, qs.TopRowFilter)) & " OFFSET 0) AS __q"
            Return sql & Offset(qs.OffsetClause, qs.TopRowFilter)
        Finally
            Pop()
        End Try
    End Function

    Public Function Where(w As WhereClause) As String
        ' WHERE CURRENT OF raises error 40517 here, whereas SQL Server accepts it in UPDATE and
        ' DELETE against an open cursor.
        If w.Cursor IsNot Nothing Then Throw Unsup("WHERE CURRENT OF")
        Return " WHERE " & Bool(w.SearchCondition)
    End Function

    Private Function Order(o As OrderByClause, compound As Boolean) As String
        If o Is Nothing Then Return ""
        Return " ORDER BY " & String.Join(", ", o.OrderByElements.Select(Function(e)
                                                                             Dim c = TryCast(e.Expression, ColumnReferenceExpression)
                                                                             Dim s = If(compound AndAlso c IsNot Nothing, Q(c.MultiPartIdentifier.Identifiers.Last.Value), Expr(e.Expression))
                                                                             Return s & If(e.SortOrder = SortOrder.Descending, " DESC", "")
                                                                         End Function))
    End Function

    Private Function Offset(o As OffsetClause, t As TopRowFilter) As String
        If o IsNot Nothing Then Return " LIMIT " & If(o.FetchExpression Is Nothing, "-1", Expr(o.FetchExpression)) & " OFFSET " & Expr(o.OffsetExpression)
        If t Is Nothing Then Return ""
        If t.Percent Then
            If TypeOf t.Expression Is IntegerLiteral AndAlso CType(t.Expression, IntegerLiteral).Value = "100" Then Return ""
            ' TOP n PERCENT is rejected here unless n is the literal 100, which drops the limit
            ' altogether; SQL Server accepts any percentage from 0 to 100.
            Throw Unsup("TOP PERCENT")
        End If
        Return " LIMIT " & Expr(t.Expression)
    End Function

    Public Function TableRef(t As TableReference) As String
        Select Case True
            Case TypeOf t Is NamedTableReference
                Dim n = CType(t, NamedTableReference), name = TableName(n.SchemaObject), al = n.Alias?.Value
                Dim sc = SrcOf(name, If(al, n.SchemaObject.BaseIdentifier.Value))
                If sc.Cols Is Nothing AndAlso Not S.IsSystemName(name) Then Throw New SqlErr(208, "Invalid object name '" & name & "'.")
                Scope.Add(sc)
                Return Q(name) & " AS " & Q(sc.Alias)
            Case TypeOf t Is VariableTableReference
                Dim v = CType(t, VariableTableReference), name = S.TableVar(v.Variable.Name)
                Scope.Add(SrcOf(name, If(v.Alias?.Value, v.Variable.Name)))
                Return Q(name) & " AS " & Q(If(v.Alias?.Value, v.Variable.Name))
            Case TypeOf t Is QualifiedJoin
                Dim j = CType(t, QualifiedJoin)
                Dim l = TableRef(j.FirstTableReference), r = TableRef(j.SecondTableReference)
                Return l & " " & {"INNER", "LEFT OUTER", "RIGHT OUTER", "FULL OUTER"}(CInt(j.QualifiedJoinType)) & " JOIN " & r & " ON " & Bool(j.SearchCondition)
            Case TypeOf t Is UnqualifiedJoin
                Dim j = CType(t, UnqualifiedJoin)
                ' Only CROSS JOIN is translated; CROSS APPLY and OUTER APPLY raise error 40517
                ' here, whereas SQL Server supports both.
                If j.UnqualifiedJoinType <> UnqualifiedJoinType.CrossJoin Then Throw Unsup(j.UnqualifiedJoinType.ToString.ToUpper)
                Return TableRef(j.FirstTableReference) & " CROSS JOIN " & TableRef(j.SecondTableReference)
            Case TypeOf t Is JoinParenthesisTableReference
                Return "(" & TableRef(CType(t, JoinParenthesisTableReference).Join) & ")"
            Case TypeOf t Is QueryDerivedTable
                Dim d = CType(t, QueryDerivedTable), cols As List(Of OutCol) = Nothing
                Push()
                Dim inner As String
                Try
                    inner = Query(d.QueryExpression, cols)
                Finally
                    Pop()
                End Try
                If cols IsNot Nothing AndAlso d.Columns.Count = cols.Count Then
                    For i = 0 To cols.Count - 1 : cols(i) = cols(i).Copy(d.Columns(i).Value) : Next
                    inner = "WITH __d(" & String.Join(",", cols.Select(Function(c) Q(c.Name))) & ") AS (" & inner & ") SELECT * FROM __d"
                End If
                Scope.Add(New Src With {.Alias = d.Alias.Value, .Cols = cols})
                Return "(" & inner & ") AS " & Q(d.Alias.Value)
        End Select
        Throw Unsup(t.GetType.Name)
    End Function

    ''' <summary>WITH name AS (...): the CTE texts, their columns known to later references.</summary>
    Public Function With_(w As WithCtesAndXmlNamespaces) As String
        If w Is Nothing Then Return ""
        Dim parts As New List(Of String)
        For Each c In w.CommonTableExpressions
            Dim cols As List(Of OutCol) = Nothing
            Push()
            Dim s As String
            Try
                s = Query(c.QueryExpression, cols)
            Finally
                Pop()
            End Try
            If cols IsNot Nothing AndAlso c.Columns.Count = cols.Count Then cols = cols.Select(Function(x, i) x.Copy(c.Columns(i).Value)).ToList
            Ctes(c.ExpressionName.Value) = cols
            parts.Add(Q(c.ExpressionName.Value) & If(c.Columns.Count > 0, "(" & String.Join(",", c.Columns.Select(Function(x) Q(x.Value))) & ")", "") & " AS (" & s & ")")
        Next
        Return "WITH " & String.Join(", ", parts) & " "
    End Function

    ' ---------------------------------------------------------------- DML

    Public Function Insert(ins As InsertSpecification, td As TableDef, name As String) As String
        ' An OUTPUT or OUTPUT INTO clause raises error 40517 here, as it does for UPDATE and
        ' DELETE below, whereas SQL Server returns or stores the affected rows.
        If ins.OutputClause IsNot Nothing Or ins.OutputIntoClause IsNot Nothing Then Throw Unsup("OUTPUT")
        Dim cols = If(ins.Columns.Count > 0, ins.Columns.Select(Function(c) c.MultiPartIdentifier.Identifiers.Last.Value).ToList,
                      td.Cols.Where(Function(c) Not c.Ident).Select(Function(c) c.Name).ToList)
        For Each c In cols
            Dim cd = td.Col(c)
            If cd Is Nothing Then Throw New SqlErr(207, "Invalid column name '" & c & "'.")
            If cd.Ident AndAlso Not S.IdentityInsert.Contains(td.Name) Then Throw New SqlErr(544, "Cannot insert explicit value for identity column in table '" & td.Name & "' when IDENTITY_INSERT is set to OFF.")
        Next
        Dim head = "INSERT INTO " & Q(name) & " (" & String.Join(", ", cols.Select(Function(c) Q(c))) & ") "
        If TypeOf ins.InsertSource Is SelectInsertSource Then
            Dim qc As List(Of OutCol) = Nothing
            Return head & Query(CType(ins.InsertSource, SelectInsertSource).Select, qc)
        End If
        Dim v = CType(ins.InsertSource, ValuesInsertSource)
        If v.IsDefaultValues Then Return "INSERT INTO " & Q(name) & " DEFAULT VALUES"
        Push()
        Try
            Return head & "VALUES " & String.Join(", ", v.RowValues.Select(Function(r)
                                                                                ' Any mismatch in value count raises error 110 with
                                                                                ' the "fewer columns" text, whereas SQL Server
                                                                                ' raises 109 instead when the column list is longer
                                                                                ' than the values.
                                                                                If r.ColumnValues.Count <> cols.Count Then Throw New SqlErr(110, "There are fewer columns in the INSERT statement than values specified in the VALUES clause. The number of values in the VALUES clause must match the number of columns specified in the INSERT statement.")
                                                                                Return "(" & String.Join(", ", r.ColumnValues.Select(Function(e, i) Assign(td.Col(cols(i)), e))) & ")"
                                                                            End Function))
        Finally
            Pop()
        End Try
    End Function

    ''' <summary>A value stored into a column: bit and date columns get T-SQL's conversion.</summary>
    Private Function Assign(c As ColDef, e As ScalarExpression) As String
        If TypeOf e Is DefaultLiteral Then Return If(c.Dflt Is Nothing, "NULL", S.Translate(c.Dflt))
        Dim x = Expr(e)
        If c.Type.Name = "bit" Or c.Type.IsDate Or (c.Type.IsNum And TypeOf e Is StringLiteral) Then Return "_cv(" & Lit(c.Type.ToString) & ", " & x & ", NULL, NULL)"
        Return x
    End Function

    Public Function Update(u As UpdateSpecification, td As TableDef, name As String) As String
        If u.OutputClause IsNot Nothing Or u.OutputIntoClause IsNot Nothing Then Throw Unsup("OUTPUT")
        Dim target = CType(u.Target, NamedTableReference).SchemaObject.BaseIdentifier.Value
        Push()
        Try
            Dim sets As New List(Of String), vals As New List(Of String)
            If u.FromClause Is Nothing Then
                Scope.Add(SrcOf(name, target))
                For Each sc In u.SetClauses
                    Dim a = CType(sc, AssignmentSetClause)
                    ' Assigning a variable in an UPDATE's SET list raises error 40517 here, in
                    ' both branches, whereas SQL Server allows SET @v = ... there.
                    If a.Column Is Nothing Or a.Variable IsNot Nothing Then Throw Unsup("SET @variable in UPDATE")
                    Dim cn = a.Column.MultiPartIdentifier.Identifiers.Last.Value, cd = td.Col(cn)
                    If cd Is Nothing Then Throw New SqlErr(207, "Invalid column name '" & cn & "'.")
                    Dim e = Assign(cd, a.NewValue)
                    If a.AssignmentKind <> AssignmentKind.Equals Then e = Compound(a.AssignmentKind, Q(cn), e)
                    sets.Add(Q(cn) & " = " & e)
                Next
                Return "UPDATE " & Q(name) & " SET " & String.Join(", ", sets) & If(u.WhereClause Is Nothing, "", Where(u.WhereClause))
            End If
            Dim from = String.Join(", ", u.FromClause.TableReferences.Select(Function(t) TableRef(t)))
            Dim rid = RowIdOf(target, name, from)
            For Each sc In u.SetClauses
                Dim a = CType(sc, AssignmentSetClause)
                If a.Column Is Nothing Or a.Variable IsNot Nothing Then Throw Unsup("SET @variable in UPDATE")
                Dim cn = a.Column.MultiPartIdentifier.Identifiers.Last.Value, cd = td.Col(cn)
                If cd Is Nothing Then Throw New SqlErr(207, "Invalid column name '" & cn & "'.")
                Dim e = Assign(cd, a.NewValue)
                If a.AssignmentKind <> AssignmentKind.Equals Then e = Compound(a.AssignmentKind, rid.Replace(".rowid", ".") & Q(cn), e)
                vals.Add(e & " AS v" & vals.Count) : sets.Add(Q(cn) & " = __u.v" & sets.Count)
            Next
            Return "UPDATE " & Q(name) & " SET " & String.Join(", ", sets) & " FROM (SELECT " & rid & " AS __rid, " & String.Join(", ", vals) &
                " FROM " & from & If(u.WhereClause Is Nothing, "", Where(u.WhereClause)) & ") AS __u WHERE " & Q(name) & ".rowid = __u.__rid"
        Finally
            Pop()
        End Try
    End Function

    ''' <summary>The rowid of the UPDATE/DELETE target inside its FROM clause (added to the FROM when absent).</summary>
    Private Function RowIdOf(target As String, name As String, ByRef from As String) As String
        Dim sc = Scope.FirstOrDefault(Function(x) Eq(x.Alias, target))
        If sc Is Nothing Then
            Scope.Add(SrcOf(name, target))
            from = Q(name) & ", " & from
            Return Q(target) & ".rowid"
        End If
        Return Q(sc.Alias) & ".rowid"
    End Function

    Public Function Delete(d As DeleteSpecification, name As String) As String
        If d.OutputClause IsNot Nothing Or d.OutputIntoClause IsNot Nothing Then Throw Unsup("OUTPUT")
        Dim target = TryCast(d.Target, NamedTableReference)?.SchemaObject.BaseIdentifier.Value
        Push()
        Try
            If d.FromClause Is Nothing Then
                Scope.Add(SrcOf(name, target))
                Return "DELETE FROM " & Q(name) & If(d.WhereClause Is Nothing, "", Where(d.WhereClause))
            End If
            Dim from = String.Join(", ", d.FromClause.TableReferences.Select(Function(t) TableRef(t)))
            Dim rid = RowIdOf(If(target, name), name, from)
            Return "DELETE FROM " & Q(name) & " WHERE rowid IN (SELECT " & rid & " FROM " & from & If(d.WhereClause Is Nothing, "", Where(d.WhereClause)) & ")"
        Finally
            Pop()
        End Try
    End Function

    Private Function Compound(k As AssignmentKind, cur As String, e As String) As String
        Select Case k
            Case AssignmentKind.AddEquals : Return "_add(" & cur & ", " & e & ")"
            Case AssignmentKind.SubtractEquals : Return "(" & cur & " - " & e & ")"
            Case AssignmentKind.MultiplyEquals : Return "(" & cur & " * " & e & ")"
            Case AssignmentKind.DivideEquals : Return "(" & cur & " / " & e & ")"
            Case AssignmentKind.ModEquals : Return "(" & cur & " % " & e & ")"
            Case AssignmentKind.BitwiseAndEquals : Return "(" & cur & " & " & e & ")"
            Case AssignmentKind.BitwiseOrEquals : Return "(" & cur & " | " & e & ")"
        End Select
        Throw Unsup(k.ToString)
    End Function

    ' ---------------------------------------------------------------- expressions

    Public Function Bool(b As BooleanExpression) As String
        Select Case True
            Case TypeOf b Is BooleanComparisonExpression
                Dim c = CType(b, BooleanComparisonExpression)
                Dim op = {"=", ">", "<", ">=", "<=", "<>", "<>", ">=", "<="}
                If c.ComparisonType > BooleanComparisonType.NotGreaterThan Then Throw Unsup(c.ComparisonType.ToString)
                Dim t1 = TypeOfE(c.FirstExpression), t2 = TypeOfE(c.SecondExpression)
                ' Comparisons with a string operand always use SQLite's NOCASE, which folds only
                ' ASCII letters, whereas SQL Server follows the collation in effect, which may be
                ' case-sensitive or may fold other letters too.
                Dim ci = If((t1 IsNot Nothing AndAlso t1.IsStr) Or (t2 IsNot Nothing AndAlso t2.IsStr), " COLLATE NOCASE", "")
                Return "(" & Expr(c.FirstExpression) & " " & op(CInt(c.ComparisonType)) & " " & Expr(c.SecondExpression) & ci & ")"
            Case TypeOf b Is BooleanBinaryExpression
                Dim c = CType(b, BooleanBinaryExpression)
                Return "(" & Bool(c.FirstExpression) & If(c.BinaryExpressionType = BooleanBinaryExpressionType.And, " AND ", " OR ") & Bool(c.SecondExpression) & ")"
            Case TypeOf b Is BooleanNotExpression
                Return "(NOT " & Bool(CType(b, BooleanNotExpression).Expression) & ")"
            Case TypeOf b Is BooleanParenthesisExpression
                Return "(" & Bool(CType(b, BooleanParenthesisExpression).Expression) & ")"
            Case TypeOf b Is BooleanIsNullExpression
                Dim c = CType(b, BooleanIsNullExpression)
                Return "(" & Expr(c.Expression) & If(c.IsNot, " IS NOT NULL)", " IS NULL)")
            Case TypeOf b Is InPredicate
                Dim c = CType(b, InPredicate)
                Dim lst = If(c.Subquery IsNot Nothing, SubQ(c.Subquery.QueryExpression), String.Join(", ", c.Values.Select(Function(v) Expr(v))))
                Return "(" & Expr(c.Expression) & If(c.NotDefined, " NOT IN (", " IN (") & lst & "))"
            Case TypeOf b Is LikePredicate
                Dim c = CType(b, LikePredicate)
                Return "(" & Expr(c.FirstExpression) & If(c.NotDefined, " NOT LIKE ", " LIKE ") & Expr(c.SecondExpression) & If(c.EscapeExpression Is Nothing, "", " ESCAPE " & Expr(c.EscapeExpression)) & ")"
            Case TypeOf b Is BooleanTernaryExpression
                Dim c = CType(b, BooleanTernaryExpression)
                Return "(" & Expr(c.FirstExpression) & If(c.TernaryExpressionType = BooleanTernaryExpressionType.NotBetween, " NOT BETWEEN ", " BETWEEN ") & Expr(c.SecondExpression) & " AND " & Expr(c.ThirdExpression) & ")"
            Case TypeOf b Is ExistsPredicate
                Return "EXISTS (" & SubQ(CType(b, ExistsPredicate).Subquery.QueryExpression) & ")"
        End Select
        Throw Unsup(b.GetType.Name)
    End Function

    Private Function SubQ(q As QueryExpression) As String
        Dim c As List(Of OutCol) = Nothing
        Return Query(q, c)
    End Function

    Public Function Expr(e As ScalarExpression) As String
        Select Case True
            Case TypeOf e Is ColumnReferenceExpression
                Dim c = CType(e, ColumnReferenceExpression)
                If c.ColumnType = ColumnType.Wildcard Then Return "*"
                Dim ids = c.MultiPartIdentifier.Identifiers
                Dim r = If(ids.Count >= 2, Q(ids(ids.Count - 2).Value) & ".", "") & Q(ids(ids.Count - 1).Value)
                If Cap Is Nothing OrElse Scopes.Count <> CapDepth Then Return r
                If Not Cap.Contains(r) Then Cap.Add(r)
                Return "__q.c" & Cap.IndexOf(r)
            Case TypeOf e Is IntegerLiteral, TypeOf e Is NumericLiteral, TypeOf e Is RealLiteral
                Return CType(e, Literal).Value
            Case TypeOf e Is MoneyLiteral
                Return CType(e, Literal).Value.TrimStart("$"c)
            Case TypeOf e Is StringLiteral
                Return Lit(CType(e, StringLiteral).Value)
            Case TypeOf e Is NullLiteral
                Return "NULL"
            Case TypeOf e Is BinaryLiteral
                Dim v = CType(e, BinaryLiteral).Value.Substring(2)
                Return "X'" & If(v.Length Mod 2 = 1, "0", "") & v & "'"
            Case TypeOf e Is VariableReference
                Return P(CType(e, VariableReference).Name)
            Case TypeOf e Is GlobalVariableExpression
                Dim n = CType(e, GlobalVariableExpression).Name.ToLower
                ' @@VERSION and @@SERVERNAME give fixed strings here, whereas SQL Server reports
                ' the running instance.
                If n = "@@version" Then Return Lit("Microsoft SQL Server 2017 (stand-in over SQLite)")
                If n = "@@servername" Then Return Lit("SALARY")
                Return P(n)
            Case TypeOf e Is ParenthesisExpression
                Return "(" & Expr(CType(e, ParenthesisExpression).Expression) & ")"
            Case TypeOf e Is UnaryExpression
                Dim u = CType(e, UnaryExpression)
                Return "(" & {"+", "-", "~"}(CInt(u.UnaryExpressionType)) & " " & Expr(u.Expression) & ")"
            Case TypeOf e Is BinaryExpression
                Dim b = CType(e, BinaryExpression), l = Expr(b.FirstExpression), r = Expr(b.SecondExpression)
                Dim lt = TypeOfE(b.FirstExpression), rt = TypeOfE(b.SecondExpression)
                If lt IsNot Nothing AndAlso lt.IsDate AndAlso rt IsNot Nothing AndAlso rt.IsNum AndAlso b.BinaryExpressionType <= BinaryExpressionType.Subtract Then
                    Return "_f('dateadd', 'day', " & If(b.BinaryExpressionType = BinaryExpressionType.Subtract, "-(" & r & ")", r) & ", " & l & ")"
                End If
                Select Case b.BinaryExpressionType
                    Case BinaryExpressionType.Add
                        If lt IsNot Nothing AndAlso rt IsNot Nothing AndAlso lt.IsNum And rt.IsNum Then Return "(" & l & " + " & r & ")"
                        If lt IsNot Nothing AndAlso rt IsNot Nothing AndAlso lt.IsStr And rt.IsStr Then Return "(" & l & " || " & r & ")"
                        Return "_add(" & l & ", " & r & ")"
                    Case BinaryExpressionType.BitwiseXor : Return "_f('xor', " & l & ", " & r & ")"
                    Case BinaryExpressionType.Divide
                        If Not (TypeOf b.SecondExpression Is IntegerLiteral Or TypeOf b.SecondExpression Is NumericLiteral) OrElse Val(r) = 0 Then Return "_f('div', " & l & ", " & r & ")"
                    Case BinaryExpressionType.Concat : Return "(" & l & " || " & r & ")"
                End Select
                Dim ops = {"+", "-", "*", "/", "%", "&", "|"}
                If CInt(b.BinaryExpressionType) > 6 Then Throw Unsup(b.BinaryExpressionType.ToString)
                Return "(" & l & " " & ops(CInt(b.BinaryExpressionType)) & " " & r & ")"
            Case TypeOf e Is FunctionCall
                Return Func(CType(e, FunctionCall))
            Case TypeOf e Is LeftFunctionCall
                Dim a = CType(e, LeftFunctionCall).Parameters
                ' A negative length yields an empty string through max(..., 0), whereas SQL
                ' Server's LEFT raises an invalid length error.
                Return "substr(" & Expr(a(0)) & ", 1, max(" & Expr(a(1)) & ", 0))"
            Case TypeOf e Is RightFunctionCall
                Dim a = CType(e, RightFunctionCall).Parameters
                Return "_f('right', " & Expr(a(0)) & ", " & Expr(a(1)) & ")"
            Case TypeOf e Is CastCall
                Dim c = CType(e, CastCall)
                Return "_cv(" & Lit(SqlType.FromRef(c.DataType).ToString) & ", " & Expr(c.Parameter) & ", NULL, " & Lit(If(TypeOfE(c.Parameter)?.ToString, "")) & ")"
            Case TypeOf e Is ConvertCall
                Dim c = CType(e, ConvertCall)
                Return "_cv(" & Lit(SqlType.FromRef(c.DataType).ToString) & ", " & Expr(c.Parameter) & ", " & If(c.Style Is Nothing, "NULL", Expr(c.Style)) & ", " & Lit(If(TypeOfE(c.Parameter)?.ToString, "")) & ")"
            Case TypeOf e Is SearchedCaseExpression
                Dim c = CType(e, SearchedCaseExpression)
                Return "CASE" & String.Concat(c.WhenClauses.Select(Function(w) " WHEN " & Bool(w.WhenExpression) & " THEN " & Expr(w.ThenExpression))) &
                    If(c.ElseExpression Is Nothing, "", " ELSE " & Expr(c.ElseExpression)) & " END"
            Case TypeOf e Is SimpleCaseExpression
                Dim c = CType(e, SimpleCaseExpression)
                Return "CASE " & Expr(c.InputExpression) & String.Concat(c.WhenClauses.Select(Function(w) " WHEN " & Expr(w.WhenExpression) & " THEN " & Expr(w.ThenExpression))) &
                    If(c.ElseExpression Is Nothing, "", " ELSE " & Expr(c.ElseExpression)) & " END"
            Case TypeOf e Is IIfCall
                Dim c = CType(e, IIfCall)
                Return "CASE WHEN " & Bool(c.Predicate) & " THEN " & Expr(c.ThenExpression) & " ELSE " & Expr(c.ElseExpression) & " END"
            Case TypeOf e Is CoalesceExpression
                Return "coalesce(" & String.Join(", ", CType(e, CoalesceExpression).Expressions.Select(Function(x) Expr(x))) & ")"
            Case TypeOf e Is NullIfExpression
                Dim c = CType(e, NullIfExpression)
                Return "nullif(" & Expr(c.FirstExpression) & ", " & Expr(c.SecondExpression) & ")"
            Case TypeOf e Is ScalarSubquery
                Push()
                Try
                    Return "(" & SubQ(CType(e, ScalarSubquery).QueryExpression) & ")"
                Finally
                    Pop()
                End Try
            Case TypeOf e Is ParameterlessCall
                If CType(e, ParameterlessCall).ParameterlessCallType = ParameterlessCallType.CurrentTimestamp Then Return Now_
                ' CURRENT_USER, SESSION_USER, SYSTEM_USER and USER all give the fixed string 'dbo'
                ' here, whereas SQL Server returns the actual user or login name.
                Return Lit("dbo")
        End Select
        Throw Unsup(e.GetType.Name)
    End Function

    Private Const Now_ As String = "strftime('%Y-%m-%d %H:%M:%f', 'now', 'localtime')"

    Private Function Func(f As FunctionCall) As String
        Dim n = f.FunctionName.Value.ToLower
        Dim ps = f.Parameters
        If f.CallTarget IsNot Nothing OrElse S.IsUdf(n) Then
            Return "_s('udf', " & Lit(n) & String.Concat(ps.Select(Function(x) ", " & Expr(x))) & ")"
        End If
        Dim a = Function() String.Join(", ", ps.Select(Function(x) Expr(x)))
        Dim part = Function() Lit(If(TryCast(ps(0), ColumnReferenceExpression)?.MultiPartIdentifier.Identifiers(0).Value, If(TryCast(ps(0), Literal)?.Value, "")))
        If f.OverClause IsNot Nothing Then
            Dim o = f.OverClause
            Dim ov = If(o.Partitions.Count > 0, "PARTITION BY " & String.Join(", ", o.Partitions.Select(Function(x) Expr(x))), "") & Order(o.OrderByClause, False)
            Return n & "(" & a() & ") OVER (" & ov.Trim & ")"
        End If
        Select Case n
            Case "count", "count_big"
                Return "count(" & If(f.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "") & a() & ")"
            Case "sum", "min", "max", "avg"
                Return n & "(" & If(f.UniqueRowFilter = UniqueRowFilter.Distinct, "DISTINCT ", "") & a() & ")"
            ' SQLite's ifnull returns the replacement value unchanged, whereas SQL Server's ISNULL
            ' converts it to the first argument's type, so a longer replacement string is
            ' truncated there but not here.
            Case "isnull" : Return "ifnull(" & a() & ")"
            ' SQLite's substr counts a negative start from the end of the string, so
            ' SUBSTRING('abc', -1, 3) gives 'c' here but 'a' in SQL Server, which treats positions
            ' before the start as empty.
            Case "substring" : Return "substr(" & a() & ")"
            Case "upper", "lower", "ltrim", "rtrim", "trim", "unicode", "char", "nchar"
                ' SQLite's char takes Unicode code points, so CHAR(300) gives a character here,
                ' whereas SQL Server's CHAR returns NULL for codes outside 0 to 255.
                Return If(n = "nchar", "char", n) & "(" & a() & ")"
            ' SQLite's length counts characters for text, so DATALENGTH(N'abc') gives 3 here,
            ' whereas SQL Server gives 6 bytes.
            Case "datalength" : Return "length(" & a() & ")"
            Case "ascii" : Return "unicode(" & a() & ")"
            Case "concat" : Return "(" & String.Join(" || ", ps.Select(Function(x) "ifnull(" & Expr(x) & ", '')")) & ")"
            ' GETUTCDATE gives local time here, like GETDATE, whereas SQL Server returns UTC;
            ' SYSDATETIME also stops at milliseconds here, whereas SQL Server gives 100-nanosecond
            ' precision.
            Case "getdate", "sysdatetime", "getutcdate", "current_timestamp" : Return Now_
            Case "scope_identity" : Return P("@@identity")
            Case "datepart", "datename", "dateadd", "datediff"
                Return "_f(" & Lit(n) & ", " & part() & String.Concat(ps.Skip(1).Select(Function(x) ", " & Expr(x))) & ")"
            Case "right", "charindex", "len", "replicate", "space", "reverse", "stuff", "isnumeric", "newid", "str", "round", "floor", "ceiling",
                 "power", "sqrt", "sign", "abs", "year", "month", "day", "replace"
                Return "_f(" & Lit(n) & If(ps.Count > 0, ", " & a(), "") & ")"
            Case "object_id", "object_name", "objectproperty", "db_id", "db_name", "type_name", "type_id", "col_length", "ident_current", "user_name",
                 "suser_sname", "suser_name", "host_name", "app_name", "error_message", "error_number", "error_severity", "error_state", "is_member",
                 "schema_name", "columnproperty", "object_definition", "is_srvrolemember", "has_dbaccess"
                Return "_s(" & Lit(n) & If(ps.Count > 0, ", " & a(), "") & ")"
        End Select
        ' Built-in functions not named in the cases above raise error 195 here, even where SQL
        ' Server defines them.
        Throw New SqlErr(195, "'" & f.FunctionName.Value & "' is not a recognized built-in function name.")
    End Function

    ' ---------------------------------------------------------------- static types

    Public Function ColOf(e As ScalarExpression) As OutCol
        If TypeOf e Is ColumnReferenceExpression Then
            Dim cr = CType(e, ColumnReferenceExpression)
            Dim c = If(cr.ColumnType = ColumnType.Wildcard, Nothing, ResolveCol(cr.MultiPartIdentifier.Identifiers))
            Return If(c Is Nothing, New OutCol, c.Copy)
        End If
        Return New OutCol With {.Type = TypeOfE(e)}
    End Function

    Private Shared ReadOnly NumRank As String() = {"bit", "tinyint", "smallint", "int", "bigint", "smallmoney", "money", "decimal", "numeric", "real", "float"}
    Private Shared Function Wider(a As SqlType, b As SqlType) As SqlType
        If a Is Nothing Then Return b
        If b Is Nothing Then Return a
        If a.IsStr And b.IsStr Then Return If(a.Len = -1 Or (b.Len <> -1 And a.Len >= b.Len), a, b)
        If a.IsNum And b.IsNum Then Return If(Array.IndexOf(NumRank, a.Name) >= Array.IndexOf(NumRank, b.Name), a, b)
        If a.IsStr Then Return b
        Return a
    End Function

    Public Function TypeOfE(e As ScalarExpression) As SqlType
        Select Case True
            Case TypeOf e Is ColumnReferenceExpression
                Return ColOf(e).Type
            Case TypeOf e Is IntegerLiteral
                ' Integer literals beyond the int range are typed bigint here, whereas SQL Server
                ' types such constants as decimal.
                Return SqlType.Parse(If(Math.Abs(Val(CType(e, Literal).Value)) > Integer.MaxValue, "bigint", "int"))
            Case TypeOf e Is NumericLiteral : Return SqlType.Parse("decimal")
            Case TypeOf e Is RealLiteral : Return SqlType.Parse("float")
            Case TypeOf e Is MoneyLiteral : Return SqlType.Parse("money")
            Case TypeOf e Is StringLiteral : Return SqlType.Parse(If(CType(e, StringLiteral).IsNational, "nvarchar", "varchar") & "(" & Math.Max(1, CType(e, StringLiteral).Value.Length) & ")")
            Case TypeOf e Is BinaryLiteral : Return SqlType.Parse("varbinary(max)")
            Case TypeOf e Is VariableReference : Return S.VarType(CType(e, VariableReference).Name)
            Case TypeOf e Is GlobalVariableExpression
                Return SqlType.Parse(If(CType(e, GlobalVariableExpression).Name.ToLower.EndsWith("version") Or CType(e, GlobalVariableExpression).Name.ToLower.EndsWith("name"), "nvarchar(256)", If(CType(e, GlobalVariableExpression).Name.ToLower = "@@identity", "bigint", "int")))
            Case TypeOf e Is ParenthesisExpression : Return TypeOfE(CType(e, ParenthesisExpression).Expression)
            Case TypeOf e Is UnaryExpression : Return TypeOfE(CType(e, UnaryExpression).Expression)
            Case TypeOf e Is BinaryExpression
                Dim b = CType(e, BinaryExpression), l = TypeOfE(b.FirstExpression), r = TypeOfE(b.SecondExpression)
                If b.BinaryExpressionType = BinaryExpressionType.Add AndAlso l IsNot Nothing AndAlso r IsNot Nothing AndAlso l.IsStr And r.IsStr Then
                    ' Adding two strings always yields varchar here, even when both sides are
                    ' nvarchar, whereas SQL Server yields nvarchar.
                    Return SqlType.Parse("varchar(" & If(l.Len = -1 Or r.Len = -1 Or l.Len + r.Len > 8000, "max", (l.Len + r.Len).ToString) & ")")
                End If
                If l Is Nothing Or r Is Nothing Then Return Nothing
                Return Wider(If(l.IsStr, Nothing, l), If(r.IsStr, Nothing, r))
            Case TypeOf e Is CastCall : Return SqlType.FromRef(CType(e, CastCall).DataType)
            Case TypeOf e Is ConvertCall : Return SqlType.FromRef(CType(e, ConvertCall).DataType)
            ' LEFT and RIGHT are always typed varchar(8000) here, whereas SQL Server returns
            ' nvarchar for nvarchar input.
            Case TypeOf e Is LeftFunctionCall, TypeOf e Is RightFunctionCall : Return SqlType.Parse("varchar(8000)")
            Case TypeOf e Is SearchedCaseExpression
                Dim c = CType(e, SearchedCaseExpression), t As SqlType = Nothing
                For Each w In c.WhenClauses : t = Wider(t, TypeOfE(w.ThenExpression)) : Next
                Return If(c.ElseExpression Is Nothing, t, Wider(t, TypeOfE(c.ElseExpression)))
            Case TypeOf e Is SimpleCaseExpression
                Dim c = CType(e, SimpleCaseExpression), t As SqlType = Nothing
                For Each w In c.WhenClauses : t = Wider(t, TypeOfE(w.ThenExpression)) : Next
                Return If(c.ElseExpression Is Nothing, t, Wider(t, TypeOfE(c.ElseExpression)))
            Case TypeOf e Is IIfCall : Return Wider(TypeOfE(CType(e, IIfCall).ThenExpression), TypeOfE(CType(e, IIfCall).ElseExpression))
            Case TypeOf e Is CoalesceExpression
                ' COALESCE takes the type of its first typeable argument here, whereas SQL Server
                ' uses the argument type of highest precedence, so COALESCE(1, 2.5) is int here
                ' but decimal there.
                Return CType(e, CoalesceExpression).Expressions.Select(Function(x) TypeOfE(x)).FirstOrDefault(Function(x) x IsNot Nothing)
            Case TypeOf e Is NullIfExpression : Return TypeOfE(CType(e, NullIfExpression).FirstExpression)
            Case TypeOf e Is ScalarSubquery
                Dim c As List(Of OutCol) = Nothing
                Push()
                Try
                    Query(CType(e, ScalarSubquery).QueryExpression, c)
                Finally
                    Pop()
                End Try
                Return If(c IsNot Nothing AndAlso c.Count > 0, c(0).Type, Nothing)
            Case TypeOf e Is ParameterlessCall
                Return SqlType.Parse(If(CType(e, ParameterlessCall).ParameterlessCallType = ParameterlessCallType.CurrentTimestamp, "datetime", "nvarchar(128)"))
            Case TypeOf e Is FunctionCall
                Dim f = CType(e, FunctionCall), n = f.FunctionName.Value.ToLower
                Dim a0 = If(f.Parameters.Count > 0, TypeOfE(f.Parameters(0)), Nothing)
                If f.CallTarget IsNot Nothing OrElse S.IsUdf(n) Then Return S.UdfType(n)
                Select Case n
                    Case "count", "len", "charindex", "datalength", "datediff", "datepart", "year", "month", "day", "row_number", "rank", "dense_rank", "ntile",
                         "object_id", "db_id", "isnumeric", "col_length", "objectproperty", "unicode", "ascii", "error_number", "type_id", "columnproperty"
                        Return SqlType.Parse("int")
                    ' SCOPE_IDENTITY and IDENT_CURRENT are typed bigint here, as @@IDENTITY is
                    ' above, whereas SQL Server returns numeric(38,0) for all three.
                    Case "count_big", "scope_identity", "ident_current" : Return SqlType.Parse("bigint")
                    Case "sum", "min", "max", "avg", "abs", "round", "floor", "ceiling", "sign"
                        ' These functions take their first argument's type here, whereas SQL
                        ' Server widens some of them, so SUM or AVG of a smallint gives int there.
                        Return a0
                    Case "isnull" : Return If(a0, If(f.Parameters.Count > 1, TypeOfE(f.Parameters(1)), Nothing))
                    ' DATEADD and SYSDATETIME are always typed datetime here, whereas SQL Server's
                    ' DATEADD keeps its date argument's type and SYSDATETIME returns datetime2.
                    Case "getdate", "sysdatetime", "getutcdate", "dateadd" : Return SqlType.Parse("datetime")
                    ' POWER is always typed float here, whereas SQL Server's POWER returns the
                    ' type of its first argument, so POWER(2, 3) is int there.
                    Case "power", "sqrt" : Return SqlType.Parse("float")
                    Case "substring", "ltrim", "rtrim", "trim", "upper", "lower", "replace", "stuff", "reverse"
                        Return If(a0 IsNot Nothing AndAlso a0.IsStr, a0, SqlType.Parse("varchar(8000)"))
                    Case "replicate", "space", "str", "concat" : Return SqlType.Parse("varchar(8000)")
                    Case "newid", "db_name", "object_name", "type_name", "user_name", "suser_sname", "suser_name", "host_name", "app_name", "error_message",
                         "datename", "char", "nchar", "schema_name", "object_definition"
                        ' NEWID is typed nvarchar(4000) here, whereas SQL Server returns
                        ' uniqueidentifier.
                        Return SqlType.Parse("nvarchar(4000)")
                End Select
        End Select
        Return Nothing
    End Function
End Class
