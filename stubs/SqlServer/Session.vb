' Stand-in for Microsoft SQL Server: one client session and the interpreter of the procedural part
' of T-SQL (variables, IF/WHILE, cursors, EXEC, procedures, functions, transactions).
Imports System.Text.RegularExpressions

Public Class VarSlot
    Public Type As SqlType, Value As Object = DBNull.Value, Table As String
End Class

''' <summary>The variables of a batch, procedure or function call, and where its results go.</summary>
Public Class Frame
    Public Vars As New Dictionary(Of String, VarSlot)(StringComparer.OrdinalIgnoreCase)
    Public Sink As Sink, InProc As Boolean, Ret As Object = DBNull.Value, HasRet As Boolean, Temps As New List(Of String)
End Class

Public MustInherit Class Sink
    Public MustOverride Sub Rows(cols As List(Of OutCol), data As List(Of Object()), inProc As Boolean)
    Public MustOverride Sub Done(count As Long, counted As Boolean, inProc As Boolean)
    Public MustOverride Sub Info(msg As String)
End Class

''' <summary>Collects the rows of INSERT ... EXEC.</summary>
Public Class CaptureSink
    Inherits Sink
    Public Data As New List(Of Object())
    Public Overrides Sub Rows(cols As List(Of OutCol), data As List(Of Object()), inProc As Boolean)
        Me.Data.AddRange(data)
    End Sub
    Public Overrides Sub Done(count As Long, counted As Boolean, inProc As Boolean)
    End Sub
    Public Overrides Sub Info(msg As String)
    End Sub
End Class

Public Class Arg
    Public Name As String, Value As Object, Output As Boolean, Target As String, Type As SqlType
End Class

Public Class Cursor
    Public Stmt As SelectStatement, Rows As List(Of Object()), Cols As List(Of OutCol), Pos As Integer = -1
End Class

Public Enum Flow
    Normal
    Break
    [Continue]
    [Return]
End Enum

Public Class Compiled
    Public Sql As String, G As Gen, Cols As List(Of OutCol), Ver As Integer
End Class

