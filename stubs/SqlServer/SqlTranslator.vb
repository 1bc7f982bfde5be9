' Stand-in for Microsoft SQL Server's query engine: runs the T-SQL that VelleDex sends, and creates each database
' from the schema script (005_VelleDex/sql/SolvenexEnvironmentTest.sql), on SQLite through Mono.Data.Sqlite.
' Translates only the T-SQL the project uses: [names], dbo., N'..', SCOPE_IDENTITY(), @@IDENTITY, @params (any
' case), ';'-separated batches, IDENTITY keys, and SELECT @var = ... in the stored procedure ResultSummary.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

''' <summary>What one statement gives back: a row set (Columns not Nothing) or a rows-affected count.</summary>
Public Class StmtResult
    Public Columns As List(Of SqlColumn)
    Public Rows As New List(Of Object())
    Public Count As Long
    ''' <summary>TDS CurCmd of the DONE token: SELECT C1, INSERT C3, DELETE C4, UPDATE C5.</summary>
    Public CurCmd As Integer
End Class

Public Class SqlColumn
    Public Name As String
    ''' <summary>T-SQL type, e.g. int, tinyint, bit, decimal(18,2), nvarchar(50), datetime, float.</summary>
    Public SqlType As String
End Class

''' <summary>A T-SQL error, sent to the client as an ERROR token.</summary>
Public Class SqlError
    Inherits Exception
    Public ReadOnly Number As Integer
    Public Sub New(number As Integer, message As String)
        MyBase.New(message)
        Me.Number = number
    End Sub
End Class

''' <summary>An OUTPUT parameter of a stored procedure after the call.</summary>
Public Class ProcOutput
    Public Name As String
    Public SqlType As String
    Public Value As Object
End Class

''' <summary>One database (Initial Catalog) = one SQLite file in the data directory.</summary>
Public Class Database

    Private Shared ReadOnly CreateLock As New Object
    Private ReadOnly mConn As SqliteConnection

    Public Sub New(dataDir As String, name As String, schemaPath As String)
        Dim file As String = Path.Combine(dataDir, Regex.Replace(name, "[^A-Za-z0-9_.-]", "_") & ".db")
        SyncLock CreateLock
            Dim isNew As Boolean = Not IO.File.Exists(file)
            mConn = New SqliteConnection("Data Source=" & file & ";Version=3;Default Timeout=30")
            mConn.Open()
            If isNew Then CreateSchema(IO.File.ReadAllText(schemaPath))
        End SyncLock
    End Sub

    Public Sub Close()
        mConn.Close()
    End Sub

