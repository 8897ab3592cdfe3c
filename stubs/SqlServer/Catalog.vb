' Stand-in for Microsoft SQL Server: databases (one SQLite file each) and the catalog of their
' tables, columns, constraints and modules, kept in the __objs/__cols/__cons/__props tables.

Public Class ColDef
    Public Name As String, Type As SqlType, Nullable As Boolean = True, Ident As Boolean, Dflt As String, DfName As String
    Public Function Copy() As ColDef
        Return CType(MemberwiseClone(), ColDef)
    End Function
End Class

Public Class ConDef
    Public Name As String, Kind As String, Cols As New List(Of String), RefTable As String, RefCols As New List(Of String), Cascade As Boolean
End Class

''' <summary>A table or view (Kind "U" / "V"); Def is the T-SQL text of a view.</summary>
Public Class TableDef
    Public Name As String, Kind As String = "U", Cols As New List(Of ColDef), Cons As New List(Of ConDef), Temp As Boolean, Def As String
    Public Function Col(n As String) As ColDef
        Return Cols.FirstOrDefault(Function(c) String.Equals(c.Name, n, StringComparison.OrdinalIgnoreCase))
    End Function
    Public Function Clone() As TableDef
        Dim t = CType(MemberwiseClone(), TableDef)
        t.Cols = Cols.Select(Function(c) CType(c.Copy, ColDef)).ToList
        t.Cons = Cons.Select(Function(c) New ConDef With {.Name = c.Name, .Kind = c.Kind, .Cols = c.Cols.ToList, .RefTable = c.RefTable, .RefCols = c.RefCols.ToList, .Cascade = c.Cascade}).ToList
        Return t
    End Function
    Public Function PK() As ConDef
        Return Cons.FirstOrDefault(Function(c) c.Kind = "PK")
    End Function
    Public Function IsKey(n As String) As Boolean
        Dim p = PK()
        Return p IsNot Nothing AndAlso p.Cols.Any(Function(c) String.Equals(c, n, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

''' <summary>One database: its file, the lock that serialises work on it and its generation (bumped by RESTORE).</summary>
Public Class Db
    Public Name As String, Path As String, Generation As Integer
    Public Shared Folder As String
    Private Shared ReadOnly All As New Dictionary(Of String, Db)(StringComparer.OrdinalIgnoreCase)

    Public Shared Function FileOf(name As String) As String
        Dim f = IO.Directory.GetFiles(Folder, "*.db").FirstOrDefault(Function(x) String.Equals(IO.Path.GetFileNameWithoutExtension(x), name, StringComparison.OrdinalIgnoreCase))
        Return If(f, IO.Path.Combine(Folder, name & ".db"))
    End Function
    Public Shared Function Exists(name As String) As Boolean
        Return name.ToLower = "master" OrElse name.ToLower = "tempdb" OrElse IO.File.Exists(FileOf(name))
    End Function
    Public Shared Function [Get](name As String) As Db
        SyncLock All
            ' master and tempdb open as SQLite in-memory databases, so nothing created in them
            ' reaches a file. SQL Server, by contrast, keeps master on disk.
            If Not All.ContainsKey(name) Then All(name) = New Db With {.Name = name, .Path = If(name.ToLower = "master" Or name.ToLower = "tempdb", ":memory:", FileOf(name))}
            Return All(name)
        End SyncLock
    End Function
    Public Shared Function Id(name As String) As Object
        If Not Exists(name) Then Return DBNull.Value
        Select Case name.ToLower
            Case "master" : Return 1L
            Case "tempdb" : Return 2L
        End Select
        ' A user database's id is 5 plus its name's object hash modulo 30000, so a name keeps its
        ' id across drop and create. SQL Server assigns the id when the database is created.
        Return CLng(5 + (Catalog.ObjId(name.ToLower) Mod 30000))
    End Function

    Public Const MetaSql As String = "CREATE TABLE IF NOT EXISTS __objs(name TEXT PRIMARY KEY COLLATE NOCASE, kind TEXT, def TEXT, crdate TEXT);" &
        "CREATE TABLE IF NOT EXISTS __cols(tbl TEXT COLLATE NOCASE, ord INT, name TEXT COLLATE NOCASE, type TEXT, nullable INT, ident INT, dflt TEXT, dfname TEXT COLLATE NOCASE);" &
        "CREATE TABLE IF NOT EXISTS __cons(tbl TEXT COLLATE NOCASE, name TEXT COLLATE NOCASE, kind TEXT, cols TEXT, reftbl TEXT, refcols TEXT, cascade INT);" &
        "CREATE TABLE IF NOT EXISTS __props(name TEXT COLLATE NOCASE, value TEXT, l1type TEXT COLLATE NOCASE, l1name TEXT COLLATE NOCASE, l2type TEXT COLLATE NOCASE, l2name TEXT COLLATE NOCASE);"
