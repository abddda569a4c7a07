' Stands in for Microsoft SQL Server (TDS over SQLite): the T-SQL side. A batch is split into tokens and run
' statement by statement; what SQLite lacks is rewritten (IDENTITY, varchar(MAX), N'..', + on strings, TOP n,
' [names], dbo. prefixes, INSERT without a column list, ALTER TABLE ADD/ALTER COLUMN) or done here: databases
' are files (CREATE/DROP/ALTER DATABASE, USE, BACKUP/RESTORE, DBCC SHRINKDATABASE, sysdatabases), DECLARE/IF/
' BEGIN..END, sp_executesql, sp_rename, object_id, quotename, LEN and @@version. Strings compare without case.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Friend Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer, [Class] As Byte

    Public Sub New(number As Integer, message As String, Optional level As Byte = 16)
        MyBase.New(message)
        Me.Number = number
        [Class] = level
    End Sub
End Class

Friend Class Token
    ''' <summary>w word, q quoted name, s string, n number, p @variable, o operator.</summary>
    Public ReadOnly Kind As Char, Text As String

    Public Sub New(kind As Char, text As String)
        Me.Kind = kind
        Me.Text = text
    End Sub

    Public Function [Is](ParamArray words As String()) As Boolean
        Return (Kind = "w"c OrElse Kind = "o"c) AndAlso words.Any(Function(x) x.Equals(Text, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The token as SQLite reads it: names in backquotes (no fallback to strings), strings in single quotes.</summary>
    Public Overrides Function ToString() As String
        If Kind = "q"c Then Return "`" & Text.Replace("`", "``") & "`"
        If Kind = "s"c Then Return "'" & Text.Replace("'", "''") & "'"
        Return Text
    End Function
End Class

Partial Friend Class Session
    Public Shared Folder As String
    Public Const Ext As String = ".sqlite"
    Private Shared ReadOnly FileLock As New Object
    Private Shared ReadOnly Generations As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
    Private Shared ReadOnly StatementWords As String() = {"begin", "select", "insert", "update", "delete", "drop", "create", "alter", "exec", "execute", "declare", "set", "use", "backup", "restore", "dbcc"}
    Private Shared ReadOnly StringFunctions As String() = {"quotename", "object_name", "object_schema_name", "ltrim", "rtrim", "replace", "upper", "lower"}
    Private Shared ReadOnly Errors As String()() = {
        New String() {"^no such table: (?:main\.|temp\.)?(.+)$", "208", "Invalid object name '{0}'."},
        New String() {"^no such column: (.+)$", "207", "Invalid column name '{0}'."},
        New String() {"^table `?(.+?)`? already exists$", "2714", "There is already an object named '{0}' in the database."},
        New String() {"^there is already another table or index with this name: (.+)$", "15335", "Error: The new name '{0}' is already in use as a OBJECT name and would cause a duplicate that is not permitted."},
        New String() {"^duplicate column name: (.+)$", "2705", "Column names in each table must be unique. Column name '{0}' is specified more than once."},
        New String() {"^(table .+ has \d+ columns but \d+ values were supplied|\d+ values for \d+ columns)$", "213", "Column name or number of supplied values does not match table definition."},
        New String() {"^NOT NULL constraint failed: [^.]+\.(.+)$", "515", "Cannot insert the value NULL into column '{0}'; column does not allow nulls. INSERT fails."},
        New String() {"^near ""(.+)"": syntax error$", "102", "Incorrect syntax near '{0}'."}}

    Private Database As SqliteDb
    Private CurrentDb, LoginDb As String
    Private Generation As Integer

    Friend Shared Function FromSqlite(message As String) As SqlError
        For Each e In Errors
            Dim m = Regex.Match(message, e(0))
            If m.Success Then Return New SqlError(CInt(e(1)), String.Format(e(2), m.Groups(1).Value))
        Next
        ' A SQLite message that matches none of the patterns above reaches the client as error
        ' 50000 with SQLite's own text, where SQL Server would give its own number and message.
        Return New SqlError(50000, message)
    End Function

    Private ReadOnly Property Db As SqliteDb
        Get
            If Database Is Nothing Then Throw New SqlError(911, "Database '" & CurrentDb & "' does not exist. Make sure that the name is entered correctly.")
            Return Database
        End Get
    End Property

    Private Shared Function NewVars(ParamArray pairs As Object()) As Dictionary(Of String, Object)
        Dim d As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For k = 0 To pairs.Length - 2 Step 2
            d(CStr(pairs(k))) = pairs(k + 1)
        Next
        Return d
    End Function

    ' ---- databases: one SQLite file each in Folder; a drop, rename or restore makes other sessions reopen theirs

    Private Shared Function DbFile(name As String) As String
        Return Directory.GetFiles(Folder, "*" & Ext).FirstOrDefault(Function(f) Path.GetFileNameWithoutExtension(f).Equals(name, StringComparison.OrdinalIgnoreCase))
    End Function

    Private Shared Function GenerationOf(name As String) As Integer
        SyncLock FileLock
            Dim g = 0
            Generations.TryGetValue(name, g)
            Return g
        End SyncLock
    End Function

    Private Shared Sub Changed(name As String)
        SyncLock FileLock
            Generations(name) = GenerationOf(name) + 1
        End SyncLock
    End Sub

    Private Sub UseDatabase(name As String)
        Dim file = DbFile(name)
        If file Is Nothing Then Throw New SqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
        Dim db As New SqliteDb(file, False)
        Const NameOfId = "SELECT name FROM sqlite_master WHERE type IN ('table', 'view') AND rowid = @i"
        ' Takes one argument and has no length check, while SQL Server's QUOTENAME also takes a
        ' quote character and gives NULL for input over 128 characters.
        db.AddFunction("quotename", 1, Function(a) If(IsDBNull(a(0)), a(0), "[" & CStr(a(0)).Replace("]", "]]") & "]"))
        db.AddFunction("len", 1, Function(a) If(IsDBNull(a(0)), a(0), CStr(a(0)).TrimEnd(" "c).Length))
        ' ObjectName drops any database and schema prefix, so other.dbo.t is looked up in the
        ' current file, and only tables and views have ids, while SQL Server also finds
        ' procedures, functions and constraints.
        db.AddFunction("object_id", 1, Function(a) If(IsDBNull(a(0)), a(0), db.Scalar("SELECT rowid FROM sqlite_master WHERE type IN ('table', 'view') AND name = @n COLLATE NOCASE", NewVars("@n", ObjectName(CStr(a(0)))))))
        db.AddFunction("object_name", 1, Function(a) db.Scalar(NameOfId, NewVars("@i", a(0))))
        db.AddFunction("object_schema_name", 1, Function(a) If(IsDBNull(db.Scalar(NameOfId, NewVars("@i", a(0)))), DBNull.Value, "dbo"))
        CloseDb()
        Database = db
        CurrentDb = Path.GetFileNameWithoutExtension(file)
        Generation = GenerationOf(CurrentDb)
    End Sub

    Private Sub CloseDb()
        If Database IsNot Nothing Then Database.Dispose()
        Database = Nothing
    End Sub

    ''' <summary>Reopens the session's database when another session dropped, renamed or restored it.</summary>
    Private Sub Refresh()
        If CurrentDb Is Nothing OrElse GenerationOf(CurrentDb) = Generation Then Return
        InTran = False
        Try
            UseDatabase(CurrentDb)
        Catch ex As SqlError
            CloseDb()
        End Try
    End Sub

    ''' <summary>A pooled connection taken again: back to the login database, no open transaction.</summary>
    Private Sub ResetSession()
        Try
            If InTran AndAlso Database IsNot Nothing Then Database.Execute("ROLLBACK")
        Catch ex As SqlError
        End Try
        InTran = False
        If LoginDb Is Nothing OrElse LoginDb.Equals(CurrentDb, StringComparison.OrdinalIgnoreCase) Then Return
        Try
            UseDatabase(LoginDb)
        Catch ex As SqlError
            CloseDb()
            CurrentDb = LoginDb
        End Try
    End Sub

    Private Sub ListDatabases()
        Db.Execute("CREATE TEMP TABLE IF NOT EXISTS sysdatabases (name varchar(128) COLLATE NOCASE, dbid int, filename varchar(260))")
        Db.Execute("DELETE FROM temp.sysdatabases")
        Dim names = Directory.GetFiles(Folder, "*" & Ext).Select(Function(f) Path.GetFileNameWithoutExtension(f)).OrderBy(Function(n) If(n = "master", "", n)).ToList()
        ' dbid is the position in this list (master first, then by name), so ids shift when a
        ' database is created or dropped, while SQL Server keeps each database's id, and its
        ' sysdatabases has many more columns.
        For k = 0 To names.Count - 1
            Db.Execute("INSERT INTO temp.sysdatabases VALUES (@n, @i, @f)", NewVars("@n", names(k), "@i", k + 1, "@f", Path.Combine(Folder, names(k) & Ext)))
        Next
    End Sub

    Private Sub DatabaseStatement(verb As String, t As List(Of Token), vars As Dictionary(Of String, Object))
        Dim name = TextOf(t(If(verb = "dbcc", 3, 2)), vars), eq = t.FindIndex(Function(x) x.Is("="))
        SyncLock FileLock
            Dim file = DbFile(name)
            If file Is Nothing AndAlso verb = "drop" Then Throw New SqlError(3701, "Cannot drop the database '" & name & "', because it does not exist or you do not have permission.")
            If file Is Nothing AndAlso verb <> "create" AndAlso verb <> "restore" Then Throw New SqlError(911, "Database '" & name & "' does not exist. Make sure that the name is entered correctly.")
            Select Case verb
                Case "create"
                    If file IsNot Nothing Then Throw New SqlError(1801, "Database '" & name & "' already exists. Choose a different database name.")
                    Using New SqliteDb(Path.Combine(Folder, name & Ext), True)
                    End Using
                Case "drop"
                    ' Only this session's own use is checked, while SQL Server refuses the drop
                    ' while any connection uses the database; here other sessions find it gone
                    ' when they next refresh.
                    If name.Equals(CurrentDb, StringComparison.OrdinalIgnoreCase) Then Throw New SqlError(3702, "Cannot drop database """ & name & """ because it is currently in use.")
                    IO.File.Delete(file)
                    Changed(name)
                Case "alter"
                    ' MODIFY NAME = [new] renames the file; SET RECOVERY and other options have no SQLite counterpart.
                    Dim m = t.FindIndex(Function(x) x.Is("modify"))
                    If m > 0 Then
                        Dim newName = TextOf(t(m + 3), vars)
                        If DbFile(newName) IsNot Nothing Then Throw New SqlError(1801, "Database '" & newName & "' already exists. Choose a different database name.")
                        IO.File.Move(file, Path.Combine(Folder, newName & Ext))
                        Changed(name)
                        Changed(newName)
                    End If
                Case "backup"
                    Dim target = TextOf(t(eq + 1), vars)
                    Try
                        If IO.File.Exists(target) Then IO.File.Delete(target)
                        Using source As New SqliteDb(file, False)
                            ' The target file is replaced by a SQLite copy, while SQL Server by
                            ' default appends a backup set to an existing device (NOINIT).
                            source.Execute("VACUUM INTO @p", NewVars("@p", target))
                        End Using
                    Catch ex As Exception
                        Throw New SqlError(3201, "Cannot open backup device '" & target & "'. Operating system error: " & ex.Message)
                    End Try
                Case "restore"
                    ' WITH options such as MOVE and REPLACE are not read, and only a SQLite file
                    ' is accepted as a backup.
                    Dim source = TextOf(t(eq + 1), vars), head(15) As Byte
                    If Not IO.File.Exists(source) Then Throw New SqlError(3201, "Cannot open backup device '" & source & "'. Operating system error 2(The system cannot find the file specified.).")
                    Using s = IO.File.OpenRead(source)
                        s.Read(head, 0, 16)
                    End Using
                    If Encoding.ASCII.GetString(head) <> "SQLite format 3" & Chr(0) Then Throw New SqlError(3241, "The media family on device '" & source & "' is incorrectly formed. SQL Server cannot process this media family.")
                    If name.Equals(CurrentDb, StringComparison.OrdinalIgnoreCase) Then Throw New SqlError(3102, "RESTORE cannot process database '" & name & "' because it is in use by this session. It is recommended that the master database be used when performing this operation.")
                    IO.File.Copy(source, If(file, Path.Combine(Folder, name & Ext)), True)
                    Changed(name)
                Case Else ' DBCC SHRINKDATABASE ([name], percent)
                    ' The percentage is ignored, and VACUUM rebuilds the whole file.
                    Using target As New SqliteDb(file, False)
                        target.Execute("VACUUM")
                    End Using
            End Select
        End SyncLock
    End Sub

    ' ---- batches

    ''' <summary>Runs a batch; each statement's results go to the client and the first error ends it (sent as an ERROR token).</summary>
    Private Function RunBatch(sql As String, vars As Dictionary(Of String, Object)) As Boolean
        Try
            RunText(sql, vars)
            Return True
        Catch ex As Exception
            Dim e = If(TryCast(ex, SqlError), New SqlError(50000, ex.Message))
            ErrorToken(e.Number, e.Class, e.Message)
            Console.Error.WriteLine("[" & CurrentDb & "] error " & e.Number & ": " & e.Message & "  <-  " & sql)
            Return False
        End Try
    End Function

    Private Sub RunText(sql As String, vars As Dictionary(Of String, Object))
        Dim t = Tokenize(sql), i = 0
        RunBlock(t, i, vars, False, True)
    End Sub

    Private Sub RunBlock(t As List(Of Token), ByRef i As Integer, vars As Dictionary(Of String, Object), inBlock As Boolean, run As Boolean)
        While i < t.Count
            If t(i).Is(";") Then
                i += 1
            ElseIf inBlock AndAlso t(i).Is("end") Then
                i += 1
                Return
            Else
                RunOne(t, i, vars, run)
            End If
        End While
    End Sub

    ''' <summary>One statement: BEGIN..END, IF condition statement, or a plain statement up to ";" or END.</summary>
    Private Sub RunOne(t As List(Of Token), ByRef i As Integer, vars As Dictionary(Of String, Object), run As Boolean)
        If t(i).Is("begin") AndAlso Not (i + 1 < t.Count AndAlso t(i + 1).Is("tran", "transaction")) Then
            i += 1
            RunBlock(t, i, vars, True, run)
            Return
        End If
        Dim start = i, depth = 0
        ' ELSE is not recognised: after the IF's statement it begins a plain statement that goes
        ' to SQLite, where SQL Server would run it when the condition is false.
        If t(i).Is("if") Then
            i += 1
            While i < t.Count AndAlso Not (depth = 0 AndAlso i > start + 1 AndAlso t(i).Is(StatementWords))
                If t(i).Is("(") Then depth += 1
                If t(i).Is(")") Then depth -= 1
                i += 1
            End While
            Dim ok = run AndAlso CLng(Db.Scalar("SELECT CASE WHEN " & Rewrite(t.GetRange(start + 1, i - start - 1), vars) & " THEN 1 ELSE 0 END", vars)) = 1
            If i < t.Count Then RunOne(t, i, vars, ok)
            Return
        End If
        While i < t.Count AndAlso Not (depth = 0 AndAlso t(i).Is(";", "end"))
            If t(i).Is("(") Then depth += 1
            If t(i).Is(")") Then depth -= 1
            i += 1
        End While
        If i = start Then Throw New SqlError(156, "Incorrect syntax near the keyword '" & t(i).Text & "'.")
        If run Then Statement(t.GetRange(start, i - start), vars)
    End Sub

    Private Sub Statement(t As List(Of Token), vars As Dictionary(Of String, Object))
        Dim w0 = t(0).Text.ToLowerInvariant(), w1 = If(t.Count > 1, t(1).Text.ToLowerInvariant(), "")
        If w0 = "declare" Then
            Dim eq = t.FindIndex(Function(x) x.Is("="))
            ' The declared type is not applied and only the first variable is set: DECLARE @x int
            ' = '5' keeps the string "5", where SQL Server stores the int 5.
            vars(t(1).Text) = If(eq < 0, DBNull.Value, Db.Scalar("SELECT " & Rewrite(t.Skip(eq + 1).ToList(), vars), vars))
        ElseIf w0 = "exec" OrElse w0 = "execute" Then
            Dim args = SplitList(t, 2, t.Count).Select(Function(a) ValueOf(a(0), vars)).ToList()
            If w1 = "sp_executesql" Then
                ' Parameter definitions and values after the statement text are ignored, so the
                ' inner batch starts with no variables, while SQL Server passes them in.
                RunText(CStr(args(0)), NewVars())
            ElseIf w1 = "sp_rename" Then
                ' Only tables are renamed and the object type argument is ignored, so renaming
                ' 't.c' to 'd' renames a table named c, where SQL Server renames the column.
                Db.Execute("ALTER TABLE " & New Token("q"c, ObjectName(CStr(args(0)))).ToString() & " RENAME TO " & New Token("q"c, CStr(args(1))).ToString())
                StatementDone(0, 0)
            Else
                Throw New SqlError(2812, "Could not find stored procedure '" & t(1).Text & "'.")
            End If
        ElseIf w0 = "use" Then
            Dim old = CurrentDb
            UseDatabase(TextOf(t(1), vars))
            EnvChange(1, CurrentDb, old)
            StatementDone(0, 0)
        ElseIf w0 = "dbcc" OrElse w1 = "database" AndAlso {"create", "drop", "alter", "backup", "restore"}.Contains(w0) Then
            DatabaseStatement(w0, t, vars)
            StatementDone(0, 0)
        ElseIf w0 = "create" AndAlso w1 = "table" AndAlso t.Any(Function(x) x.Is("(")) Then
            Dim o = t.FindIndex(Function(x) x.Is("(")), c = Closing(t, o)
            Db.Execute(Rewrite(t.Take(o).ToList(), vars) & " (" & String.Join(", ", SplitList(t, o + 1, c).Select(AddressOf ColumnDef)) & ") " & Rewrite(t.Skip(c + 1).ToList(), vars), vars)
            StatementDone(0, 0)
        ElseIf w0 = "alter" AndAlso w1 = "table" Then
            AlterTable(t, vars)
            StatementDone(0, 0)
        Else
            If w0 = "insert" Then AddColumnList(t)
            Dim r = Db.Execute(Rewrite(t, vars), vars), command = Array.IndexOf({"insert", "delete", "update"}, w0)
            If command <> 1 AndAlso command >= 0 Then EmptyToZero(t, vars)
            If r.Names.Count > 0 Then
                SendRows(r)
            Else
                StatementDone(If(command < 0, 0, &HC3 + command), r.Changes)
            End If
        End If
    End Sub

    Private Shared Function ValueOf(k As Token, vars As Dictionary(Of String, Object)) As Object
        Dim v As Object = Nothing
        If k.Kind <> "p"c Then Return k.Text
        If Not vars.TryGetValue(k.Text, v) Then Throw New SqlError(137, "Must declare the scalar variable """ & k.Text & """.")
        Return v
    End Function

    Private Shared Function TextOf(k As Token, vars As Dictionary(Of String, Object)) As String
        Return CStr(ValueOf(k, vars))
    End Function

    ''' <summary>The object's own name from "x", "[dbo].[x]" or "dbo.x".</summary>
    Private Shared Function ObjectName(s As String) As String
        If s.IndexOfAny("[."" ".ToCharArray()) < 0 Then Return s
        Dim names = Tokenize(s).Where(Function(x) x.Kind = "w"c OrElse x.Kind = "q"c).ToList()
        Return If(names.Count > 0, names.Last().Text, s)
    End Function

    ' ---- tables

    ''' <summary>A column definition for SQLite: IDENTITY becomes an AUTOINCREMENT key, string columns compare without case.</summary>
    Private Function ColumnDef(d As List(Of Token)) As String
        ' Seed and increment are ignored (numbering starts at 1, step 1), other clauses of the
        ' column are dropped, and the column becomes the primary key, which IDENTITY alone does
        ' not do in SQL Server.
        If d.Any(Function(x) x.Is("identity")) Then Return d(0).ToString() & " INTEGER PRIMARY KEY AUTOINCREMENT"
        If d.Count < 2 OrElse Not d(1).Is("varchar", "nvarchar", "char", "nchar", "text", "ntext") Then Return Rewrite(d, Nothing)
        Dim k = If(d.Count > 2 AndAlso d(2).Is("("), Closing(d, 2) + 1, 2)
        ' A length such as varchar(10) is only kept as text: SQLite stores longer strings whole,
        ' where SQL Server rejects them with a truncation error.
        Return Rewrite(d.Take(k).ToList(), Nothing) & " COLLATE NOCASE " & Rewrite(d.Skip(k).ToList(), Nothing)
    End Function

    ''' <summary>INSERT INTO t VALUES (...) names every column but the identity, as SQL Server fills that one itself.</summary>
    Private Sub AddColumnList(t As List(Of Token))
        Dim v = t.FindIndex(Function(x) x.Is("values")), n = If(t.Count > 1 AndAlso t(1).Is("into"), 2, 1)
        If v <= n OrElse t.Skip(n).Take(v - n).Any(Function(x) x.Is("(")) Then Return
        ' Any column declared INTEGER PRIMARY KEY is left out, not only an IDENTITY one, while SQL
        ' Server leaves out only IDENTITY columns.
        Dim cols = Db.Execute("SELECT name FROM pragma_table_info(@t) WHERE NOT (pk = 1 AND type = 'INTEGER')", NewVars("@t", t(v - 1).Text)).Rows
        If cols.Count = 0 Then Return
        Dim list As New List(Of Token) From {New Token("o"c, "(")}
        For Each c In cols
            If list.Count > 1 Then list.Add(New Token("o"c, ","))
            list.Add(New Token("q"c, CStr(c(0))))
        Next
        list.Add(New Token("o"c, ")"))
        t.InsertRange(v, list)
    End Sub

    ''' <summary>After an INSERT or UPDATE that was handed '': SQL Server stores '' in an int, bit, float, real or
    ''' money column as 0, while SQLite keeps the text, so those columns' '' become 0.</summary>
    Private Sub EmptyToZero(t As List(Of Token), vars As Dictionary(Of String, Object))
        If Not t.Any(Function(x) x.Kind = "s"c AndAlso x.Text = "") AndAlso Not vars.Values.Any(Function(v) TypeOf v Is String AndAlso CStr(v) = "") Then Return
        Dim k = If(t(0).Is("insert") AndAlso t.Count > 1 AndAlso t(1).Is("into"), 2, 1)
        While k + 2 < t.Count AndAlso t(k + 1).Is(".")
            k += 2
        End While
        If k >= t.Count Then Return
        Dim sets As New List(Of String), empties As New List(Of String)
        For Each c In Db.Execute("SELECT name, type FROM pragma_table_info(@t)", NewVars("@t", t(k).Text)).Rows
            If Not Regex.IsMatch(CStr(c(1)), "^\s*(int|bigint|smallint|tinyint|bit|float|real|money|smallmoney)\b", RegexOptions.IgnoreCase) Then Continue For
            Dim col = New Token("q"c, CStr(c(0))).ToString(), empty = "(typeof(" & col & ") = 'text' AND " & col & " = '')"
            sets.Add(col & " = CASE WHEN " & empty & " THEN 0 ELSE " & col & " END")
            empties.Add(empty)
        Next
        ' One statement for all of them, writing only the rows that hold such a ''.
        If sets.Count > 0 Then Db.Execute("UPDATE " & New Token("q"c, t(k).Text).ToString() & " SET " & String.Join(", ", sets) & " WHERE " & String.Join(" OR ", empties))
    End Sub

    ''' <summary>ALTER TABLE t ADD c type, ... (all or none) | ALTER COLUMN c type | DROP COLUMN c.</summary>
    Private Sub AlterTable(t As List(Of Token), vars As Dictionary(Of String, Object))
        Dim a = t.FindIndex(3, Function(x) x.Is("add", "alter", "drop"))
        If a < 0 Then Throw New SqlError(102, "Incorrect syntax near '" & t.Last().Text & "'.")
        Dim table = Rewrite(t.GetRange(2, a - 2), vars)
        If t(a).Is("add") Then
            Db.Execute("SAVEPOINT alter_table")
            Try
                For Each d In SplitList(t, a + 1, t.Count)
                    Db.Execute("ALTER TABLE " & table & " ADD COLUMN " & ColumnDef(d))
                Next
                Db.Execute("RELEASE alter_table")
            Catch
                Db.Execute("ROLLBACK TO alter_table")
                Db.Execute("RELEASE alter_table")
                Throw
            End Try
        ElseIf t(a).Is("alter") Then
            AlterColumn(table, t(a - 1).Text, t.Skip(a + 2).ToList())
        Else
            Db.Execute("ALTER TABLE " & table & " " & Rewrite(t.Skip(a).ToList(), vars))
        End If
    End Sub

    ''' <summary>SQLite cannot change a column's type: the table's stored definition is edited, then every value
    ''' of the column is stored again so that it takes the new type.</summary>
    Private Sub AlterColumn(table As String, name As String, def As List(Of Token))
        Dim sql = Db.Scalar("SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @n COLLATE NOCASE", NewVars("@n", name))
        If IsDBNull(sql) Then Throw New SqlError(4902, "Cannot find the object """ & name & """ because it does not exist or you do not have permissions.")
        Dim st = Tokenize(CStr(sql)), o = st.FindIndex(Function(x) x.Is("(")), c = Closing(st, o)
        Dim parts = SplitList(st, o + 1, c), defs = parts.Select(Function(d) String.Join(" ", d)).ToList()
        Dim k = parts.FindIndex(Function(d) d(0).Text.Equals(def(0).Text, StringComparison.OrdinalIgnoreCase))
        If k < 0 Then Throw New SqlError(4924, "ALTER TABLE ALTER COLUMN failed because column '" & def(0).Text & "' does not exist in table '" & name & "'.")
        defs(k) = ColumnDef(def)
        Dim version = CLng(Db.Scalar("PRAGMA schema_version"))
        Db.Execute("SAVEPOINT alter_column")
        Db.Execute("PRAGMA writable_schema = ON")
        Db.Execute("UPDATE sqlite_master SET sql = @s WHERE type = 'table' AND name = @n COLLATE NOCASE", NewVars("@s", String.Join(" ", st.Take(o + 1)) & " " & String.Join(", ", defs) & " " & String.Join(" ", st.Skip(c)), "@n", name))
        Db.Execute("PRAGMA schema_version = " & (version + 1))
        Db.Execute("PRAGMA writable_schema = OFF")
        Db.Execute("RELEASE alter_column")
        Dim col = New Token("q"c, def(0).Text).ToString()
        ' Values that do not fit the new type stay as they are (text stays text), where SQL Server
        ' fails the ALTER with a conversion error.
        Db.Execute("UPDATE " & table & " SET " & col & " = " & col)
    End Sub

    ' ---- tokens

    Friend Shared Function Tokenize(sql As String) As List(Of Token)
        Dim t As New List(Of Token), i = 0
        While i < sql.Length
            Dim c = sql(i), nx = If(i + 1 < sql.Length, sql(i + 1), Chr(0))
            If Char.IsWhiteSpace(c) Then
                i += 1
            ElseIf c = "-"c AndAlso nx = "-"c Then
                i = sql.IndexOf(vbLf, i)
                If i < 0 Then i = sql.Length
            ElseIf c = "/"c AndAlso nx = "*"c Then
                i = sql.IndexOf("*/", i + 2)
                i = If(i < 0, sql.Length, i + 2)
            ElseIf c = "'"c OrElse (c = "N"c OrElse c = "n"c) AndAlso nx = "'"c Then
                If c <> "'"c Then i += 1
                t.Add(New Token("s"c, Quoted(sql, i, "'"c)))
            ElseIf c = "["c OrElse c = """"c OrElse c = "`"c Then
                t.Add(New Token("q"c, Quoted(sql, i, If(c = "["c, "]"c, c))))
            ElseIf Char.IsDigit(c) OrElse c = "."c AndAlso Char.IsDigit(nx) Then
                Dim s = i
                While i < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "."c)
                    i += 1
                End While
                t.Add(New Token("n"c, sql.Substring(s, i - s)))
            ElseIf Char.IsLetter(c) OrElse "_@#".IndexOf(c) >= 0 Then
                Dim s = i
                i += 1
                While i < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse "_@#$".IndexOf(sql(i)) >= 0)
                    i += 1
                End While
                t.Add(New Token(If(c = "@"c, "p"c, "w"c), sql.Substring(s, i - s)))
            ElseIf i + 1 < sql.Length AndAlso {"<=", ">=", "<>", "!=", "||"}.Contains(sql.Substring(i, 2)) Then
                t.Add(New Token("o"c, sql.Substring(i, 2)))
                i += 2
            Else
                t.Add(New Token("o"c, c))
                i += 1
            End If
        End While
        Return t
    End Function

    Private Shared Function Quoted(sql As String, ByRef i As Integer, close As Char) As String
        Dim sb As New StringBuilder
        i += 1
        While i < sql.Length
            If sql(i) = close AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = close Then
                sb.Append(close)
                i += 2
            ElseIf sql(i) = close Then
                i += 1
                Return sb.ToString()
            Else
                sb.Append(sql(i))
                i += 1
            End If
        End While
        Throw New SqlError(105, "Unclosed quotation mark after the character string '" & sb.ToString() & "'.")
    End Function

    Private Shared Function Closing(t As List(Of Token), open As Integer) As Integer
        Dim depth = 0
        For i = open To t.Count - 1
            If t(i).Is("(") Then depth += 1
            If t(i).Is(")") Then
                depth -= 1
                If depth = 0 Then Return i
            End If
        Next
        Return t.Count
    End Function

    ''' <summary>The tokens from..upto-1 split at the commas outside parentheses.</summary>
    Private Shared Function SplitList(t As List(Of Token), from As Integer, upto As Integer) As List(Of List(Of Token))
        Dim parts As New List(Of List(Of Token)), part As New List(Of Token), depth = 0
        For i = from To Math.Min(upto, t.Count) - 1
            If t(i).Is("(") Then depth += 1
            If t(i).Is(")") Then depth -= 1
            If depth = 0 AndAlso t(i).Is(",") Then
                parts.Add(part)
                part = New List(Of Token)
            Else
                part.Add(t(i))
            End If
        Next
        If part.Count > 0 OrElse parts.Count > 0 Then parts.Add(part)
        Return parts
    End Function

    ''' <summary>T-SQL tokens as SQLite text: dbo. and database prefixes dropped, TOP n as LIMIT n, varchar(MAX) as
    ''' varchar, + between strings as ||, @@version as a string; sysdatabases is filled from the database files.</summary>
    Private Function Rewrite(t As List(Of Token), vars As Dictionary(Of String, Object)) As String
        Dim output As New List(Of String), limits As New Dictionary(Of Integer, String), calls As New Stack(Of String)
        Dim depth = 0, closed = "", prev As Token = Nothing, i = 0
        While i < t.Count
            Dim k = t(i), nx = If(i + 1 < t.Count, t(i + 1), New Token("o"c, ""))
            If (k.Kind = "w"c OrElse k.Kind = "q"c) AndAlso nx.Is(".") AndAlso i + 2 < t.Count AndAlso
                    (k.Text.Equals("dbo", StringComparison.OrdinalIgnoreCase) OrElse t(i + 2).Text.Equals("dbo", StringComparison.OrdinalIgnoreCase)) Then
                i += 2
                Continue While
            End If
            If k.Is("top") AndAlso prev IsNot Nothing AndAlso prev.Is("select", "distinct") Then
                ' TOP n PERCENT and WITH TIES are not handled, and TOP after UPDATE or DELETE is
                ' not rewritten.
                limits(depth) = If(nx.Is("("), t(i + 2).ToString(), nx.ToString())
                i += If(nx.Is("("), 4, 2)
                Continue While
            End If
            Dim s = k.ToString()
            If k.Is("varchar", "nvarchar", "varbinary") AndAlso nx.Is("(") AndAlso i + 3 < t.Count AndAlso t(i + 2).Is("max") Then
                i += 3
            ElseIf k.Is("(") Then
                calls.Push(If(prev IsNot Nothing AndAlso prev.Kind = "w"c, prev.Text.ToLowerInvariant(), ""))
                depth += 1
            ElseIf k.Is(")") AndAlso calls.Count > 0 Then
                If limits.ContainsKey(depth) Then output.Add("LIMIT " & limits(depth))
                limits.Remove(depth)
                depth -= 1
                closed = calls.Pop()
            ElseIf k.Is("+") AndAlso (IsText(prev, closed, vars) OrElse IsText(nx, "", vars)) Then
                s = "||"
            ElseIf k.Kind = "p"c AndAlso k.Text.Equals("@@version", StringComparison.OrdinalIgnoreCase) Then
                ' A fixed text naming SQLite's version, not SQL Server's product and version
                ' string.
                s = New Token("s"c, "SQL Server stand-in (TDS over SQLite " & SqliteDb.Version & ")").ToString()
            ElseIf k.Kind <> "s"c AndAlso k.Text.Equals("sysdatabases", StringComparison.OrdinalIgnoreCase) Then
                ListDatabases()
            End If
            output.Add(s)
            prev = k
            i += 1
        End While
        If limits.ContainsKey(0) Then output.Add("LIMIT " & limits(0))
        Return String.Join(" ", output)
    End Function

    ''' <summary>Whether the operand next to a + is a string: a literal, a string variable, or a string function.</summary>
    Private Shared Function IsText(k As Token, closed As String, vars As Dictionary(Of String, Object)) As Boolean
        Dim v As Object = Nothing
        If k Is Nothing Then Return False
        If k.Kind = "s"c Then Return True
        If k.Kind = "p"c Then Return vars IsNot Nothing AndAlso vars.TryGetValue(k.Text, v) AndAlso TypeOf v Is String
        If k.Kind = "w"c Then Return StringFunctions.Contains(k.Text.ToLowerInvariant())
        Return k.Is(")") AndAlso StringFunctions.Contains(closed)
    End Function
End Class