Partial Public Class Session
    <ThreadStatic> Public Shared Current As Session
    Public Shared ReadOnly Live As New Dictionary(Of Integer, Session)
    Public Conn As SqliteConnection, D As Db, DbGen As Integer
    Public Cat As New Catalog
    Public Temps As New Dictionary(Of String, TableDef)(StringComparer.OrdinalIgnoreCase)
    Public Cursors As New Dictionary(Of String, Cursor)(StringComparer.OrdinalIgnoreCase)
    Public IdentityInsert As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Savepoints As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Public Identity As Object = DBNull.Value, RowCount As Long, FetchStatus As Long = -1, TranCount As Integer, Spid As Integer
    Public NoCount, FmtOnly, Browse As Boolean
    Public Pending As Exception, LastErr As SqlErr
    Public Client As TdsConn
    Private Cur As Frame
    Private SchemaVer, TvCount As Integer
    Private ReadOnly Mods As New Dictionary(Of String, TSqlStatement)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly Cache As New Dictionary(Of TSqlFragment, Compiled)

    ' ---------------------------------------------------------------- connection and catalog

    Public Sub OpenDb(name As String)
        Close()
        D = Db.Get(name) : DbGen = D.Generation
        Conn = New SqliteConnection("Data Source=" & D.Path & ";Version=3;")
        Conn.Open()
        Exec("PRAGMA busy_timeout=10000; PRAGMA legacy_alter_table=ON; " & Db.MetaSql & Catalog.SysViews)
        Temps.Clear() : Cat.Version = -1 : Savepoints.Clear()
        CheckCat()
    End Sub

    ''' <summary>Closes the file; an open transaction is dropped and its hold on the database released.</summary>
    Public Sub Close()
        If TranCount > 0 Then TranCount = 0 : Threading.Monitor.Exit(D)
        If Conn IsNot Nothing Then Conn.Close() : Conn.Dispose() : Conn = Nothing
    End Sub

    ''' <summary>Pooled connection reused: back to the login state.</summary>
    Public Sub Reset(db As String)
        OpenDb(db)
        Cursors.Clear() : IdentityInsert.Clear() : NoCount = False : FmtOnly = False : Browse = False
    End Sub

    Public Sub BeginRequest()
        Current = Me
        Pending = Nothing : Cache.Clear()
        If D.Generation <> DbGen Then OpenDb(D.Name)
        CheckCat()
    End Sub

    Public Sub CheckCat()
        Dim v = CLng(Scalar("PRAGMA user_version"))
        If v <> Cat.Version Then Cat.Load(Conn) : Cat.Version = v : Mods.Clear() : SchemaVer += 1
    End Sub

    Public Sub Bump()
        Exec("PRAGMA user_version = " & (CLng(Scalar("PRAGMA user_version")) + 1))
        CheckCat()
    End Sub

    Public Shared Function IsTemp(n As String) As Boolean
        Return (n.StartsWith("#") AndAlso Not n.StartsWith("##")) OrElse n.StartsWith("@")
    End Function

    Public Function FindTable(n As String) As TableDef
        Dim t As TableDef = Nothing
        If IsTemp(n) Then Temps.TryGetValue(n, t) Else Cat.Tables.TryGetValue(n, t)
        Return t
    End Function

    Public Function IsSystemName(n As String) As Boolean
        Return n.StartsWith("sys") OrElse n.StartsWith("INFORMATION_SCHEMA.") OrElse n = "tempdb_sysobjects" OrElse n.StartsWith("sqlite_")
    End Function

    Public Function IsUdf(n As String) As Boolean
        Dim k As String = Nothing
        Return Cat.Mods.TryGetValue(n, k) AndAlso k = "FN"
    End Function

    Public Function UdfType(n As String) As SqlType
        Dim f = TryCast(GetModule(n), FunctionStatementBody)
        Dim r = TryCast(f?.ReturnType, ScalarFunctionReturnType)
        Return If(r Is Nothing, Nothing, SqlType.FromRef(r.DataType))
    End Function

    Public Function VarType(n As String) As SqlType
        Dim v As VarSlot = Nothing
        If Cur IsNot Nothing AndAlso Cur.Vars.TryGetValue(n, v) Then Return v.Type
        Return Nothing
    End Function

    Public Function TableVar(n As String) As String
        Dim v As VarSlot = Nothing
        If Cur Is Nothing OrElse Not Cur.Vars.TryGetValue(n, v) OrElse v.Table Is Nothing Then Throw New SqlErr(1087, "Must declare the table variable """ & n & """.")
        Return v.Table
    End Function

    ''' <summary>The kind of the object of that name (U, V, P, FN, PK, F, UQ, C, D), or Nothing.</summary>
    Public Function ObjKind(n As String) As String
        If IsTemp(n) Then Return If(Temps.ContainsKey(n), "U", Nothing)
        Dim t As TableDef = Nothing, k As String = Nothing
        If Cat.Tables.TryGetValue(n, t) Then Return t.Kind
        If Cat.Mods.TryGetValue(n, k) Then Return k
        k = TryCast(Scalar("SELECT CASE kind WHEN 'FK' THEN 'F' ELSE kind END FROM __cons WHERE name = @n UNION ALL SELECT 'D' FROM __cols WHERE dfname = @n", "@n", n), String)
        Return k
    End Function

    ''' <summary>OBJECT_ID: the name may be bracketed and prefixed by database and schema.</summary>
    Private Function ObjectId(name As String, Optional kind As String = Nothing) As Object
        Dim parts = name.Split("."c).Select(Function(p) p.Trim.Trim("["c, "]"c, """"c)).ToArray
        Dim n = parts.Last
        If parts.Length = 3 AndAlso parts(0).ToLower = "tempdb" AndAlso Not IsTemp(n) AndAlso Not n.StartsWith("##") Then Return DBNull.Value
        Dim k = ObjKind(n)
        If k Is Nothing OrElse (kind IsNot Nothing AndAlso Not String.Equals(k.Trim, kind.Trim, StringComparison.OrdinalIgnoreCase)) Then Return DBNull.Value
        Return Catalog.ObjId(n)
    End Function

    Private Function ObjName(id As Object) As String
        If IsNull(id) Then Return Nothing
        Dim names = Cat.Tables.Keys.Concat(Cat.Mods.Keys).Concat(Temps.Keys).ToList
        Using cmd As New SqliteCommand("SELECT name FROM __cons UNION SELECT dfname FROM __cols WHERE dfname IS NOT NULL", Conn), r = cmd.ExecuteReader
            While r.Read : names.Add(r.GetString(0)) : End While
        End Using
        Return names.FirstOrDefault(Function(x) Catalog.ObjId(x) = CLng(ToNum(id)))
    End Function

    Private Shared Function TypeLen(t As SqlType) As Long
        Select Case t.Name
            Case "tinyint", "bit" : Return 1
            Case "smallint" : Return 2
            Case "int", "real", "smallmoney", "smalldatetime" : Return 4
            Case "bigint", "float", "money", "datetime" : Return 8
            Case "decimal", "numeric" : Return 9
            Case "uniqueidentifier", "text", "ntext", "image" : Return 16
        End Select
        If t.Len = -1 Then Return -1
        Return If(t.Name.StartsWith("n"), 2, 1) * Math.Max(t.Len, 1)
    End Function

    ''' <summary>Functions that SQLite calls back: _s('name', args...).</summary>
    Public Function SessionFn(n As String, a() As Object) As Object
        Dim a0 = If(a.Length > 0, a(0), Nothing)
        Select Case n
            Case "getvar" : Return GetVar(CStr(a0))
            Case "setvar" : SetVar(CStr(a0), a(1)) : Return a(1)
            Case "udf" : Return CallUdf(CStr(a0), a.Skip(1).ToArray)
            Case "objid" : Return If(IsNull(a0), DBNull.Value, CObj(Catalog.ObjId(CStr(a0))))
            ' TYPE_ID gives 0 for a name missing from SqlType.Ids; SQL Server gives NULL for a
            ' type that does not exist.
            Case "typeid", "type_id" : Return If(IsNull(a0), DBNull.Value, CObj(CLng(If(SqlType.Ids.ContainsKey(SqlType.Parse(CStr(a0)).Name), SqlType.Ids(SqlType.Parse(CStr(a0)).Name), 0))))
            Case "typelen" : Return TypeLen(SqlType.Parse(CStr(a0)))
            Case "typename" : Return SqlType.Parse(CStr(a0)).Name
            Case "type_name" : Return If(IsNull(a0), DBNull.Value, CObj(SqlType.Ids.FirstOrDefault(Function(kv) kv.Value = CLng(ToNum(a0))).Key))
            Case "object_id" : Return If(IsNull(a0), DBNull.Value, ObjectId(ToText(a0), If(a.Length > 1, ToText(a(1)), Nothing)))
            Case "object_name" : Return If(ObjName(a0), CObj(DBNull.Value))
            Case "objectproperty"
                Dim k = ObjKind(If(ObjName(a0), "")), p = ToText(a(1)).ToLower
                If k Is Nothing Then Return DBNull.Value
                ' A property name matched by none of these tests gives 0 here; SQL Server's
                ' OBJECTPROPERTY gives NULL for a property name it does not know.
                Dim m = (p = "isview" And k = "V") Or (p = "isprocedure" And k = "P") Or ((p = "isusertable" Or p = "istable") And k = "U") Or
                        (p = "isscalarfunction" And k = "FN") Or (p = "istablefunction" And (k = "TF" Or k = "IF")) Or (p = "isinlinefunction" And k = "IF") Or
                        (p = "isprimarykey" And k = "PK") Or (p = "isforeignkey" And k = "F") Or (p = "isdefaultcnst" And k = "D") Or (p = "isconstraint" And k.Length = 1 And k <> "U" And k <> "V" And k <> "P")
                Return If(m, 1L, 0L)
            Case "db_id" : Return Db.Id(If(a.Length = 0 OrElse IsNull(a0), D.Name, ToText(a0)))
            ' DB_NAME ignores its argument and always names the current database; SQL Server gives
            ' the name of the database whose id is passed.
            Case "db_name" : Return D.Name
            Case "dbnames" : Return "[" & String.Join(",", {"master", "tempdb"}.Concat(IO.Directory.GetFiles(Db.Folder, "*.db").Select(Function(f) IO.Path.GetFileNameWithoutExtension(f))).Select(Function(x) """" & x & """")) & "]"
            Case "spid" : Return CLng(Spid)
            Case "procs"
                SyncLock Live
                    Return "[" & String.Join(",", Live.Values.Where(Function(x) x.D IsNot Nothing).Select(Function(x) "[" & x.Spid & "," & ToText(Db.Id(x.D.Name)) & "]")) & "]"
                End SyncLock
            Case "col_length"
                Dim t = FindTable(ToText(a0)), c = t?.Col(ToText(a(1)))
                Return If(c Is Nothing, DBNull.Value, CObj(TypeLen(c.Type)))
            Case "ident_current" : Return If(Scalar("SELECT seq FROM sqlite_sequence WHERE name = @n", "@n", ToText(a0)), CObj(DBNull.Value))
            ' USER_NAME and SCHEMA_NAME ignore any id argument and always give dbo; SQL Server
            ' looks up the user or schema with that id.
            Case "user_name", "schema_name" : Return "dbo"
            ' SUSER_SNAME and SUSER_NAME always give sa; SQL Server gives the login of the session
            ' or of the sid passed.
            Case "suser_sname", "suser_name" : Return "sa"
            ' HOST_NAME gives the name of the machine this stub runs on; SQL Server gives the
            ' workstation name the client sent at login.
            Case "host_name" : Return Environment.MachineName
            ' APP_NAME is fixed; SQL Server gives the application name the client sent in its
            ' login packet.
            Case "app_name" : Return "Core .Net SqlClient Data Provider"
            Case "error_message" : Return If(LastErr?.Message, CObj(DBNull.Value))
            Case "error_number" : Return If(LastErr Is Nothing, DBNull.Value, CObj(CLng(LastErr.Number)))
            Case "error_severity" : Return If(LastErr Is Nothing, DBNull.Value, CObj(CLng(LastErr.Severity)))
            Case "error_state" : Return If(LastErr Is Nothing, DBNull.Value, CObj(CLng(LastErr.State)))
            ' IS_MEMBER, IS_SRVROLEMEMBER and HAS_DBACCESS always give 1 here, whatever role or
            ' database is named; SQL Server checks the actual membership or access.
            Case "is_member", "is_srvrolemember", "has_dbaccess" : Return 1L
            ' COLUMNPROPERTY always gives 0, for any property and even for a missing column; SQL
            ' Server gives the real property value, or NULL for a column or property it does not
            ' know.
            Case "columnproperty" : Return 0L
            Case "object_definition" : Return If(Scalar("SELECT def FROM __objs WHERE name = @n", "@n", ObjName(a0)), CObj(DBNull.Value))
        End Select
        Throw New SqlErr(195, "'" & n & "' is not a recognized built-in function name.")
    End Function

    ' ---------------------------------------------------------------- SQLite access

    Public Function Exec(sql As String, ParamArray kv() As Object) As Integer
        Using c = Cmd(sql, kv)
            Try
                Return c.ExecuteNonQuery
            Catch ex As SqliteException
                Throw MapErr(ex, sql)
            End Try
        End Using
    End Function

    Public Function Scalar(sql As String, ParamArray kv() As Object) As Object
        Using c = Cmd(sql, kv)
            Dim r = c.ExecuteScalar
            Return If(IsNull(r), Nothing, r)
        End Using
    End Function

    Private Function Cmd(sql As String, kv() As Object) As SqliteCommand
        Dim c As New SqliteCommand(sql, Conn)
        For i = 0 To kv.Length - 1 Step 2
            c.Parameters.AddWithValue(CStr(kv(i)), ToSqlite(kv(i + 1)))
        Next
        Return c
    End Function

    Private Function Cmd(c As Compiled) As SqliteCommand
        Dim r As New SqliteCommand(c.Sql, Conn)
        For Each kv In c.G.Params
            r.Parameters.AddWithValue(kv.Value, ToSqlite(GetVar(kv.Key)))
        Next
        Return r
    End Function

    Private Sub CheckPending()
        If Pending Is Nothing Then Return
        Dim p = Pending : Pending = Nothing
        If TypeOf p Is SqlErr Then Throw p
        Throw New SqlErr(50000, p.Message)
    End Sub

    Public Shared ReadOnly Trace As Boolean = Environment.GetEnvironmentVariable("SQLSERVER_TRACE") IsNot Nothing

    Public Function MapErr(ex As SqliteException, Optional sql As String = Nothing) As SqlErr
        If Trace Then Console.Error.WriteLine("SQLite: " & ex.Message.Replace(vbLf, " ") & " IN: " & sql)
        Dim m = ex.Message.Replace(vbCr, "").Split(ChrW(10)).Last.Trim.Replace("__new_", ""), x As Match
        x = Regex.Match(m, "no such table: (?:\w+\.)?(.+)$")
        If x.Success Then Return New SqlErr(208, "Invalid object name '" & x.Groups(1).Value & "'.")
        x = Regex.Match(m, "no such column: (.+)$")
        If x.Success Then Return New SqlErr(207, "Invalid column name '" & x.Groups(1).Value.Split("."c).Last & "'.")
        x = Regex.Match(m, "UNIQUE constraint failed: ([^.]+)\.([^, ]+)")
        If x.Success Then
            Dim t = FindTable(x.Groups(1).Value)
            Dim k = t?.Cons.FirstOrDefault(Function(c) (c.Kind = "PK" Or c.Kind = "UQ") AndAlso c.Cols.Any(Function(cc) String.Equals(cc, x.Groups(2).Value, StringComparison.OrdinalIgnoreCase)))
            Return New SqlErr(2627, "Violation of " & If(k?.Kind = "UQ", "UNIQUE KEY", "PRIMARY KEY") & " constraint '" & If(k?.Name, "PK_" & x.Groups(1).Value) & "'. Cannot insert duplicate key in object 'dbo." & x.Groups(1).Value & "'.", 14)
        End If
        x = Regex.Match(m, "NOT NULL constraint failed: ([^.]+)\.(.+)$")
        If x.Success Then Return New SqlErr(515, "Cannot insert the value NULL into column '" & x.Groups(2).Value & "', table '" & D.Name & ".dbo." & x.Groups(1).Value & "'; column does not allow nulls. INSERT fails.")
        x = Regex.Match(m, "cannot modify (.+) because it is a view")
        If x.Success Then Return New SqlErr(4405, "View or function '" & x.Groups(1).Value & "' is not updatable because the modification affects multiple base tables.")
        x = Regex.Match(m, "(?:table|view|index) `?(.+?)`? already exists")
        If x.Success Then Return New SqlErr(2714, "There is already an object named '" & x.Groups(1).Value & "' in the database.")
        Return New SqlErr(50000, m)
    End Function

    ''' <summary>Translates once per request (loops and cursors reuse it).</summary>
    Private Function Compile(key As TSqlFragment, build As Func(Of Gen, Compiled, String)) As Compiled
        Dim c As Compiled = Nothing
        If Cache.TryGetValue(key, c) AndAlso c.Ver = SchemaVer Then Return c
        c = New Compiled With {.G = New Gen(Me), .Ver = SchemaVer}
        c.Sql = build(c.G, c)
        Cache(key) = c
        Return c
    End Function

    Private Function RunQuery(c As Compiled, ByRef cols As List(Of OutCol)) As List(Of Object())
        Dim rows As New List(Of Object())
        Using cm = Cmd(c)
            Try
                Using r = cm.ExecuteReader
                    Dim n = r.FieldCount
                    cols = If(c.Cols IsNot Nothing AndAlso c.Cols.Count = n, c.Cols.Select(Function(x) x.Copy).ToList,
                              Enumerable.Range(0, n).Select(Function(i) New OutCol With {.Name = r.GetName(i)}).ToList)
                    While r.Read
                        Dim row(n - 1) As Object
                        For i = 0 To n - 1 : row(i) = ToSqlite(r.GetValue(i)) : Next
                        rows.Add(row)
                    End While
                End Using
            Catch ex As SqliteException
                Throw MapErr(ex, c.Sql)
            End Try
        End Using
        CheckPending()
        Return rows
    End Function

    Private Function NonQuery(c As Compiled) As Integer
        Using cm = Cmd(c)
            Try
                Dim n = cm.ExecuteNonQuery
                CheckPending()
                Return n
            Catch ex As SqliteException
                Throw MapErr(ex, c.Sql)
            End Try
        End Using
    End Function

    Public Function Eval(e As ScalarExpression, f As Frame) As Object
        Cur = f
        If TypeOf e Is VariableReference Then Return GetVar(CType(e, VariableReference).Name)
        If TypeOf e Is StringLiteral Then Return CType(e, StringLiteral).Value
        If TypeOf e Is IntegerLiteral Then Return CLng(CType(e, IntegerLiteral).Value)
        If TypeOf e Is NullLiteral Then Return DBNull.Value
        Dim c = Compile(e, Function(g, x) "SELECT " & g.Expr(e))
        Dim cols As List(Of OutCol) = Nothing, rows = RunQuery(c, cols)
        Return If(rows.Count = 0, DBNull.Value, rows(0)(0))
    End Function

    Public Function Test(b As BooleanExpression, f As Frame) As Boolean
        Cur = f
        Dim c = Compile(b, Function(g, x) "SELECT CASE WHEN " & g.Bool(b) & " THEN 1 ELSE 0 END")
        Dim cols As List(Of OutCol) = Nothing
        Return CLng(RunQuery(c, cols)(0)(0)) = 1
    End Function

    Public Function Translate(exprText As String) As String
        Dim errs As IList(Of ParseError) = Nothing
        Dim e = New TSql160Parser(True).ParseExpression(New StringReader(exprText), errs)
        If errs.Count > 0 Then Throw New SqlErr(102, errs(0).Message)
        Return New Gen(Me).Expr(e)
    End Function

    ' ---------------------------------------------------------------- variables

    Public Function GetVar(n As String) As Object
        Select Case n.ToLower
            Case "@@identity" : Return Identity
            Case "@@rowcount" : Return RowCount
            Case "@@fetch_status" : Return FetchStatus
            Case "@@trancount" : Return CLng(TranCount)
            Case "@@spid" : Return CLng(Spid)
            ' @@ERROR, @@PROCID, @@OPTIONS and @@NESTLEVEL are always 0 in this stub; SQL Server
            ' gives the last statement's error number, the current module's id, the SET options
            ' bitmask and the procedure nesting depth.
            Case "@@error", "@@procid", "@@options", "@@nestlevel" : Return 0L
            Case "@@language" : Return "us_english"
            ' @@LANGUAGE and @@DATEFIRST are fixed values here, because SET LANGUAGE and SET
            ' DATEFIRST fall into the ignored SET commands below; in SQL Server they follow those
            ' SET statements.
            Case "@@datefirst" : Return 7L
        End Select
        Dim v As VarSlot = Nothing
        If Cur IsNot Nothing AndAlso Cur.Vars.TryGetValue(n, v) Then Return v.Value
        Throw New SqlErr(137, "Must declare the scalar variable """ & n & """.")
    End Function

    Public Sub SetVar(n As String, value As Object)
        Dim v As VarSlot = Nothing
        If Cur Is Nothing OrElse Not Cur.Vars.TryGetValue(n, v) Then Throw New SqlErr(137, "Must declare the scalar variable """ & n & """.")
        v.Value = If(v.Type Is Nothing, If(value, DBNull.Value), Cv(v.Type, value))
    End Sub

    Private Shared Function DeclType(d As DataTypeReference) As SqlType
        Dim t = SqlType.FromRef(d)
        If t.IsStr AndAlso t.Len = 0 AndAlso Not (t.Name.EndsWith("text") Or t.Name = "xml") Then t.Len = 1
        Return t
    End Function

    ' ---------------------------------------------------------------- batches and statements

    Public Shared Function Parse(text As String) As TSqlScript
        Dim errs As IList(Of ParseError) = Nothing
        Dim f = New TSql160Parser(True).Parse(New StringReader(text), errs)
        If errs.Count > 0 Then
            Dim m = errs(0).Message
            Throw New SqlErr(If(m.Contains("keyword"), 156, 102), If(m.StartsWith("Incorrect syntax"), m, "Incorrect syntax: " & m), 15)
        End If
        Return CType(f, TSqlScript)
    End Function

    Public Sub RunBatchText(text As String, f As Frame)
        For Each b In Parse(text).Batches
            RunList(b.Statements, f)
        Next
    End Sub

    Public Function RunList(l As IList(Of TSqlStatement), f As Frame) As Flow
        If l Is Nothing Then Return Flow.Normal
        For Each st In l
            Dim r = RunStmt(st, f)
            If r <> Flow.Normal Then Return r
        Next
        Return Flow.Normal
    End Function

    Private Function RunStmt(st As TSqlStatement, f As Frame) As Flow
        Cur = f
        If FmtOnly AndAlso Not (TypeOf st Is SelectStatement Or TypeOf st Is PredicateSetStatement) Then Return Flow.Normal
        Select Case True
            Case TypeOf st Is SelectStatement : DoSelect(CType(st, SelectStatement), f)
            Case TypeOf st Is InsertStatement : DoInsert(CType(st, InsertStatement), f)
            Case TypeOf st Is UpdateStatement : DoUpdate(CType(st, UpdateStatement), f)
            Case TypeOf st Is DeleteStatement : DoDelete(CType(st, DeleteStatement), f)
            Case TypeOf st Is DeclareVariableStatement
                For Each dv In CType(st, DeclareVariableStatement).Declarations
                    f.Vars(dv.VariableName.Value) = New VarSlot With {.Type = DeclType(dv.DataType)}
                    If dv.Value IsNot Nothing Then SetVar(dv.VariableName.Value, Eval(dv.Value, f))
                Next
            Case TypeOf st Is DeclareTableVariableStatement
                Dim b = CType(st, DeclareTableVariableStatement).Body
                TvCount += 1
                Dim name = b.VariableName.Value & "#" & TvCount
                Dim td As New TableDef With {.Name = name, .Temp = True}
                For Each cd In b.Definition.ColumnDefinitions : AddCol(td, cd) : Next
                For Each k In b.Definition.TableConstraints : AddCon(td, k) : Next
                MakeTable(td)
                f.Vars(b.VariableName.Value) = New VarSlot With {.Table = name}
                If Not f.Temps.Contains(name) Then f.Temps.Add(name)
            Case TypeOf st Is SetVariableStatement
                Dim sv = CType(st, SetVariableStatement)
                If sv.Expression Is Nothing Then Throw Unsup("SET @cursor")
                Dim v = Eval(sv.Expression, f)
                Select Case sv.AssignmentKind
                    Case AssignmentKind.Equals
                    Case AssignmentKind.AddEquals : v = Values.Add(GetVar(sv.Variable.Name), v)
                    Case Else
                        Dim a = ToNum(GetVar(sv.Variable.Name)), b = ToNum(v)
                        If a Is Nothing Or b Is Nothing Then v = DBNull.Value Else v = If(sv.AssignmentKind = AssignmentKind.SubtractEquals, CDbl(a) - CDbl(b), If(sv.AssignmentKind = AssignmentKind.MultiplyEquals, CDbl(a) * CDbl(b), CDbl(a) / CDbl(b)))
                End Select
                SetVar(sv.Variable.Name, v)
            Case TypeOf st Is IfStatement
                Dim i = CType(st, IfStatement)
                If Test(i.Predicate, f) Then Return RunStmt(i.ThenStatement, f)
                If i.ElseStatement IsNot Nothing Then Return RunStmt(i.ElseStatement, f)
            Case TypeOf st Is WhileStatement
                Dim w = CType(st, WhileStatement)
                While Test(w.Predicate, f)
                    Dim r = RunStmt(w.Statement, f)
                    If r = Flow.Break Then Exit While
                    If r = Flow.Return Then Return r
                End While
            Case TypeOf st Is BeginEndBlockStatement : Return RunList(CType(st, BeginEndBlockStatement).StatementList.Statements, f)
            Case TypeOf st Is BreakStatement : Return Flow.Break
            Case TypeOf st Is ContinueStatement : Return Flow.Continue
            Case TypeOf st Is ReturnStatement
                Dim e = CType(st, ReturnStatement).Expression
                f.Ret = If(e Is Nothing, DBNull.Value, Eval(e, f)) : f.HasRet = True
                Return Flow.Return
            Case TypeOf st Is PrintStatement
                Dim v = Eval(CType(st, PrintStatement).Expression, f)
                f.Sink?.Info(If(ToText(v), ""))
            Case TypeOf st Is ExecuteStatement : DoExec(CType(st, ExecuteStatement).ExecuteSpecification, f)
            Case TypeOf st Is PredicateSetStatement
                Dim p = CType(st, PredicateSetStatement)
                If p.Options.HasFlag(SetOptions.NoCount) Then NoCount = p.IsOn
                If p.Options.HasFlag(SetOptions.FmtOnly) Then FmtOnly = p.IsOn
                If p.Options.HasFlag(SetOptions.NoBrowsetable) Then Browse = p.IsOn
            Case TypeOf st Is SetIdentityInsertStatement
                Dim s = CType(st, SetIdentityInsertStatement), n = Gen.TableName(s.Table)
                If s.IsOn Then IdentityInsert.Add(n) Else IdentityInsert.Remove(n)
            ' SET TRANSACTION ISOLATION LEVEL, SET ROWCOUNT, the other SET ON/OFF options and
            ' general SET commands are accepted and do nothing here; in SQL Server they change the
            ' session, for example SET ROWCOUNT caps the rows a statement returns or changes.
            Case TypeOf st Is SetTransactionIsolationLevelStatement, TypeOf st Is SetOnOffStatement, TypeOf st Is SetRowCountStatement,
                 TypeOf st Is SetCommandStatement
            Case TypeOf st Is KillStatement
                Dim k = CLng(ToNum(Eval(CType(st, KillStatement).Parameter, f))), o As Session = Nothing
                If k = Spid Then Throw New SqlErr(6104, "Cannot use KILL to kill your own process.")
                SyncLock Live : Live.TryGetValue(CInt(k), o) : End SyncLock
                If o Is Nothing Then Throw New SqlErr(6106, "Process ID " & k & " is not an active process ID.")
                o.Client.Kill()
            Case TypeOf st Is BeginTransactionStatement : BeginTran()
            Case TypeOf st Is CommitTransactionStatement : CommitTran()
            Case TypeOf st Is RollbackTransactionStatement : RollbackTran(CType(st, RollbackTransactionStatement).Name?.Value)
            Case TypeOf st Is SaveTransactionStatement : Savepoint(CType(st, SaveTransactionStatement).Name.Value)
            Case TypeOf st Is DeclareCursorStatement
                Dim dc = CType(st, DeclareCursorStatement)
                ' The cursor's options are dropped, so every cursor here can scroll and keeps its
                ' rows as fixed at OPEN; in SQL Server a cursor declared without SCROLL is
                ' forward-only, and FETCH PRIOR, FIRST, LAST, ABSOLUTE and RELATIVE fail on it.
                Cursors(dc.Name.Value) = New Cursor With {.Stmt = dc.CursorDefinition.Select}
            Case TypeOf st Is OpenCursorStatement
                Dim c = GetCursor(CType(st, OpenCursorStatement).Cursor)
                Dim q = Compile(c.Stmt, Function(g, x) g.With_(c.Stmt.WithCtesAndXmlNamespaces) & g.Query(c.Stmt.QueryExpression, x.Cols))
                c.Rows = RunQuery(q, c.Cols) : c.Pos = -1
            Case TypeOf st Is FetchCursorStatement : Fetch(CType(st, FetchCursorStatement), f)
            Case TypeOf st Is CloseCursorStatement : GetCursor(CType(st, CloseCursorStatement).Cursor).Rows = Nothing
            Case TypeOf st Is DeallocateCursorStatement : GetCursor(CType(st, DeallocateCursorStatement).Cursor) : Cursors.Remove(CursorName(CType(st, DeallocateCursorStatement).Cursor))
            Case TypeOf st Is TryCatchStatement
                Dim tc = CType(st, TryCatchStatement)
                Try
                    Return RunList(tc.TryStatements.Statements, f)
                Catch ex As SqlErr
                    LastErr = ex
                    Return RunList(tc.CatchStatements.Statements, f)
                End Try
            Case TypeOf st Is RaiseErrorStatement
                Dim r = CType(st, RaiseErrorStatement)
                ' The first RAISERROR argument is always used as message text, and the error
                ' raised is number 50000; in SQL Server an integer first argument names a message
                ' in sys.messages and becomes the error number.
                Dim m = ToText(Eval(r.FirstParameter, f)), sev = CInt(ToNum(Eval(r.SecondParameter, f)))
                For Each p In r.OptionalParameters
                    ' Each placeholder is replaced by the argument's plain text, so width,
                    ' precision and flags such as %5d or %-10s are dropped; SQL Server formats the
                    ' argument by them.
                    Dim x = Regex.Match(m, "%[-+ 0#]*\d*(?:\.\d+)?[dislux]")
                    If x.Success Then m = m.Substring(0, x.Index) & ToText(Eval(p, f)) & m.Substring(x.Index + x.Length)
                Next
                ' Severities above 18 are raised as 18 here, and no check is made for WITH LOG;
                ' SQL Server keeps the given severity, and severities of 19 and above need WITH
                ' LOG.
                If sev <= 10 Then f.Sink?.Info(m) Else Throw New SqlErr(50000, m, CByte(Math.Min(sev, 18)))
            Case TypeOf st Is ThrowStatement
                Dim t = CType(st, ThrowStatement)
                ' A THROW with no arguments rethrows the last caught error even outside a CATCH
                ' block; SQL Server rejects an argument-less THROW that is not inside a CATCH
                ' block.
                If t.ErrorNumber Is Nothing Then Throw If(LastErr, New SqlErr(50000, "THROW"))
                Throw New SqlErr(CInt(ToNum(Eval(t.ErrorNumber, f))), ToText(Eval(t.Message, f)))
            Case TypeOf st Is UseStatement
                Dim n = CType(st, UseStatement).DatabaseName.Value
                If Not Db.Exists(n) Then Throw New SqlErr(911, "Database '" & n & "' does not exist. Make sure that the name is entered correctly.")
                Dim old = D.Name
                OpenDb(n)
                Client?.EnvDb(n, old)
            Case Else
                If Not RunDdl(st, f) Then Throw Unsup(Regex.Replace(st.GetType.Name.Replace("Statement", ""), "([a-z])([A-Z])", "$1 $2").ToUpper)
        End Select
        Return Flow.Normal
    End Function

    Public Shared Function Unsup(what As String) As SqlErr
        Return New SqlErr(40517, "Keyword or statement option '" & what & "' is not supported in this version of SQL Server.")
    End Function

    ' ---------------------------------------------------------------- DML

    Private Sub DoSelect(st As SelectStatement, f As Frame)
        If st.Into IsNot Nothing Then SelectInto(st, f) : Return
        Dim qs = TryCast(st.QueryExpression, QuerySpecification)
        Dim sets = If(qs Is Nothing, New List(Of SelectSetVariable), qs.SelectElements.OfType(Of SelectSetVariable).ToList)
        Dim c = Compile(st, Function(g, x)
                                For Each v In sets : g.LiveVars.Add(v.Variable.Name) : Next
                                Return g.With_(st.WithCtesAndXmlNamespaces) & g.Query(st.QueryExpression, x.Cols)
                            End Function)
        Dim cols As List(Of OutCol) = Nothing
        If FmtOnly AndAlso sets.Count = 0 Then
            c = New Compiled With {.Sql = "SELECT * FROM (" & c.Sql & ") LIMIT 0", .G = c.G, .Cols = c.Cols}
        End If
        Dim rows = RunQuery(c, cols)
        RowCount = rows.Count
        If sets.Count > 0 Then Return
        If f.Sink Is Nothing Then Throw New SqlErr(444, "Select statements included within a function cannot return data to a client.")
        f.Sink.Rows(cols, rows, f.InProc)
        f.Sink.Done(rows.Count, Not NoCount, f.InProc)
    End Sub

    Private Sub SelectInto(st As SelectStatement, f As Frame)
        Dim name = Gen.TableName(st.Into)
        If ObjKind(name) IsNot Nothing Then Throw New SqlErr(2714, "There is already an object named '" & name & "' in the database.")
        Dim c = Compile(st, Function(g, x) g.With_(st.WithCtesAndXmlNamespaces) & g.Query(st.QueryExpression, x.Cols))
        Dim cols As List(Of OutCol) = Nothing, rows = RunQuery(c, cols)
        Dim td As New TableDef With {.Name = name, .Temp = IsTemp(name)}
        For i = 0 To cols.Count - 1
            If cols(i).Name = "" Then Throw New SqlErr(1038, "An object or column name is missing or empty. For SELECT INTO statements, verify each column has a name.")
            td.Cols.Add(New ColDef With {.Name = cols(i).Name, .Type = If(cols(i).Type, Infer(rows, i))})
        Next
        MakeTable(td)
        InsertRows(name, td.Cols.Select(Function(x) x.Name).ToList, rows)
        RowCount = rows.Count
        f.Sink?.Done(rows.Count, Not NoCount, f.InProc)
    End Sub

    Private Sub InsertRows(name As String, cols As List(Of String), rows As List(Of Object()))
        Dim sql = "INSERT INTO " & Gen.Q(name) & " (" & String.Join(", ", cols.Select(Function(x) Gen.Q(x))) & ") VALUES (" & String.Join(", ", cols.Select(Function(x, i) "@c" & i)) & ")"
        For Each r In rows
            Exec(sql, cols.SelectMany(Function(x, i) {CObj("@c" & i), r(i)}).ToArray)
        Next
    End Sub

    ''' <summary>The T-SQL type of a result column known only by its values.</summary>
    Public Shared Function Infer(rows As List(Of Object()), i As Integer) As SqlType
        Dim hasL = False, hasD = False, hasS = False, hasB = False, big = False, maxS = 1
        For Each r In rows
            Dim v = r(i)
            If TypeOf v Is Long Then hasL = True : big = big Or Math.Abs(CLng(v)) > Integer.MaxValue
            If TypeOf v Is Double Then hasD = True
            If TypeOf v Is String Then hasS = True : maxS = Math.Max(maxS, CStr(v).Length)
            If TypeOf v Is Byte() Then hasB = True
        Next
        ' Types come from the values alone. A column that is empty or all NULL becomes
        ' nvarchar(4000), and a mix of strings and numbers becomes nvarchar. SQL Server's SELECT
        ' INTO takes each column's type from its expression instead.
        If hasS Or (Not hasL And Not hasD And Not hasB) Then Return SqlType.Parse("nvarchar(" & If(maxS > 4000, "max", "4000") & ")")
        If hasB Then Return SqlType.Parse("varbinary(max)")
        If hasD Then Return SqlType.Parse("float")
        Return SqlType.Parse(If(big, "bigint", "int"))
    End Function

    ''' <summary>The table an UPDATE/DELETE target names: an alias from its FROM, or the table itself.</summary>
    Private Function TargetName(t As TableReference, from As FromClause) As String
        If TypeOf t Is VariableTableReference Then Return TableVar(CType(t, VariableTableReference).Variable.Name)
        Dim n = CType(t, NamedTableReference).SchemaObject
        If from IsNot Nothing AndAlso n.SchemaIdentifier Is Nothing Then
            Dim found = FindAlias(from.TableReferences, n.BaseIdentifier.Value)
            If found IsNot Nothing Then Return found
        End If
        Return Gen.TableName(n)
    End Function

    Private Function FindAlias(refs As IEnumerable(Of TableReference), al As String) As String
        For Each r In refs
            If TypeOf r Is NamedTableReference AndAlso String.Equals(CType(r, NamedTableReference).Alias?.Value, al, StringComparison.OrdinalIgnoreCase) Then Return Gen.TableName(CType(r, NamedTableReference).SchemaObject)
            If TypeOf r Is VariableTableReference AndAlso String.Equals(CType(r, VariableTableReference).Alias?.Value, al, StringComparison.OrdinalIgnoreCase) Then Return TableVar(CType(r, VariableTableReference).Variable.Name)
            If TypeOf r Is JoinTableReference Then
                Dim j = CType(r, JoinTableReference)
                Dim x = FindAlias({j.FirstTableReference, j.SecondTableReference}, al)
                If x IsNot Nothing Then Return x
            End If
            If TypeOf r Is JoinParenthesisTableReference Then
                Dim x = FindAlias({CType(r, JoinParenthesisTableReference).Join}, al)
                If x IsNot Nothing Then Return x
            End If
        Next
        Return Nothing
    End Function

    Private Function Target(name As String) As TableDef
        Dim td = FindTable(name)
        If td Is Nothing Then Throw New SqlErr(208, "Invalid object name '" & name & "'.")
        Return td
    End Function

    Private Sub Dml(n As Integer, f As Frame)
        RowCount = n
        f.Sink?.Done(n, Not NoCount, f.InProc)
    End Sub

    Private Sub DoInsert(st As InsertStatement, f As Frame)
        Dim ins = st.InsertSpecification
        Dim name = TargetName(ins.Target, Nothing), td = Target(name), n As Integer
        If TypeOf ins.InsertSource Is ExecuteInsertSource Then
            Dim cs As New CaptureSink, sub_ As New Frame With {.Sink = cs, .Vars = f.Vars, .InProc = True}
            DoExec(CType(ins.InsertSource, ExecuteInsertSource).Execute, sub_)
            Cur = f
            Dim cols = If(ins.Columns.Count > 0, ins.Columns.Select(Function(c) c.MultiPartIdentifier.Identifiers.Last.Value).ToList, td.Cols.Where(Function(c) Not c.Ident).Select(Function(c) c.Name).ToList)
            InsertRows(name, cols, cs.Data)
            n = cs.Data.Count
        Else
            Dim c = Compile(st, Function(g, x) g.With_(st.WithCtesAndXmlNamespaces) & g.Insert(ins, td, name))
            n = NonQuery(c)
        End If
        If n > 0 AndAlso td.Cols.Any(Function(x) x.Ident) Then Identity = Scalar("SELECT last_insert_rowid()")
        Dml(n, f)
    End Sub

    Private Sub DoUpdate(st As UpdateStatement, f As Frame)
        Dim u = st.UpdateSpecification
        Dim name = TargetName(u.Target, u.FromClause), td = Target(name)
        Dim c = Compile(st, Function(g, x) g.With_(st.WithCtesAndXmlNamespaces) & g.Update(u, td, name))
        Dml(NonQuery(c), f)
    End Sub

    Private Sub DoDelete(st As DeleteStatement, f As Frame)
        Dim d = st.DeleteSpecification
        Dim name = TargetName(d.Target, d.FromClause)
        Target(name)
        Dim c = Compile(st, Function(g, x) g.With_(st.WithCtesAndXmlNamespaces) & g.Delete(d, name))
        Dml(NonQuery(c), f)
    End Sub

    ' ---------------------------------------------------------------- cursors

    Private Function CursorName(c As CursorId) As String
        Return If(c.Name.Identifier?.Value, ToText(Eval(c.Name.ValueExpression, Cur)))
    End Function

    Private Function GetCursor(c As CursorId) As Cursor
        Dim r As Cursor = Nothing
        If Not Cursors.TryGetValue(CursorName(c), r) Then Throw New SqlErr(16916, "A cursor with the name '" & CursorName(c) & "' does not exist.")
        Return r
    End Function

    Private Sub Fetch(st As FetchCursorStatement, f As Frame)
        Dim c = GetCursor(st.Cursor)
        If c.Rows Is Nothing Then Throw New SqlErr(16917, "Cursor is not open.")
        Dim n = c.Rows.Count, k = If(st.FetchType?.RowOffset Is Nothing, 0, CInt(ToNum(Eval(st.FetchType.RowOffset, f))))
        Select Case If(st.FetchType Is Nothing, FetchOrientation.Next, st.FetchType.Orientation)
            Case FetchOrientation.First : c.Pos = 0
            Case FetchOrientation.Last : c.Pos = n - 1
            Case FetchOrientation.Prior : c.Pos = Math.Max(c.Pos - 1, -1)
            Case FetchOrientation.Absolute : c.Pos = If(k >= 0, k - 1, n + k)
            Case FetchOrientation.Relative : c.Pos += k
            Case Else : c.Pos = Math.Min(c.Pos + 1, n)
        End Select
        If c.Pos < 0 Or c.Pos >= n Then FetchStatus = -1 : Return
        FetchStatus = 0
        Dim row = c.Rows(c.Pos)
        If st.IntoVariables.Count = 0 Then
            f.Sink?.Rows(c.Cols, New List(Of Object()) From {row}, f.InProc)
            f.Sink?.Done(1, Not NoCount, f.InProc)
            Return
        End If
        For i = 0 To st.IntoVariables.Count - 1
            SetVar(st.IntoVariables(i).Name, row(i))
        Next
    End Sub

    ' ---------------------------------------------------------------- transactions

    Public Sub BeginTran()
        ' The first BEGIN TRAN takes a monitor on the shared Db object, and CommitTran,
        ' RollbackTran or Close releases it. So while one session holds a transaction, any other
        ' session's BEGIN TRAN on that database blocks. SQL Server lets transactions run side by
        ' side under row and page locks.
        If TranCount = 0 Then Exec("BEGIN") : Threading.Monitor.Enter(D) : Client?.EnvTran(8)
        TranCount += 1
    End Sub

    Public Sub CommitTran()
        If TranCount = 0 Then Throw New SqlErr(3902, "The COMMIT TRANSACTION request has no corresponding BEGIN TRANSACTION.")
        TranCount -= 1
        If TranCount = 0 Then Exec("COMMIT") : Savepoints.Clear() : Threading.Monitor.Exit(D) : Client?.EnvTran(9)
    End Sub

    Public Sub RollbackTran(Optional sp As String = Nothing)
        ' A name that is not a known savepoint rolls back the whole transaction here, whatever the
        ' name; SQL Server rejects a name that matches neither a savepoint nor the outermost
        ' transaction.
        If sp IsNot Nothing AndAlso Savepoints.Contains(sp) Then
            Exec("ROLLBACK TO " & Gen.Q(sp))
        Else
            If TranCount = 0 Then Throw New SqlErr(3903, "The ROLLBACK TRANSACTION request has no corresponding BEGIN TRANSACTION.")
            Exec("ROLLBACK") : TranCount = 0 : Savepoints.Clear() : Threading.Monitor.Exit(D) : Client?.EnvTran(10)
        End If
        For Each t In Temps.Keys.ToList
            If Scalar("SELECT 1 FROM sqlite_temp_master WHERE name = @n", "@n", t) Is Nothing Then Temps.Remove(t)
        Next
        Cat.Version = -1 : CheckCat()
    End Sub

    Public Sub Savepoint(name As String)
        If TranCount = 0 Then Throw New SqlErr(628, "Cannot issue SAVE TRANSACTION when there is no active transaction.")
        Exec("SAVEPOINT " & Gen.Q(name)) : Savepoints.Add(name)
    End Sub

    ' ---------------------------------------------------------------- EXEC, procedures, functions

    Private Sub DoExec(es As ExecuteSpecification, f As Frame)
        Dim ent = es.ExecutableEntity
        If TypeOf ent Is ExecutableStringList Then
            Dim sql = String.Concat(CType(ent, ExecutableStringList).Strings.Select(Function(x) ToText(Eval(x, f))))
            Dim nc = NoCount
            Try
                RunBatchText(sql, New Frame With {.Sink = f.Sink, .InProc = f.InProc})
            Finally
                Cur = f : NoCount = nc
            End Try
            Return
        End If
        Dim pr = CType(ent, ExecutableProcedureReference)
        Dim name = If(pr.ProcedureReference.ProcedureVariable IsNot Nothing, ToText(Eval(pr.ProcedureReference.ProcedureVariable, f)),
                      String.Join(".", pr.ProcedureReference.ProcedureReference.Name.Identifiers.Select(Function(x) x.Value)))
        Dim args As New List(Of Arg)
        For Each p In pr.Parameters
            Dim v As Object
            Dim cr = TryCast(p.ParameterValue, ColumnReferenceExpression)
            If cr IsNot Nothing AndAlso cr.MultiPartIdentifier.Identifiers.Count = 1 Then
                v = cr.MultiPartIdentifier.Identifiers(0).Value
            ElseIf TypeOf p.ParameterValue Is IdentifierLiteral Then
                v = CType(p.ParameterValue, IdentifierLiteral).Value
            ElseIf TypeOf p.ParameterValue Is DefaultLiteral Then
                Continue For
            Else
                v = Eval(p.ParameterValue, f)
            End If
            args.Add(New Arg With {.Name = p.Variable?.Name, .Value = v, .Output = p.IsOutput, .Target = TryCast(p.ParameterValue, VariableReference)?.Name})
        Next
        Dim ret = CallProc(name, args, f.Sink)
        Cur = f
        If es.Variable IsNot Nothing Then SetVar(es.Variable.Name, CLng(ret))
        For Each a In args.Where(Function(x) x.Output AndAlso x.Target IsNot Nothing)
            SetVar(a.Target, a.Value)
        Next
    End Sub

    Public Function GetModule(n As String) As TSqlStatement
        Dim st As TSqlStatement = Nothing
        If Mods.TryGetValue(n, st) Then Return st
        Dim def = TryCast(Scalar("SELECT def FROM __objs WHERE name = @n AND kind NOT IN ('U', 'V')", "@n", n), String)
        If def Is Nothing Then Return Nothing
        st = Parse(def).Batches(0).Statements(0)
        Mods(n) = st
        Return st
    End Function

    ''' <summary>Binds call arguments (by name, else by position) to a module's parameters.</summary>
    Private Sub Bind(name As String, ps As IList(Of ProcedureParameter), args As List(Of Arg), f As Frame)
        For i = 0 To ps.Count - 1
            Dim p = ps(i), pn = p.VariableName.Value
            Dim a = args.FirstOrDefault(Function(x) String.Equals(x.Name, pn, StringComparison.OrdinalIgnoreCase))
            If a Is Nothing AndAlso i < args.Count AndAlso args(i).Name Is Nothing Then a = args(i)
            Dim t = DeclType(p.DataType)
            Dim v As Object
            If a IsNot Nothing Then
                v = a.Value
            ElseIf p.Value IsNot Nothing Then
                v = Eval(p.Value, f)
            Else
                Throw New SqlErr(201, "Procedure or function '" & name & "' expects parameter '" & pn & "', which was not supplied.")
            End If
            f.Vars(pn) = New VarSlot With {.Type = t, .Value = Cv(t, v)}
        Next
    End Sub

    Public Function CallUdf(n As String, args() As Object) As Object
        Dim fs = TryCast(GetModule(n), FunctionStatementBody)
        Dim rt = TryCast(fs?.ReturnType, ScalarFunctionReturnType)
        If rt Is Nothing Then Throw New SqlErr(4121, "Cannot find either column ""dbo"" or the user-defined function or aggregate ""dbo." & n & """, or the name is ambiguous.")
        Dim f As New Frame With {.InProc = True}, saved = Cur
        Try
            Bind(n, fs.Parameters, args.Select(Function(v) New Arg With {.Value = v}).ToList, f)
            RunList(fs.StatementList.Statements, f)
        Finally
            Cur = saved
        End Try
        Return Cv(SqlType.FromRef(rt.DataType), f.Ret)
    End Function

    Public Function CallProc(name As String, args As List(Of Arg), sink As Sink) As Integer
        Dim parts = name.Split("."c).Select(Function(x) x.Trim("["c, "]"c)).ToArray, n = parts.Last
        Dim dbn = If(parts.Length >= 3, parts(parts.Length - 3), "")
        If dbn <> "" AndAlso Not String.Equals(dbn, D.Name, StringComparison.OrdinalIgnoreCase) Then Return InDb(dbn, Function(o) o.CallProc(n, args, sink))
        Select Case n.ToLower
            Case "sp_executesql" : Return ExecSql(args, sink)
            Case "sp_addextendedproperty", "sp_updateextendedproperty", "sp_dropextendedproperty" : ExtProp(n.ToLower, args) : Return 0
            ' sp_refreshview and sp_recompile do nothing here and return 0; SQL Server refreshes
            ' the view's metadata or marks the module for recompilation.
            Case "sp_refreshview", "sp_recompile" : Return 0
        End Select
        Dim ps = TryCast(GetModule(n), ProcedureStatementBody)
        If ps Is Nothing Then Throw New SqlErr(2812, "Could not find stored procedure '" & n & "'.")
        Dim f As New Frame With {.Sink = sink, .InProc = True}, saved = Cur, nc = NoCount
        Try
            Bind(n, ps.Parameters, args, f)
            RunList(ps.StatementList?.Statements, f)
        Finally
            Cur = saved : NoCount = nc
            DropTemps(f)
        End Try
        For Each a In args.Where(Function(x) x.Output)
            Dim v As VarSlot = Nothing
            Dim p = ps.Parameters.FirstOrDefault(Function(x) String.Equals(x.VariableName.Value, a.Name, StringComparison.OrdinalIgnoreCase))
            If p Is Nothing AndAlso a.Name Is Nothing Then p = ps.Parameters(args.IndexOf(a))
            If p IsNot Nothing AndAlso f.Vars.TryGetValue(p.VariableName.Value, v) Then a.Value = v.Value
        Next
        Return If(IsNull(f.Ret), 0, CInt(ToNum(f.Ret)))
    End Function

    ''' <summary>EXEC db.dbo.proc: runs in that database on a second session of the same spid.</summary>
    Private Function InDb(dbn As String, work As Func(Of Session, Integer)) As Integer
        If Not Db.Exists(dbn) Then Throw New SqlErr(911, "Database '" & dbn & "' does not exist. Make sure that the name is entered correctly.")
        ' The other database runs on a fresh session. It sees none of the caller's temp tables,
        ' cursors, SET options or open transaction, and its own are dropped when it closes. In SQL
        ' Server a procedure in another database runs on the same session, with the same temp
        ' tables and transaction.
        Dim o As New Session With {.Spid = Spid}
        Try
            o.OpenDb(dbn)
            Current = o
            Return work(o)
        Finally
            Current = Me : o.Close()
        End Try
    End Function

    Private Sub DropTemps(f As Frame)
        For Each t In f.Temps
            If Temps.Remove(t) Then Exec("DROP TABLE IF EXISTS temp." & Gen.Q(t)) : SchemaVer += 1
        Next
    End Sub

    ''' <summary>sp_executesql @stmt, @params, @p1 = ...: the parameters become the statement's variables.</summary>
    Private Function ExecSql(args As List(Of Arg), sink As Sink) As Integer
        If args.Count = 0 Then Throw New SqlErr(201, "Procedure or function 'sp_executesql' expects parameter '@statement', which was not supplied.")
        Dim f As New Frame With {.Sink = sink, .InProc = True}, types As New Dictionary(Of String, SqlType)(StringComparer.OrdinalIgnoreCase)
        Dim decl = If(args.Count > 1, ToText(args(1).Value), Nothing), outs As New List(Of String)
        If Not String.IsNullOrWhiteSpace(decl) Then
            For Each m As Match In Regex.Matches(decl, "(@\w+)\s+(\w+(?:\s*\([^)]*\))?)(\s+(?:output|out)\b)?", RegexOptions.IgnoreCase)
                types(m.Groups(1).Value) = SqlType.Parse(m.Groups(2).Value)
                If m.Groups(3).Success Then outs.Add(m.Groups(1).Value)
            Next
        End If
        Dim rest = args.Skip(2).ToList
        Dim names = types.Keys.ToList
        For i = 0 To rest.Count - 1
            ' A value past the declared parameter list is bound as @p followed by its index
            ' instead of being rejected; SQL Server fails the call when more values are passed
            ' than @params declares.
            Dim a = rest(i), pn = If(a.Name, If(i < names.Count, names(i), "@p" & i))
            Dim t As SqlType = Nothing
            If Not types.TryGetValue(pn, t) Then t = a.Type
            f.Vars(pn) = New VarSlot With {.Type = t, .Value = If(t Is Nothing, a.Value, Cv(t, a.Value))}
        Next
        For Each kv In types
            If Not f.Vars.ContainsKey(kv.Key) Then f.Vars(kv.Key) = New VarSlot With {.Type = kv.Value}
        Next
        Dim saved = Cur, nc = NoCount
        Try
            RunBatchText(ToText(args(0).Value), f)
        Finally
            Cur = saved : NoCount = nc
        End Try
        For Each a In rest.Where(Function(x) x.Output AndAlso x.Name IsNot Nothing AndAlso f.Vars.ContainsKey(x.Name))
            a.Value = f.Vars(a.Name).Value
        Next
        ' sp_executesql always returns 0 here, even when the statement ran RETURN with a value;
        ' SQL Server returns 0 on success and a nonzero value on failure.
        Return 0
    End Function

    Private Sub ExtProp(kind As String, args As List(Of Arg))
        Dim keys = {"@name", "@value", "@level0type", "@level0name", "@level1type", "@level1name", "@level2type", "@level2name"}
        If kind <> "sp_addextendedproperty" And kind <> "sp_updateextendedproperty" Then keys = keys.Where(Function(k) k <> "@value").ToArray
        Dim v As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For i = 0 To args.Count - 1
            v(If(args(i).Name, If(i < keys.Length, keys(i), ""))) = args(i).Value
        Next
        Dim g = Function(k As String) If(v.ContainsKey(k) AndAlso Not IsNull(v(k)), ToText(v(k)), Nothing)
        Dim l1 = g("@level1name"), l2 = g("@level2name"), nm = g("@name")
        Dim what = "dbo" & If(l1 Is Nothing, "", "." & l1) & If(l2 Is Nothing, "", "." & l2)
        Dim t = If(l1 Is Nothing, Nothing, FindTable(l1))
        If l1 IsNot Nothing AndAlso (t Is Nothing OrElse (l2 IsNot Nothing AndAlso t.Col(l2) Is Nothing)) AndAlso ObjKind(l1) Is Nothing Then
            Throw New SqlErr(15135, "Object is invalid. Extended properties are not permitted on '" & what & "', or the object does not exist.")
        End If
        Dim cond = " WHERE name = @n AND ifnull(l1name, '') = ifnull(@l1, '') AND ifnull(l2name, '') = ifnull(@l2, '')"
        Dim has = Scalar("SELECT 1 FROM __props" & cond, "@n", nm, "@l1", l1, "@l2", l2) IsNot Nothing
        Select Case kind
            Case "sp_addextendedproperty"
                If has Then Throw New SqlErr(15233, "Property cannot be added. Property '" & nm & "' already exists for '" & what & "'.")
                Exec("INSERT INTO __props VALUES(@n, @v, @t1, @l1, @t2, @l2)", "@n", nm, "@v", g("@value"), "@t1", g("@level1type"), "@l1", l1, "@t2", g("@level2type"), "@l2", l2)
            Case "sp_updateextendedproperty"
                If Not has Then Throw New SqlErr(15217, "Property cannot be updated or deleted. Property '" & nm & "' does not exist for '" & what & "'.")
                Exec("UPDATE __props SET value = @v" & cond, "@n", nm, "@v", g("@value"), "@l1", l1, "@l2", l2)
            Case Else
                If Not has Then Throw New SqlErr(15217, "Property cannot be updated or deleted. Property '" & nm & "' does not exist for '" & what & "'.")
                Exec("DELETE FROM __props" & cond, "@n", nm, "@l1", l1, "@l2", l2)
        End Select
    End Sub
End Class
