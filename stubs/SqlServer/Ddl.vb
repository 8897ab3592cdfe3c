' Stand-in for Microsoft SQL Server: DDL (tables, constraints, indexes, views, procedures,
' functions), databases, BACKUP and RESTORE (as copies of the SQLite file).

Partial Public Class Session
    ''' <summary>The T-SQL text of a fragment as it was written.</summary>
    Public Shared Function Text(f As TSqlFragment) As String
        Dim sb As New StringBuilder
        For i = f.FirstTokenIndex To f.LastTokenIndex
            sb.Append(f.ScriptTokenStream(i).Text)
        Next
        Return sb.ToString
    End Function

    Private Shared Function Exists(n As String) As SqlErr
        Return New SqlErr(2714, "There is already an object named '" & n & "' in the database.")
    End Function

    Private Shared Function AutoName(prefix As String, t As String, c As String) As String
        Dim h = Guid.NewGuid.ToString("N").Substring(0, 8).ToUpper
        Return prefix & "__" & Left(t.TrimStart("#"c), 9) & "__" & If(c Is Nothing, "", Left(c, 5) & "__") & h
    End Function

    ''' <summary>DDL runs inside a savepoint: all of it or nothing, and one commit to disk.</summary>
    Private Function RunDdl(st As TSqlStatement, f As Frame) As Boolean
        Dim sp = Not (TypeOf st Is BackupDatabaseStatement Or TypeOf st Is RestoreStatement Or TypeOf st Is CreateDatabaseStatement Or TypeOf st Is DropDatabaseStatement)
        If sp Then Exec("SAVEPOINT ddl")
        Try
            Dim r = Ddl(st, f)
            If sp Then Exec("RELEASE ddl")
            Return r
        Catch
            If sp Then Exec("ROLLBACK TO ddl; RELEASE ddl") : Cat.Version = -1 : CheckCat()
            Throw
        End Try
    End Function

    Private Function Ddl(st As TSqlStatement, f As Frame) As Boolean
        Select Case True
            Case TypeOf st Is CreateTableStatement
                Dim c = CType(st, CreateTableStatement), name = Gen.TableName(c.SchemaObjectName)
                If ObjKind(name) IsNot Nothing Then Throw Exists(name)
                Dim td As New TableDef With {.Name = name, .Temp = IsTemp(name)}
                For Each cd In c.Definition.ColumnDefinitions : AddCol(td, cd) : Next
                For Each k In c.Definition.TableConstraints : AddCon(td, k) : Next
                MakeTable(td)
            Case TypeOf st Is AlterTableAddTableElementStatement
                Dim a = CType(st, AlterTableAddTableElementStatement), old = AlterTarget(a), td = old.Clone, added As New List(Of String)
                For Each cd In a.Definition.ColumnDefinitions : AddCol(td, cd) : added.Add(cd.ColumnIdentifier.Value) : Next
                For Each k In a.Definition.TableConstraints : AddCon(td, k) : Next
                If added.Count > 0 OrElse a.Definition.TableConstraints.Any(Function(k) Not (TypeOf k Is ForeignKeyConstraintDefinition Or TypeOf k Is CheckConstraintDefinition)) Then
                    Rebuild(td, old, added)
                Else
                    ' A foreign key or CHECK added alone is only written to the catalog, and
                    ' existing rows are not tested against it. SQL Server by default fails the
                    ' ALTER when a row breaks the new constraint.
                    SaveDef(td)
                End If
            Case TypeOf st Is AlterTableAlterColumnStatement
                Dim a = CType(st, AlterTableAlterColumnStatement), old = AlterTarget(a), td = old.Clone
                Dim c = td.Col(a.ColumnIdentifier.Value)
                If c Is Nothing Then Throw New SqlErr(4924, "ALTER TABLE ALTER COLUMN failed because column '" & a.ColumnIdentifier.Value & "' does not exist in table '" & td.Name & "'.")
                If a.DataType IsNot Nothing Then
                    c.Type = DeclType(a.DataType)
                    c.Nullable = a.AlterTableAlterColumnOption <> AlterTableAlterColumnOption.NotNull AndAlso Not td.IsKey(c.Name) AndAlso Not c.Ident
                    Rebuild(td, old, New List(Of String))
                End If
            Case TypeOf st Is AlterTableDropTableElementStatement
                Dim a = CType(st, AlterTableDropTableElementStatement), old = AlterTarget(a), td = old.Clone, phys = False
                For Each el In a.AlterTableDropTableElements
                    Dim n = el.Name.Value
                    If el.TableElementType = TableElementType.Column Then
                        If td.Col(n) Is Nothing Then
                            If el.IsIfExists Then Continue For
                            Throw New SqlErr(4924, "ALTER TABLE DROP COLUMN failed because column '" & n & "' does not exist in table '" & td.Name & "'.")
                        End If
                        td.Cols.Remove(td.Col(n))
                        ' Constraints on a dropped column go with it here, whereas SQL Server
                        ' refuses to drop a column that a constraint depends on.
                        td.Cons.RemoveAll(Function(k) k.Cols.Any(Function(x) String.Equals(x, n, StringComparison.OrdinalIgnoreCase)))
                        If Not td.Temp Then Exec("DELETE FROM __props WHERE l1name = @t AND l2name = @c", "@t", td.Name, "@c", n)
                        phys = True
                    Else
                        Dim k = td.Cons.FirstOrDefault(Function(x) String.Equals(x.Name, n, StringComparison.OrdinalIgnoreCase))
                        Dim dc = td.Cols.FirstOrDefault(Function(x) String.Equals(x.DfName, n, StringComparison.OrdinalIgnoreCase))
                        If k IsNot Nothing Then
                            td.Cons.Remove(k) : phys = phys Or k.Kind = "PK" Or k.Kind = "UQ"
                        ElseIf dc IsNot Nothing Then
                            dc.Dflt = Nothing : dc.DfName = Nothing : phys = True
                        ElseIf Not el.IsIfExists Then
                            Throw New SqlErr(3728, "'" & n & "' is not a constraint.")
                        End If
                    End If
                Next
                If phys Then Rebuild(td, old, New List(Of String)) Else SaveDef(td)
            Case TypeOf st Is AlterTableConstraintModificationStatement
                ' CHECK and NOCHECK CONSTRAINT only confirm that the table exists. SQL Server
                ' turns the constraints on or off, but they are not enforced here.
                AlterTarget(CType(st, AlterTableStatement))
            Case TypeOf st Is DropTableStatement
                Dim d = CType(st, DropTableStatement)
                For Each o In d.Objects
                    Dim n = Gen.TableName(o), td = FindTable(n)
                    If td Is Nothing OrElse td.Kind <> "U" Then
                        If d.IsIfExists Then Continue For
                        Throw New SqlErr(3701, "Cannot drop the table '" & n & "', because it does not exist or you do not have permission.")
                    End If
                    ' Foreign keys of other tables are not looked at first, whereas SQL Server
                    ' refuses to drop a table that a foreign key references.
                    DropObj(td.Name, "TABLE", td.Temp)
                Next
            Case TypeOf st Is DropViewStatement, TypeOf st Is DropProcedureStatement, TypeOf st Is DropFunctionStatement
                Dim d = CType(st, DropObjectsStatement)
                Dim what = If(TypeOf st Is DropViewStatement, "view", If(TypeOf st Is DropProcedureStatement, "procedure", "function"))
                For Each o In d.Objects
                    Dim n = o.BaseIdentifier.Value, k = ObjKind(n)
                    Dim ok = k IsNot Nothing AndAlso If(what = "view", k = "V", If(what = "procedure", k = "P", k = "FN" Or k = "IF" Or k = "TF"))
                    If Not ok Then
                        If d.IsIfExists Then Continue For
                        Throw New SqlErr(3701, "Cannot drop the " & what & " '" & n & "', because it does not exist or you do not have permission.")
                    End If
                    DropObj(n, If(what = "view", "VIEW", Nothing), False)
                Next
            Case TypeOf st Is CreateIndexStatement
                Dim c = CType(st, CreateIndexStatement), n = Gen.TableName(c.OnName), td = FindTable(n)
                If td Is Nothing Then Throw New SqlErr(1088, "Cannot find the object """ & n & """ because it does not exist or you do not have permissions.")
                Dim ix = n & "." & c.Name.Value
                If Scalar("SELECT 1 FROM sqlite_master WHERE name = @n UNION ALL SELECT 1 FROM sqlite_temp_master WHERE name = @n", "@n", ix) IsNot Nothing Then
                    Throw New SqlErr(1913, "The operation failed because an index or statistics with name '" & c.Name.Value & "' already exists on table '" & n & "'.")
                End If
                ' CLUSTERED, INCLUDE columns, a WHERE filter and WITH options are not read. Only
                ' uniqueness, the key columns and their sort order reach SQLite.
                Exec("CREATE " & If(c.Unique, "UNIQUE ", "") & "INDEX " & If(td.Temp, "temp.", "") & Gen.Q(ix) & " ON " & Gen.Q(n) & " (" &
                     String.Join(", ", c.Columns.Select(Function(x) Gen.Q(x.Column.MultiPartIdentifier.Identifiers.Last.Value) & If(x.SortOrder = SortOrder.Descending, " DESC", ""))) & ")")
            Case TypeOf st Is DropIndexStatement
                For Each cl In CType(st, DropIndexStatement).DropIndexClauses
                    Dim ix As String
                    If TypeOf cl Is DropIndexClause Then
                        ix = Gen.TableName(CType(cl, DropIndexClause).Object) & "." & CType(cl, DropIndexClause).Index.Value
                    Else
                        Dim b = CType(cl, BackwardsCompatibleDropIndexClause).Index
                        ix = b.BaseIdentifier.Value & "." & b.ChildIdentifier.Value
                    End If
                    If Scalar("SELECT 1 FROM sqlite_master WHERE name = @n UNION ALL SELECT 1 FROM sqlite_temp_master WHERE name = @n", "@n", ix) Is Nothing Then
                        Throw New SqlErr(3703, "Cannot drop the index '" & ix & "', because it does not exist or you do not have permission.")
                    End If
                    Exec("DROP INDEX " & Gen.Q(ix))
                Next
            Case TypeOf st Is ViewStatementBody
                MakeView(CType(st, ViewStatementBody))
            Case TypeOf st Is ProcedureStatementBody, TypeOf st Is FunctionStatementBody
                Dim isProc = TypeOf st Is ProcedureStatementBody
                Dim n = If(isProc, CType(st, ProcedureStatementBody).ProcedureReference.Name, CType(st, FunctionStatementBody).Name).BaseIdentifier.Value
                Dim kind = "P"
                If Not isProc Then
                    Dim rt = CType(st, FunctionStatementBody).ReturnType
                    kind = If(TypeOf rt Is ScalarFunctionReturnType, "FN", If(TypeOf rt Is SelectFunctionReturnType, "IF", "TF"))
                End If
                Dim k = ObjKind(n), isCreate = TypeOf st Is CreateProcedureStatement Or TypeOf st Is CreateFunctionStatement
                Dim isAlter = TypeOf st Is AlterProcedureStatement Or TypeOf st Is AlterFunctionStatement
                If isCreate AndAlso k IsNot Nothing Then Throw Exists(n)
                If isAlter AndAlso k Is Nothing Then Throw New SqlErr(208, "Invalid object name '" & n & "'.")
                Exec("INSERT OR REPLACE INTO __objs(name, kind, def, crdate) VALUES(@n, @k, @d, @c)", "@n", n, "@k", kind, "@d", Text(st), "@c", Now.ToString(DateFmt, Inv))
                Bump()
            Case TypeOf st Is TruncateTableStatement
                Dim n = Gen.TableName(CType(st, TruncateTableStatement).TableName)
                Target(n)
                ' TRUNCATE is a plain DELETE here, so ON DELETE CASCADE triggers on the table fire
                ' and delete child rows. SQL Server refuses to truncate a table that a foreign key
                ' references.
                Exec("DELETE FROM " & Gen.Q(n))
                If Scalar("SELECT 1 FROM sqlite_master WHERE name = 'sqlite_sequence'") IsNot Nothing Then Exec("DELETE FROM sqlite_sequence WHERE name = @n", "@n", n)
            Case TypeOf st Is CreateDatabaseStatement
                Dim n = CType(st, CreateDatabaseStatement).DatabaseName.Value
                If Db.Exists(n) Then Throw New SqlErr(1801, "Database '" & n & "' already exists. Choose a different database name.")
                Using c As New SqliteConnection("Data Source=" & Db.FileOf(n) & ";Version=3;")
                    c.Open()
                    Using cmd As New SqliteCommand(Db.MetaSql, c) : cmd.ExecuteNonQuery() : End Using
                End Using
            Case TypeOf st Is DropDatabaseStatement
                For Each i In CType(st, DropDatabaseStatement).Databases
                    If Not IO.File.Exists(Db.FileOf(i.Value)) Then Throw New SqlErr(3701, "Cannot drop the database '" & i.Value & "', because it does not exist or you do not have permission.")
                    If String.Equals(D.Name, i.Value, StringComparison.OrdinalIgnoreCase) Then Throw New SqlErr(3702, "Cannot drop database """ & i.Value & """ because it is currently in use.")
                    Db.Get(i.Value).Generation += 1
                    IO.File.Delete(Db.FileOf(i.Value))
                Next
            Case TypeOf st Is BackupDatabaseStatement
                Dim b = CType(st, BackupDatabaseStatement)
                Dim n = If(b.DatabaseName.Identifier?.Value, ToText(Eval(b.DatabaseName.ValueExpression, f))), path = DevicePath(b.Devices, f)
                If Not IO.File.Exists(Db.FileOf(n)) Then Throw New SqlErr(911, "Database '" & n & "' does not exist. Make sure that the name is entered correctly.")
                ' An existing backup file is always replaced, whereas SQL Server by default
                ' appends the new backup set to the file.
                If IO.File.Exists(path) Then IO.File.Delete(path)
                Using c As New SqliteConnection("Data Source=" & Db.FileOf(n) & ";Version=3;")
                    c.Open()
                    Using cmd As New SqliteCommand("PRAGMA busy_timeout=10000; VACUUM INTO @p", c)
                        cmd.Parameters.AddWithValue("@p", path)
                        Try
                            cmd.ExecuteNonQuery()
                        Catch ex As SqliteException
                            Throw New SqlErr(3201, "Cannot open backup device '" & path & "'. Operating system error 3(The system cannot find the path specified.).")
                        End Try
                    End Using
                End Using
                ' The page count is the copy's byte size divided by 8192, SQL Server's page size,
                ' not the number of pages written.
                f.Sink?.Info("BACKUP DATABASE successfully processed " & (New IO.FileInfo(path).Length \ 8192) & " pages.")
            Case TypeOf st Is RestoreStatement
                Restore(CType(st, RestoreStatement), f)
            Case Else
                Return False
        End Select
        Return True
    End Function

    Private Function DevicePath(devs As IList(Of DeviceInfo), f As Frame) As String
        Dim p = ToText(Eval(devs(0).PhysicalDevice, f))
        Return p.Replace("\"c, "/"c)
    End Function

    Private Sub Restore(r As RestoreStatement, f As Frame)
        Dim path = DevicePath(r.Devices, f)
        If Not IO.File.Exists(path) Then Throw New SqlErr(3201, "Cannot open backup device '" & path & "'. Operating system error 2(The system cannot find the file specified.).")
        ' Only FILELISTONLY and a database restore act here. Other kinds, such as HEADERONLY,
        ' VERIFYONLY or a log restore, end silently, whereas SQL Server performs them.
        Select Case r.Kind
            Case RestoreStatementKind.FileListOnly
                Dim cols = {"LogicalName", "PhysicalName", "Type", "FileGroupName"}.Select(Function(x) New OutCol With {.Name = x, .Type = SqlType.Parse("nvarchar(260)")}).ToList
                Dim nm = IO.Path.GetFileNameWithoutExtension(path)
                f.Sink?.Rows(cols, New List(Of Object()) From {New Object() {nm, path, "D", "PRIMARY"}, New Object() {nm & "_log", path, "L", DBNull.Value}}, f.InProc)
                f.Sink?.Done(2, Not NoCount, f.InProc)
            Case RestoreStatementKind.Database
                Dim n = If(r.DatabaseName.Identifier?.Value, ToText(Eval(r.DatabaseName.ValueExpression, f)))
                Dim file = Db.FileOf(n), mine = String.Equals(D.Name, n, StringComparison.OrdinalIgnoreCase)
                If mine Then Close()
                Db.Get(n).Generation += 1
                ' MOVE, REPLACE and the other WITH options are not read, so the backup always
                ' replaces the database's file. SQL Server acts on these options.
                IO.File.Copy(path, file & ".restore", True)
                If IO.File.Exists(file) Then IO.File.Delete(file)
                If IO.File.Exists(file & "-journal") Then IO.File.Delete(file & "-journal")
                IO.File.Move(file & ".restore", file)
                If mine Then OpenDb(n)
                f.Sink?.Info("RESTORE DATABASE successfully processed.")
        End Select
    End Sub

    Private Function AlterTarget(a As AlterTableStatement) As TableDef
        Dim n = Gen.TableName(a.SchemaObjectName), td = FindTable(n)
        If td Is Nothing OrElse td.Kind <> "U" Then Throw New SqlErr(4902, "Cannot find the object """ & n & """ because it does not exist or you do not have permissions.")
        Return td
    End Function

    Private Sub DropObj(n As String, sqliteKind As String, temp As Boolean)
        If sqliteKind IsNot Nothing Then Exec("DROP " & sqliteKind & " " & If(temp, "temp.", "") & Gen.Q(n))
        If temp Then Temps.Remove(n) : SchemaVer += 1 : Return
        Exec("DELETE FROM __objs WHERE name = @n; DELETE FROM __cols WHERE tbl = @n; DELETE FROM __cons WHERE tbl = @n; DELETE FROM __props WHERE l1name = @n", "@n", n)
        SyncTriggers()
        Bump()
    End Sub

    Private Sub AddCol(td As TableDef, cd As ColumnDefinition)
        If cd.ComputedColumnExpression IsNot Nothing Then Throw Unsup("computed column")
        Dim c As New ColDef With {.Name = cd.ColumnIdentifier.Value, .Type = DeclType(cd.DataType)}
        If td.Col(c.Name) IsNot Nothing Then Throw New SqlErr(2705, "Column names in each table must be unique. Column name '" & c.Name & "' in table '" & td.Name & "' is specified more than once.")
        td.Cols.Add(c)
        ' IDENTITY's seed and increment are not kept, so values come from SQLite's AUTOINCREMENT,
        ' starting at 1 and stepping by 1. SQL Server follows IDENTITY(seed, increment).
        If cd.IdentityOptions IsNot Nothing Then c.Ident = True : c.Nullable = False
        If cd.DefaultConstraint IsNot Nothing Then AddCon(td, cd.DefaultConstraint, c.Name)
        For Each k In cd.Constraints
            If TypeOf k Is NullableConstraintDefinition Then c.Nullable = CType(k, NullableConstraintDefinition).Nullable AndAlso Not c.Ident Else AddCon(td, k, c.Name)
        Next
    End Sub

    Private Sub AddCon(td As TableDef, k As ConstraintDefinition, Optional col As String = Nothing)
        Dim nm = k.ConstraintIdentifier?.Value
        If nm IsNot Nothing AndAlso (ObjKind(nm) IsNot Nothing OrElse td.Cons.Any(Function(x) String.Equals(x.Name, nm, StringComparison.OrdinalIgnoreCase))) Then Throw Exists(nm)
        Dim cl = Function(c As String)
                     Dim r = td.Col(c)
                     If r Is Nothing Then Throw New SqlErr(1911, "Column name '" & c & "' does not exist in the target table or view.")
                     Return r
                 End Function
        Select Case True
            Case TypeOf k Is UniqueConstraintDefinition
                Dim u = CType(k, UniqueConstraintDefinition)
                Dim cols = If(u.Columns.Count > 0, u.Columns.Select(Function(x) cl(x.Column.MultiPartIdentifier.Identifiers.Last.Value).Name).ToList, New List(Of String) From {col})
                If u.IsPrimaryKey AndAlso td.PK IsNot Nothing Then Throw New SqlErr(1779, "Table '" & td.Name & "' already has a primary key defined on it.")
                td.Cons.Add(New ConDef With {.Name = If(nm, AutoName(If(u.IsPrimaryKey, "PK", "UQ"), td.Name, Nothing)), .Kind = If(u.IsPrimaryKey, "PK", "UQ"), .Cols = cols})
                If u.IsPrimaryKey Then
                    For Each c In cols : cl(c).Nullable = False : Next
                End If
            Case TypeOf k Is ForeignKeyConstraintDefinition
                Dim fk = CType(k, ForeignKeyConstraintDefinition), rt = Gen.TableName(fk.ReferenceTableName)
                If Not String.Equals(rt, td.Name, StringComparison.OrdinalIgnoreCase) AndAlso FindTable(rt) Is Nothing Then
                    Throw New SqlErr(1767, "Foreign key '" & If(nm, "") & "' references invalid table '" & rt & "'.")
                End If
                ' ON UPDATE actions and any ON DELETE other than CASCADE are dropped, and the
                ' referenced columns are not checked to be a key. SQL Server requires them to form
                ' a primary key or unique constraint.
                td.Cons.Add(New ConDef With {.Name = If(nm, AutoName("FK", td.Name, rt)), .Kind = "FK", .RefTable = rt,
                    .Cols = If(fk.Columns.Count > 0, fk.Columns.Select(Function(x) cl(x.Value).Name).ToList, New List(Of String) From {col}),
                    .RefCols = fk.ReferencedTableColumns.Select(Function(x) x.Value).ToList, .Cascade = fk.DeleteAction = DeleteUpdateAction.Cascade})
            Case TypeOf k Is CheckConstraintDefinition
                ' Only a CHECK's name and column are kept, never its condition, so no row is
                ' tested. SQL Server rejects a row for which the condition is false.
                td.Cons.Add(New ConDef With {.Name = If(nm, AutoName("CK", td.Name, col)), .Kind = "C", .Cols = New List(Of String) From {If(col, "")}})
            Case TypeOf k Is DefaultConstraintDefinition
                Dim d = CType(k, DefaultConstraintDefinition), c = cl(If(d.Column?.Value, col))
                If c.Dflt IsNot Nothing Then Throw New SqlErr(1781, "Column already has a DEFAULT bound to it.")
                c.Dflt = Text(d.Expression) : c.DfName = If(nm, AutoName("DF", td.Name, c.Name))
        End Select
    End Sub

    Private Sub MakeTable(td As TableDef)
        Exec(Catalog.CreateSql(td, td.Name, AddressOf Translate))
        SaveDef(td)
    End Sub

    Private Sub SaveDef(td As TableDef)
        If td.Temp Then
            Temps(td.Name) = td : SchemaVer += 1
            If Cur IsNot Nothing AndAlso Cur.InProc AndAlso Not Cur.Temps.Contains(td.Name) Then Cur.Temps.Add(td.Name)
            Return
        End If
        Catalog.Save(Me, td)
        SyncTriggers()
        Bump()
    End Sub

    ''' <summary>Recreates a table from its new definition and copies the rows over.</summary>
    Private Sub Rebuild(td As TableDef, old As TableDef, added As List(Of String))
        Dim tmp = "__new_" & td.Name, sm = If(td.Temp, "sqlite_temp_master", "sqlite_master")
        Exec(Catalog.CreateSql(td, tmp, AddressOf Translate))
        Dim keep = td.Cols.Where(Function(c) old.Col(c.Name) IsNot Nothing AndAlso Not added.Contains(c.Name)).ToList
        ' WITH VALUES is not read, so existing rows get NULL in an added nullable column that has
        ' a default. SQL Server fills in the default when WITH VALUES is given.
        Dim nulls = td.Cols.Where(Function(c) added.Contains(c.Name) AndAlso c.Nullable AndAlso c.Dflt IsNot Nothing).ToList
        Dim cols = keep.Concat(nulls).Select(Function(c) Gen.Q(c.Name)).ToList
        If cols.Count > 0 Then
            Exec("INSERT INTO " & Gen.Q(tmp) & " (" & String.Join(", ", cols) & ") SELECT " & String.Join(", ", keep.Select(Function(c) Gen.Q(c.Name)).Concat(nulls.Select(Function(c) "NULL"))) & " FROM " & Gen.Q(td.Name))
        End If
        Dim idx As New List(Of String)
        Using cmd As New SqliteCommand("SELECT sql FROM " & sm & " WHERE type = 'index' AND tbl_name = @t AND sql IS NOT NULL", Conn)
            cmd.Parameters.AddWithValue("@t", td.Name)
            Using r = cmd.ExecuteReader
                While r.Read : idx.Add(r.GetString(0)) : End While
            End Using
        End Using
        Dim seq = If(td.Temp OrElse Not old.Cols.Any(Function(c) c.Ident), Nothing, Scalar("SELECT seq FROM sqlite_sequence WHERE name = @n", "@n", td.Name))
        Exec("DROP TABLE " & If(td.Temp, "temp.", "") & Gen.Q(td.Name))
        Exec("ALTER TABLE " & If(td.Temp, "temp.", "") & Gen.Q(tmp) & " RENAME TO " & Gen.Q(td.Name))
        If seq IsNot Nothing Then Exec("UPDATE sqlite_sequence SET seq = max(seq, @s) WHERE name = @n; INSERT INTO sqlite_sequence(name, seq) SELECT @n, @s WHERE changes() = 0", "@n", td.Name, "@s", seq)
        ' An index that cannot be recreated on the new table, such as one on a dropped column, is
        ' left out. SQL Server instead refuses to drop a column that an index uses.
        For Each s In idx
            Try
                Exec(s)
            Catch ex As SqlErr
            End Try
        Next
        SaveDef(td)
    End Sub

    ''' <summary>ON DELETE CASCADE foreign keys as SQLite triggers.</summary>
    Private Sub SyncTriggers()
        Dim old As New List(Of String)
        Using cmd As New SqliteCommand("SELECT name FROM sqlite_master WHERE type = 'trigger' AND name LIKE '\_\_fk\_%' ESCAPE '\'", Conn), r = cmd.ExecuteReader
            While r.Read : old.Add(r.GetString(0)) : End While
        End Using
        For Each t In old : Exec("DROP TRIGGER " & Gen.Q(t)) : Next
        Using cmd As New SqliteCommand("SELECT tbl, name, cols, reftbl, refcols FROM __cons WHERE kind = 'FK' AND cascade = 1", Conn), r = cmd.ExecuteReader
            Dim l As New List(Of String())
            While r.Read : l.Add({r.GetString(0), r.GetString(1), r.GetString(2), r.GetString(3), r.GetString(4)}) : End While
            r.Close()
            For Each k In l
                If Scalar("SELECT 1 FROM sqlite_master WHERE type = 'table' AND name = @n", "@n", k(3)) Is Nothing Then Continue For
                Dim cs = k(2).Split(","c), rs = k(4).Split(","c)
                Exec("CREATE TRIGGER " & Gen.Q("__fk_" & k(1)) & " AFTER DELETE ON " & Gen.Q(k(3)) & " BEGIN DELETE FROM " & Gen.Q(k(0)) & " WHERE " &
                     String.Join(" AND ", cs.Select(Function(c, i) Gen.Q(c) & " = OLD." & Gen.Q(rs(Math.Min(i, rs.Length - 1))))) & "; END")
            Next
        End Using
    End Sub

    Private Sub MakeView(v As ViewStatementBody)
        Dim n = Gen.TableName(v.SchemaObjectName), k = ObjKind(n)
        If TypeOf v Is CreateViewStatement AndAlso k IsNot Nothing Then Throw Exists(n)
        If TypeOf v Is AlterViewStatement AndAlso k <> "V" Then Throw New SqlErr(208, "Invalid object name '" & n & "'.")
        Dim g As New Gen(Me), cols As List(Of OutCol) = Nothing
        Dim sql = g.With_(v.SelectStatement.WithCtesAndXmlNamespaces) & g.Query(v.SelectStatement.QueryExpression, cols)
        If cols Is Nothing Then Throw Unsup("* over a source of unknown columns in a view")
        If v.Columns.Count = cols.Count Then cols = cols.Select(Function(c, i) c.Copy(v.Columns(i).Value)).ToList
        Dim dup = cols.GroupBy(Function(c) c.Name.ToLower).FirstOrDefault(Function(x) x.Count > 1 Or x.Key = "")
        If dup IsNot Nothing Then Throw New SqlErr(4506, "Column names in each view or function must be unique. Column name '" & dup.Key & "' in view or function '" & n & "' is specified more than once.")
        If g.Params.Count > 0 Then Throw New SqlErr(137, "Must declare the scalar variable """ & g.Params.Keys.First & """.")
        If k = "V" Then Exec("DROP VIEW " & Gen.Q(n))
        Exec("CREATE VIEW " & Gen.Q(n) & If(v.Columns.Count = cols.Count AndAlso cols.Count > 0, "(" & String.Join(", ", cols.Select(Function(c) Gen.Q(c.Name))) & ")", "") & " AS " & sql)
        SaveDef(New TableDef With {.Name = n, .Kind = "V", .Def = Text(v), .Cols = cols.Select(Function(c) New ColDef With {.Name = c.Name, .Type = c.Type, .Nullable = Not c.NotNull}).ToList})
    End Sub
End Class