End Class

''' <summary>The catalog as one session sees it, reloaded when the file's user_version moves.</summary>
Public Class Catalog
    Public Tables As New Dictionary(Of String, TableDef)(StringComparer.OrdinalIgnoreCase)
    Public Mods As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)   ' name -> kind (P, FN, TF, IF)
    Public Version As Long = -1

    ''' <summary>
    ''' An object's id is its lowercased name's hash masked to 30 bits plus 1000, so ids run from
    ''' 1000 to 1,073,742,823. The same name gets the same id in every database and again after a
    ''' drop and re-create, whereas SQL Server gives each newly created object a new object_id.
    ''' </summary>
    Public Shared Function ObjId(name As String) As Long
        Dim h As UInteger = 2166136261UI
        For Each ch In name.ToLower
            h = CUInt((CULng(h Xor CUInt(AscW(ch))) * 16777619UL) And &HFFFFFFFFUL)
        Next
        Return CLng(h And &H3FFFFFFFUI) + 1000
    End Function

    Public Sub Load(c As SqliteConnection)
        Tables.Clear() : Mods.Clear()
        Using cmd As New SqliteCommand("SELECT name, kind, def FROM __objs", c), r = cmd.ExecuteReader
            While r.Read
                If r.GetString(1) = "U" Or r.GetString(1) = "V" Then
                    Tables(r.GetString(0)) = New TableDef With {.Name = r.GetString(0), .Kind = r.GetString(1), .Def = If(r.IsDBNull(2), Nothing, r.GetString(2))}
                Else
                    Mods(r.GetString(0)) = r.GetString(1)
                End If
            End While
        End Using
        Using cmd As New SqliteCommand("SELECT tbl, name, type, nullable, ident, dflt, dfname FROM __cols ORDER BY tbl, ord", c), r = cmd.ExecuteReader
            While r.Read
                If Tables.ContainsKey(r.GetString(0)) Then Tables(r.GetString(0)).Cols.Add(New ColDef With {.Name = r.GetString(1), .Type = SqlType.Parse(r.GetString(2)),
                    .Nullable = r.GetInt64(3) <> 0, .Ident = r.GetInt64(4) <> 0, .Dflt = If(r.IsDBNull(5), Nothing, r.GetString(5)), .DfName = If(r.IsDBNull(6), Nothing, r.GetString(6))})
            End While
        End Using
        Using cmd As New SqliteCommand("SELECT tbl, name, kind, cols, reftbl, refcols, cascade FROM __cons", c), r = cmd.ExecuteReader
            While r.Read
                If Tables.ContainsKey(r.GetString(0)) Then Tables(r.GetString(0)).Cons.Add(New ConDef With {.Name = r.GetString(1), .Kind = r.GetString(2),
                    .Cols = r.GetString(3).Split(","c).ToList, .RefTable = If(r.IsDBNull(4), Nothing, r.GetString(4)),
                    .RefCols = If(r.IsDBNull(5), "", r.GetString(5)).Split(","c).ToList, .Cascade = Not r.IsDBNull(6) AndAlso r.GetInt64(6) <> 0})
            End While
        End Using
    End Sub

    ''' <summary>Writes a table's catalog rows (not for temp tables).</summary>
    Public Shared Sub Save(s As Session, t As TableDef)
        s.Exec("DELETE FROM __cols WHERE tbl=@t; DELETE FROM __cons WHERE tbl=@t; INSERT OR REPLACE INTO __objs(name, kind, def, crdate) VALUES(@t, @k, @d, @c)",
               "@t", t.Name, "@k", t.Kind, "@d", t.Def, "@c", Now.ToString(DateFmt, Inv))
        For i = 0 To t.Cols.Count - 1
            Dim c = t.Cols(i)
            s.Exec("INSERT INTO __cols VALUES(@t, @o, @n, @ty, @nu, @i, @d, @dn)", "@t", t.Name, "@o", i + 1, "@n", c.Name, "@ty", If(c.Type?.ToString, ""),
                   "@nu", If(c.Nullable, 1, 0), "@i", If(c.Ident, 1, 0), "@d", c.Dflt, "@dn", c.DfName)
        Next
        For Each k In t.Cons
            s.Exec("INSERT INTO __cons VALUES(@t, @n, @k, @c, @r, @rc, @x)", "@t", t.Name, "@n", k.Name, "@k", k.Kind, "@c", String.Join(",", k.Cols),
                   "@r", k.RefTable, "@rc", String.Join(",", k.RefCols), "@x", If(k.Cascade, 1, 0))
        Next
    End Sub

    ''' <summary>The SQLite CREATE TABLE for a table definition.</summary>
    Public Shared Function CreateSql(t As TableDef, name As String, tr As Func(Of String, String)) As String
        Dim parts As New List(Of String), pk = t.PK, ident = t.Cols.FirstOrDefault(Function(c) c.Ident)
        For Each c In t.Cols
            Dim s = Q(c.Name) & " "
            ' The identity column becomes SQLite's INTEGER PRIMARY KEY whatever its declared type.
            ' A primary key declared on other columns then becomes a UNIQUE constraint, whereas in
            ' SQL Server an identity column is not a key by itself.
            If c Is ident Then
                s &= "INTEGER PRIMARY KEY AUTOINCREMENT"
            Else
                s &= c.Type.Affinity
                If Not c.Nullable Then s &= " NOT NULL"
                If c.Dflt IsNot Nothing Then s &= " DEFAULT (" & tr(c.Dflt) & ")"
            End If
            parts.Add(s)
        Next
        ' Only PRIMARY KEY and UNIQUE become SQLite constraints. Foreign keys and CHECK
        ' constraints exist only as catalog rows, so no row is rejected for breaking them, unlike
        ' in SQL Server.
        For Each k In t.Cons.Where(Function(x) x.Kind = "PK" Or x.Kind = "UQ")
            If ident IsNot Nothing AndAlso k.Cols.Count = 1 AndAlso String.Equals(k.Cols(0), ident.Name, StringComparison.OrdinalIgnoreCase) Then Continue For
            parts.Add(If(k.Kind = "PK" And ident Is Nothing, "PRIMARY KEY", "UNIQUE") & " (" & String.Join(", ", k.Cols.Select(Function(x) Q(x))) & ")")
        Next
        Return "CREATE " & If(t.Temp, "TEMP ", "") & "TABLE " & Q(name) & " (" & String.Join(", ", parts) & ")"
    End Function

    Public Shared Function Q(n As String) As String
        Return "`" & n.Replace("`", "``") & "`"
    End Function

    ''' <summary>Per-connection temp views that stand for SQL Server's catalog views.</summary>
    Public Const SysViews As String =
        "CREATE TEMP VIEW sysobjects AS SELECT _s('objid', name) AS id, name, kind COLLATE NOCASE AS xtype, kind COLLATE NOCASE AS type, 1 AS uid, 0 AS parent_obj, crdate, 0 AS status FROM __objs " &
        "UNION ALL SELECT _s('objid', name), name, CASE kind WHEN 'FK' THEN 'F' ELSE kind END, CASE kind WHEN 'FK' THEN 'F' ELSE kind END, 1, _s('objid', tbl), NULL, 0 FROM __cons " &
        "UNION ALL SELECT _s('objid', dfname), dfname, 'D', 'D', 1, _s('objid', tbl), NULL, 0 FROM __cols WHERE dfname IS NOT NULL;" &
        "CREATE TEMP VIEW ""sys.objects"" AS SELECT id AS object_id, name, type, CASE type WHEN 'U' THEN 'USER_TABLE' WHEN 'V' THEN 'VIEW' WHEN 'P' THEN 'SQL_STORED_PROCEDURE' ELSE 'SQL_SCALAR_FUNCTION' END AS type_desc, parent_obj AS parent_object_id, 1 AS schema_id, crdate AS create_date, crdate AS modify_date, 0 AS is_ms_shipped FROM sysobjects;" &
        "CREATE TEMP VIEW ""sys.tables"" AS SELECT * FROM ""sys.objects"" WHERE type = 'U';" &
        "CREATE TEMP VIEW ""sys.views"" AS SELECT * FROM ""sys.objects"" WHERE type = 'V';" &
        "CREATE TEMP VIEW ""sys.procedures"" AS SELECT * FROM ""sys.objects"" WHERE type = 'P';" &
        "CREATE TEMP VIEW syscolumns AS SELECT _s('objid', tbl) AS id, name, ord AS colid, _s('typeid', type) AS xtype, _s('typeid', type) AS xusertype, _s('typelen', type) AS length, nullable AS isnullable FROM __cols;" &
        "CREATE TEMP VIEW ""sys.columns"" AS SELECT id AS object_id, name, colid AS column_id, xtype AS system_type_id, xtype AS user_type_id, length AS max_length, isnullable AS is_nullable, (SELECT ident FROM __cols c WHERE _s('objid', c.tbl) = id AND c.name = syscolumns.name) AS is_identity FROM syscolumns;" &
        "CREATE TEMP VIEW ""sys.default_constraints"" AS SELECT dfname AS name, _s('objid', dfname) AS object_id, _s('objid', tbl) AS parent_object_id, ord AS parent_column_id, '(' || dflt || ')' AS definition, 'D' AS type FROM __cols WHERE dfname IS NOT NULL;" &
        "CREATE TEMP VIEW ""sys.extended_properties"" AS SELECT 1 AS class, _s('objid', p.l1name) AS major_id, ifnull((SELECT ord FROM __cols c WHERE c.tbl = p.l1name AND c.name = p.l2name), 0) AS minor_id, p.name AS name, p.value AS value FROM __props p;" &
        "CREATE TEMP VIEW sysusers AS SELECT 1 AS uid, 'dbo' AS name UNION ALL SELECT 0, 'public';" &
        "CREATE TEMP VIEW ""sys.schemas"" AS SELECT 1 AS schema_id, 'dbo' AS name;" &
        "CREATE TEMP VIEW ""sys.indexes"" AS SELECT _s('objid', tbl_name) AS object_id, substr(name, length(tbl_name) + 2) AS name FROM sqlite_master WHERE type = 'index' AND name LIKE tbl_name || '.%';" &
        "CREATE TEMP VIEW sysprocesses AS SELECT json_extract(value, '$[0]') AS spid, json_extract(value, '$[1]') AS dbid, 'sa' AS loginame, 'runnable' AS status FROM json_each(_s('procs'));" &
        "CREATE TEMP VIEW sysdatabases AS SELECT value AS name, _s('db_id', value) AS dbid FROM json_each(_s('dbnames'));" &
        "CREATE TEMP VIEW ""sys.databases"" AS SELECT name, dbid AS database_id FROM sysdatabases;" &
        "CREATE TEMP VIEW tempdb_sysobjects AS SELECT _s('objid', name) AS id, name, 'U' AS xtype, 'U' AS type FROM sqlite_temp_master WHERE type = 'table' UNION ALL SELECT id, name, xtype, type FROM sysobjects WHERE name LIKE '##%';" &
        "CREATE TEMP VIEW ""INFORMATION_SCHEMA.TABLES"" AS SELECT 'dbo' AS TABLE_SCHEMA, name AS TABLE_NAME, CASE kind WHEN 'U' THEN 'BASE TABLE' ELSE 'VIEW' END AS TABLE_TYPE FROM __objs WHERE kind IN ('U', 'V');" &
        "CREATE TEMP VIEW ""INFORMATION_SCHEMA.COLUMNS"" AS SELECT 'dbo' AS TABLE_SCHEMA, tbl AS TABLE_NAME, name AS COLUMN_NAME, ord AS ORDINAL_POSITION, CASE nullable WHEN 1 THEN 'YES' ELSE 'NO' END AS IS_NULLABLE, _s('typename', type) AS DATA_TYPE FROM __cols;" &
        "CREATE TEMP VIEW ""INFORMATION_SCHEMA.ROUTINES"" AS SELECT name AS ROUTINE_NAME, CASE kind WHEN 'P' THEN 'PROCEDURE' ELSE 'FUNCTION' END AS ROUTINE_TYPE FROM __objs WHERE kind NOT IN ('U', 'V');"
End Class