#Region "Schema"

    Private Sub CreateSchema(script As String)
        Using tx As SqliteTransaction = mConn.BeginTransaction()
            Exec("CREATE TABLE __procedures (name TEXT PRIMARY KEY COLLATE NOCASE, definition TEXT NOT NULL)")
            For Each batch As String In Regex.Split(StripComments(script), "^\s*GO\s*$", RegexOptions.Multiline Or RegexOptions.IgnoreCase)
                Dim m As Match = Regex.Match(batch, "^\s*CREATE\s+PROC(?:EDURE)?\s+([\w.\[\]]+)", RegexOptions.IgnoreCase)
                If m.Success Then
                    ' The procedure is kept as written; ExecuteProcedure translates its body when called.
                    Using cmd As New SqliteCommand("INSERT INTO __procedures (name, definition) VALUES (@n, @d)", mConn)
                        cmd.Parameters.Add(New SqliteParameter("@n", ObjectName(m.Groups(1).Value)))
                        cmd.Parameters.Add(New SqliteParameter("@d", batch.Trim()))
                        cmd.ExecuteNonQuery()
                    End Using
                Else
                    For Each stmt As String In SplitStatements(batch)
                        If stmt.Trim() <> "" Then CreateTable(stmt)
                    Next
                End If
            Next
            tx.Commit()
        End Using
    End Sub

    Private Sub CreateTable(stmt As String)
        Dim sql As String = Translate(stmt)
        If Not Regex.IsMatch(sql, "^\s*CREATE\s+TABLE\b", RegexOptions.IgnoreCase) Then
            ' The schema script may hold only CREATE TABLE and CREATE PROCEDURE batches; any other
            ' statement, such as CREATE INDEX, ALTER TABLE or INSERT, raises this error in the
            ' stub, where SQL Server would run it.
            Throw New SqlError(102, "Schema script: only CREATE TABLE and CREATE PROCEDURE are supported: " & stmt.Trim())
        End If
        ' x int IDENTITY(1,1) NOT NULL PRIMARY KEY  ->  x INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL
        sql = Regex.Replace(sql, "\bint\s+IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)((?:\s+NOT\s+NULL)?)\s+PRIMARY\s+KEY",
                            "INTEGER PRIMARY KEY AUTOINCREMENT$1", RegexOptions.IgnoreCase)
        ' Text compares case-insensitively, as under SQL Server's default collation.
        sql = Regex.Replace(sql, "\bn?(?:var)?char\s*\(\s*(?:\d+|max)\s*\)", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase)
        Exec(sql)

        ' decimal(p,s) columns keep values rounded to s places, so what is stored is what a SELECT returns and
        ' the adapters' optimistic WHERE (Original_X = X) compares equal.
        Dim table As String = Regex.Match(sql, "CREATE\s+TABLE\s+""?(\w+)", RegexOptions.IgnoreCase).Groups(1).Value
        Dim rounds As New List(Of String)
        Using cmd As New SqliteCommand("PRAGMA table_info(""" & table & """)", mConn)
            Using r As SqliteDataReader = cmd.ExecuteReader()
                While r.Read()
                    Dim t As Match = Regex.Match(CStr(r("type")), "^(?:decimal|numeric)\s*\(\s*\d+\s*,\s*(\d+)\s*\)", RegexOptions.IgnoreCase)
                    If t.Success Then rounds.Add(String.Format("""{0}"" = round(""{0}"", {1})", r("name"), t.Groups(1).Value))
                End While
            End Using
        End Using
        If rounds.Count > 0 Then
            For Each ev As String In {"INSERT", "UPDATE"}
                Exec(String.Format("CREATE TRIGGER ""{0}_round_{1}"" AFTER {1} ON ""{0}"" BEGIN UPDATE ""{0}"" SET {2} WHERE rowid = NEW.rowid; END",
                                   table, ev, String.Join(", ", rounds)))
            Next
        End If
    End Sub

    Private Sub Exec(sql As String)
        Using cmd As New SqliteCommand(sql, mConn)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

#End Region

#Region "Batches and procedures"

    ''' <summary>Runs a batch; params are keyed by lower-case name without '@'. Results so far are in results when it throws.</summary>
    Public Sub ExecuteBatch(sql As String, params As Dictionary(Of String, Object), results As List(Of StmtResult))
        For Each stmt As String In SplitStatements(StripComments(sql))
            Dim t As String = Translate(stmt)
            Dim kw As String = FirstWord(t)
            ' Every statement starting with SET is dropped, so SET @var = ... assigns nothing and
            ' options such as NOCOUNT take no effect in this stub, unlike SQL Server, which
            ' applies both.
            If kw = "" OrElse kw = "SET" Then Continue For   ' SET NOCOUNT / NO_BROWSETABLE etc.: session options, no effect here
            results.Add(RunStatement(t, kw, params))
        Next
    End Sub

    ''' <summary>Runs the stored procedure name with the given arguments (keyed by lower-case name without '@').</summary>
    Public Function ExecuteProcedure(name As String, args As Dictionary(Of String, Object), results As List(Of StmtResult)) As List(Of ProcOutput)
        Dim def As Object
        Using cmd As New SqliteCommand("SELECT definition FROM __procedures WHERE name = @n", mConn)
            cmd.Parameters.Add(New SqliteParameter("@n", ObjectName(name)))
            def = cmd.ExecuteScalar()
        End Using
        If def Is Nothing Then Throw New SqlError(2812, "Could not find stored procedure '" & name & "'.")

        Dim m As Match = Regex.Match(CStr(def), "^\s*CREATE\s+PROC(?:EDURE)?\s+[\w.\[\]]+(?<params>.*?)\bAS\b(?<body>.*)$",
                                     RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Dim vars As New Dictionary(Of String, Object)
        Dim outputs As New List(Of ProcOutput)
        For Each p As Match In Regex.Matches(m.Groups("params").Value, "@(\w+)\s+(\w+(?:\s*\([^)]*\))?)(\s+OUT(?:PUT)?\b)?", RegexOptions.IgnoreCase)
            Dim key As String = p.Groups(1).Value.ToLowerInvariant()
            ' A parameter the call leaves out becomes NULL, and any default written in the
            ' procedure's declaration is ignored, unlike SQL Server, which uses the default or
            ' fails with error 201 when there is none.
            vars(key) = If(args.ContainsKey(key), args(key), DBNull.Value)
            If p.Groups(3).Success Then outputs.Add(New ProcOutput With {.Name = p.Groups(1).Value, .SqlType = p.Groups(2).Value})
        Next

        Dim body As String = Regex.Replace(m.Groups("body").Value, "^\s*BEGIN\b|\bEND\s*;?\s*$", "", RegexOptions.IgnoreCase)
        ' Statements in the body must be separated by ';' and simply run one after another, so
        ' DECLARE, IF, WHILE or RETURN reach SQLite as written and fail there, unlike SQL Server,
        ' which runs T-SQL control flow and needs no ';' between statements.
        For Each stmt As String In SplitStatements(body)
            Dim t As String = Translate(stmt)
            Dim kw As String = FirstWord(t)
            If kw = "" OrElse kw = "SET" Then Continue For
            Dim targets As New List(Of String)
            Dim assign As String = If(kw = "SELECT", RewriteAssignments(t, targets), Nothing)
            If assign Is Nothing Then
                results.Add(RunStatement(t, kw, vars))
            Else
                ' SELECT @a = x, @b = y FROM ...: the variables take the row's values (unchanged when no row).
                Dim r As StmtResult = RunStatement(assign, kw, vars)
                If r.Rows.Count > 0 Then
                    For i As Integer = 0 To targets.Count - 1
                        vars(targets(i)) = r.Rows(r.Rows.Count - 1)(i)
                    Next
                End If
            End If
        Next
        For Each o As ProcOutput In outputs
            o.Value = vars(o.Name.ToLowerInvariant())
        Next
        Return outputs
    End Function

    Private Function RunStatement(sql As String, kw As String, params As Dictionary(Of String, Object)) As StmtResult
        Using cmd As New SqliteCommand(sql, mConn)
            For Each name As String In ParamNames(sql)
                If Not params.ContainsKey(name) Then Throw New SqlError(137, "Must declare the scalar variable ""@" & name & """.")
                cmd.Parameters.Add(New SqliteParameter("@" & name, ToSqlite(params(name))))
            Next
            Dim res As New StmtResult
            If kw = "SELECT" Then
                res.CurCmd = &HC1
                res.Columns = New List(Of SqlColumn)
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    For i As Integer = 0 To r.FieldCount - 1
                        res.Columns.Add(New SqlColumn With {.Name = r.GetName(i), .SqlType = r.GetDataTypeName(i)})
                    Next
                    While r.Read()
                        Dim vals(r.FieldCount - 1) As Object
                        For i As Integer = 0 To r.FieldCount - 1
                            vals(i) = r.GetValue(i)
                        Next
                        res.Rows.Add(vals)
                    End While
                End Using
                ' Expression columns (count(*), MAX(..), last_insert_rowid()) have no declared type: take it from the values.
                For i As Integer = 0 To res.Columns.Count - 1
                    If String.IsNullOrEmpty(res.Columns(i).SqlType) Then res.Columns(i).SqlType = TypeOfValues(res.Rows, i)
                Next
                res.Count = res.Rows.Count
            Else
                Select Case kw
                    Case "INSERT" : res.CurCmd = &HC3
                    Case "DELETE" : res.CurCmd = &HC4
                    Case "UPDATE" : res.CurCmd = &HC5
                End Select
                res.Count = Math.Max(cmd.ExecuteNonQuery(), 0)
            End If
            Return res
        End Using
    End Function

    Private Shared Function TypeOfValues(rows As List(Of Object()), col As Integer) As String
        For Each row As Object() In rows
            Dim v As Object = row(col)
            If TypeOf v Is Long OrElse TypeOf v Is Integer Then
                Return If(CLng(v) > Integer.MaxValue OrElse CLng(v) < Integer.MinValue, "bigint", "int")
            ElseIf TypeOf v Is Double Then
                Return "float"
            ElseIf TypeOf v Is String Then
                Return If(CStr(v).Length > 4000, "nvarchar(max)", "nvarchar(4000)")
            End If
        Next
        ' A column with no declared type and no non-null value is reported as int, where SQL
        ' Server would report the expression's own type.
        Return "int"
    End Function

    ''' <summary>A parameter value as SQLite stores it: datetime as ISO text with milliseconds, decimal as its digits.</summary>
    Private Shared Function ToSqlite(v As Object) As Object
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return DBNull.Value
        If TypeOf v Is DateTime Then Return CDate(v).ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture)
        If TypeOf v Is Decimal Then
            ' SQLite turns the text into the same REAL as round(x, s) in the rounding triggers.
            Dim s As String = CDec(v).ToString(CultureInfo.InvariantCulture)
            If s.Contains(".") Then s = s.TrimEnd("0"c).TrimEnd("."c)
            Return s
        End If
        If TypeOf v Is Boolean Then Return If(CBool(v), 1L, 0L)
        If TypeOf v Is Byte OrElse TypeOf v Is Short OrElse TypeOf v Is Integer Then Return CLng(v)
        If TypeOf v Is Single Then Return CDbl(v)
        Return v
    End Function

#End Region

#Region "Translation"

    Friend Shared Function ObjectName(name As String) As String
        Dim n As String = name.Replace("[", "").Replace("]", "").Trim()
        If n.StartsWith("dbo.", StringComparison.OrdinalIgnoreCase) Then n = n.Substring(4)
        Return n
    End Function

    Private Shared Function FirstWord(sql As String) As String
        Return Regex.Match(sql, "^[\s(]*(\w+)").Groups(1).Value.ToUpperInvariant()
    End Function

    ''' <summary>Removes -- and /* */ comments outside string literals.</summary>
    Friend Shared Function StripComments(sql As String) As String
        Dim sb As New StringBuilder
        Dim i As Integer = 0
        While i < sql.Length
            Dim c As Char = sql(i)
            If c = "'"c Then
                Dim j As Integer = EndOfQuoted(sql, i, "'"c)
                sb.Append(sql, i, j - i)
                i = j
            ElseIf c = "-"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "-"c Then
                While i < sql.Length AndAlso sql(i) <> vbLf
                    i += 1
                End While
            ElseIf c = "/"c AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "*"c Then
                Dim j As Integer = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                i = If(j < 0, sql.Length, j + 2)
                sb.Append(" "c)
            Else
                sb.Append(c)
                i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    ''' <summary>Index just past the quoted run that starts at i (a doubled quote stays inside).</summary>
    Private Shared Function EndOfQuoted(sql As String, i As Integer, q As Char) As Integer
        Dim j As Integer = i + 1
        While j < sql.Length
            If sql(j) = q Then
                If j + 1 < sql.Length AndAlso sql(j + 1) = q Then
                    j += 2
                    Continue While
                End If
                Return j + 1
            End If
            j += 1
        End While
        Return sql.Length
    End Function

    ''' <summary>Splits a batch at the ';' outside strings and [names].</summary>
    Friend Shared Function SplitStatements(sql As String) As List(Of String)
        Dim list As New List(Of String)
        Dim start As Integer = 0
        Dim i As Integer = 0
        While i < sql.Length
            Select Case sql(i)
                Case "'"c, """"c
                    i = EndOfQuoted(sql, i, sql(i))
                Case "["c
                    i = EndOfQuoted(sql, i, "]"c)
                Case ";"c
                    list.Add(sql.Substring(start, i - start))
                    i += 1
                    start = i
                Case Else
                    i += 1
            End Select
        End While
        list.Add(sql.Substring(start))
        Return list
    End Function

    ''' <summary>One T-SQL statement in SQLite's dialect.</summary>
    Friend Shared Function Translate(sql As String) As String
        Dim sb As New StringBuilder
        Dim i As Integer = 0
        While i < sql.Length
            Dim c As Char = sql(i)
            If c = "'"c Then
                Dim j As Integer = EndOfQuoted(sql, i, "'"c)
                sb.Append(sql, i, j - i)
                i = j
            ElseIf c = "["c OrElse c = """"c Then
                Dim j As Integer = EndOfQuoted(sql, i, If(c = "["c, "]"c, """"c))
                Dim name As String = sql.Substring(i + 1, Math.Max(j - i - 2, 0))
                i = j
                If name.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso i < sql.Length AndAlso sql(i) = "."c Then
                    i += 1
                Else
                    sb.Append(""""c).Append(name.Replace("""", """""")).Append(""""c)
                End If
            ElseIf c = "@"c Then
                Dim isGlobal As Boolean = i + 1 < sql.Length AndAlso sql(i + 1) = "@"c
                Dim j As Integer = i + If(isGlobal, 2, 1)
                Dim k As Integer = j
                While k < sql.Length AndAlso (Char.IsLetterOrDigit(sql(k)) OrElse sql(k) = "_"c)
                    k += 1
                End While
                Dim word As String = sql.Substring(j, k - j)
                If isGlobal Then
                    ' Only @@IDENTITY is known; @@ROWCOUNT, @@ERROR and the other @@ functions
                    ' raise error 195 in this stub, unlike SQL Server, which provides them.
                    If Not word.Equals("IDENTITY", StringComparison.OrdinalIgnoreCase) Then Throw New SqlError(195, "'@@" & word & "' is not a recognized built-in function name.")
                    sb.Append("last_insert_rowid()")
                Else
                    sb.Append("@"c).Append(word.ToLowerInvariant())
                End If
                i = k
            ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                Dim k As Integer = i
                While k < sql.Length AndAlso (Char.IsLetterOrDigit(sql(k)) OrElse sql(k) = "_"c)
                    k += 1
                End While
                Dim word As String = sql.Substring(i, k - i)
                i = k
                If word.Equals("dbo", StringComparison.OrdinalIgnoreCase) AndAlso i < sql.Length AndAlso sql(i) = "."c Then
                    i += 1
                ElseIf (word = "N" OrElse word = "n") AndAlso i < sql.Length AndAlso sql(i) = "'"c Then
                    ' N'text' is 'text'
                ElseIf word.Equals("SCOPE_IDENTITY", StringComparison.OrdinalIgnoreCase) Then
                    ' SCOPE_IDENTITY() and @@IDENTITY both become SQLite's last inserted rowid,
                    ' whereas SQL Server keeps them apart, with @@IDENTITY also seeing rows
                    ' inserted by triggers.
                    Dim m As Match = Regex.Match(sql.Substring(i), "^\s*\(\s*\)")
                    i += m.Length
                    sb.Append("last_insert_rowid()")
                Else
                    sb.Append(word)
                End If
            Else
                sb.Append(c)
                i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    ''' <summary>The @names (lower case, without '@') a translated statement uses, outside strings and quoted names.</summary>
    Private Shared Function ParamNames(sql As String) As List(Of String)
        Dim names As New List(Of String)
        Dim i As Integer = 0
        While i < sql.Length
            Dim c As Char = sql(i)
            If c = "'"c OrElse c = """"c Then
                i = EndOfQuoted(sql, i, c)
            ElseIf c = "@"c Then
                Dim k As Integer = i + 1
                While k < sql.Length AndAlso (Char.IsLetterOrDigit(sql(k)) OrElse sql(k) = "_"c)
                    k += 1
                End While
                Dim n As String = sql.Substring(i + 1, k - i - 1)
                If Not names.Contains(n) Then names.Add(n)
                i = k
            Else
                i += 1
            End If
        End While
        Return names
    End Function

    ''' <summary>SELECT @a = x, @b = y FROM ... becomes SELECT x, y FROM ... (targets get a, b); Nothing when it assigns nothing.</summary>
    Private Shared Function RewriteAssignments(sql As String, targets As List(Of String)) As String
        Dim start As Integer = Regex.Match(sql, "^\s*SELECT\s+", RegexOptions.IgnoreCase).Length
        Dim items As New List(Of String)
        Dim depth As Integer = 0
        Dim itemStart As Integer = start
        Dim listEnd As Integer = sql.Length
        Dim i As Integer = start
        While i < sql.Length
            Dim c As Char = sql(i)
            If c = "'"c OrElse c = """"c Then
                i = EndOfQuoted(sql, i, c)
                Continue While
            ElseIf c = "("c Then
                depth += 1
            ElseIf c = ")"c Then
                depth -= 1
            ElseIf depth = 0 AndAlso c = ","c Then
                items.Add(sql.Substring(itemStart, i - itemStart))
                itemStart = i + 1
            ElseIf depth = 0 AndAlso Regex.IsMatch(sql.Substring(i), "^FROM\b", RegexOptions.IgnoreCase) AndAlso
                   (i = 0 OrElse Not (Char.IsLetterOrDigit(sql(i - 1)) OrElse sql(i - 1) = "_"c)) Then
                listEnd = i
                Exit While
            End If
            i += 1
        End While
        items.Add(sql.Substring(itemStart, listEnd - itemStart))
        Dim exprs As New List(Of String)
        For Each item As String In items
            Dim m As Match = Regex.Match(item, "^\s*@(\w+)\s*=(.*)$", RegexOptions.Singleline)
            If Not m.Success Then Return Nothing
            targets.Add(m.Groups(1).Value)
            exprs.Add(m.Groups(2).Value.Trim())
        Next
        Return "SELECT " & String.Join(", ", exprs) & " " & sql.Substring(listEnd)
    End Function

#End Region

End Class
