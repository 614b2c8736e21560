' Stand-in for the Access database engine: translates the Jet SQL the program writes into SQLite (see the type table in JetSqlite.vb).
' Statements: CREATE PROCEDURE (saved query -> view; a TRANSFORM crosstab -> a view over the pivot values found, built
' again whenever a statement names it; its Jet text is kept in the table JetCrosstab), DROP TABLE (a view too), CREATE TABLE / ALTER TABLE ADD|ALTER|DROP COLUMN with Jet types, SELECT … INTO,
' INSERT INTO t SELECT (fields matched by name), UPDATE a INNER JOIN b ON … SET …, TRANSFORM … PIVOT.
' Expressions: & (Null counts as ''), TOP n, IsNull(x), Left$/Left/Right (-> JetLeft/JetRight), DateValue('<date in the current culture>'), a SELECT-list alias
' used again in the same list. Val, Len, JetLeft, JetRight, Format, Int, Year, First are user functions (JetFunctions.vb);
' IIF, Round, TRUE/FALSE and [names] are SQLite's own.
' ALTER COLUMN: a Text(n) width change is a no-op (SQLite keeps any length); another type rewrites the column's declared
' type in the schema (PRAGMA writable_schema), which changes how the values read back, not the stored values.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

''' <summary>
''' Translates Jet SQL into SQLite for JetSqliteCommand. Prepare picks a statement's form by regex,
''' runs any steps SQLite can't do in one statement directly on the connection, and returns the
''' SQLite text still to run, or Nothing when everything is done. Expr splits the text into Tok
''' items (the token text, plus whether whitespace came before it), rewrites that list in several
''' passes and joins it back. Before most statements run, any saved crosstab they name is rebuilt as
''' a view. Load reads a whole result into a DataTable, which the command wraps in a reader.
''' </summary>
Friend Class Tok
    Public T As String
    Public Sp As Boolean
    Public Sub New(sText As String, blnSpace As Boolean)
        T = sText
        Sp = blnSpace
    End Sub
End Class

Friend NotInheritable Class JetSql

    Private Const RO As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
    ''' <summary>Table holding each saved crosstab's Jet text, so that its view can be built again.</summary>
    Friend Const Registry As String = "JetCrosstab"
    Private Shared ReadOnly TokRx As New Regex("(\s*)('(?:[^']|'')*'|""(?:[^""]|"""")*""|\[[^\]]*\]|\d+(?![eE][-+]?\d+\b)[\p{L}_][\p{L}\p{N}_$]*|\d+(?:\.\d+)?(?:[eE][-+]?\d+)?|[\p{L}_][\p{L}\p{N}_$]*|<>|<=|>=|\|\||\S)", RegexOptions.Singleline)
    Private Shared ReadOnly DateRx As New Regex("DateValue\s*\(\s*'([^']*)'\s*\)", RO)
    Private Shared ReadOnly NotFunc As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {"AND", "OR", "NOT", "IN", "ON", "WHERE", "SELECT", "WHEN", "THEN", "ELSE", "SET", "FROM", "BY", "AS", "IS", "LIKE", "BETWEEN", "VALUES", "HAVING", "EXISTS"}

#Region "Statements"
    ''' <summary>Runs what a Jet statement needs beyond one SQLite statement and returns the SQLite text left to run (Nothing when done).</summary>
    Public Shared Function Prepare(cn As SqliteConnection, sql As String) As String
        Dim s As String = sql.Trim().TrimEnd(";"c).Trim()
        Dim m As Match

        m = Regex.Match(s, "^CREATE\s+PROCEDURE\s+(\S+)\s+AS\s+(.*)$", RO)
        If m.Success Then
            Dim body = m.Groups(2).Value.Trim().TrimEnd(";"c)
            If Regex.IsMatch(body, "^\s*TRANSFORM\s", RO) Then
                Exec(cn, "CREATE TABLE IF NOT EXISTS " & Registry & " (Name TEXT PRIMARY KEY COLLATE NOCASE, Body TEXT)")
                Exec(cn, "INSERT OR REPLACE INTO " & Registry & " VALUES (@p, @b)", Unq(m.Groups(1).Value), body)
                body = Crosstab(cn, body)
            End If
            Return "CREATE VIEW " & Name(m.Groups(1).Value) & " AS " & Expr(body)
        End If

        m = Regex.Match(s, "^DROP\s+TABLE\s+(\S+)$", RO)
        If m.Success Then
            If HasRegistry(cn) Then Exec(cn, "DELETE FROM " & Registry & " WHERE Name = @p", Unq(m.Groups(1).Value))
            Dim sType = Scalar(cn, "SELECT type FROM sqlite_master WHERE name = @p COLLATE NOCASE AND type IN ('table','view')", Unq(m.Groups(1).Value))
            Return "DROP " & If(CStr(sType) = "view", "VIEW ", "TABLE ") & Name(m.Groups(1).Value)
        End If

        RefreshCrosstabs(cn, s)

        m = Regex.Match(s, "^CREATE\s+TABLE\s+(\S+)\s*\((.*)\)$", RO)
        If m.Success Then
            Dim cols As New List(Of String)
            For Each d In Split(m.Groups(2).Value)
                cols.Add(ColumnDef(d, False))
            Next
            Return "CREATE TABLE " & Name(m.Groups(1).Value) & " (" & String.Join(", ", cols) & ")"
        End If

        m = Regex.Match(s, "^ALTER\s+TABLE\s+(\S+)\s+ADD\s+(?:COLUMN\s+)?(.*)$", RO)
        If m.Success Then
            AddColumns(cn, Unq(m.Groups(1).Value), Split(m.Groups(2).Value))
            Return Nothing
        End If

        m = Regex.Match(s, "^ALTER\s+TABLE\s+(\S+)\s+ALTER\s+COLUMN\s+(\S+)\s+(.*)$", RO)
        If m.Success Then
            AlterColumn(cn, Unq(m.Groups(1).Value), Unq(m.Groups(2).Value), m.Groups(3).Value)
            Return Nothing
        End If

        m = Regex.Match(s, "^UPDATE\s+(\S+)\s+(?:AS\s+)?(?!INNER\b)(\w+)?\s*INNER\s+JOIN\s+(\S+)\s+(?:AS\s+)?(?!ON\b)(\w+)?\s*ON\s+(.+?)\s+SET\s+(.+?)(?:\s+WHERE\s+(.*))?$", RO)
        If m.Success Then Return UpdateJoin(m)

        If Regex.IsMatch(s, "^TRANSFORM\s", RO) Then Return Expr(Crosstab(cn, s))

        m = Regex.Match(s, "^INSERT\s+INTO\s+(\S+)\s+(SELECT\s.*)$", RO)
        If m.Success Then
            Dim sel = Expr(m.Groups(2).Value)
            Dim names As New List(Of String)
            Using cmd = cn.CreateCommand()
                cmd.CommandText = "SELECT * FROM (" & sel & ") LIMIT 0"
                Using rd = cmd.ExecuteReader()
                    For i = 0 To rd.FieldCount - 1
                        names.Add(Name(rd.GetName(i)))
                    Next
                End Using
            End Using
            Return "INSERT INTO " & Name(m.Groups(1).Value) & " (" & String.Join(", ", names) & ") " & sel
        End If

        If Regex.IsMatch(s, "^SELECT\s", RO) Then
            Dim t = Tokenize(s)
            Dim iInto = FindAtDepth0(t, 1, "INTO")
            If iInto > 0 AndAlso iInto < FindAtDepth0(t, 1, "FROM") Then
                Dim sTarget = Unq(t(iInto + 1).T)
                t.RemoveRange(iInto, 2)
                SelectInto(cn, sTarget, Expr(Join(t, 0, t.Count - 1)))
                Return Nothing
            End If
        End If

        Return Expr(s)
    End Function

    ''' <summary>A crosstab's columns follow the data, as in Jet: a saved one named in the statement is built again from the values found now.</summary>
    Private Shared Sub RefreshCrosstabs(cn As SqliteConnection, s As String)
        If Not HasRegistry(cn) Then Return
        Dim defs As New Dictionary(Of String, String)
        Using cmd = cn.CreateCommand()
            cmd.CommandText = "SELECT Name, Body FROM " & Registry
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    If Regex.IsMatch(s, "(?<![\w.])\[?" & Regex.Escape(rd.GetString(0)) & "\b", RegexOptions.IgnoreCase) Then defs(rd.GetString(0)) = rd.GetString(1)
                End While
            End Using
        End Using
        For Each kv In defs
            Dim sView = "CREATE VIEW " & Name(kv.Key) & " AS " & Expr(Crosstab(cn, kv.Value))
            Exec(cn, "DROP VIEW IF EXISTS " & Name(kv.Key))
            Exec(cn, sView)
        Next
    End Sub

    Private Shared Function HasRegistry(cn As SqliteConnection) As Boolean
        Return CLng(Scalar(cn, "SELECT count(*) FROM sqlite_master WHERE name = @p", Registry)) > 0
    End Function

    ''' <summary>TRANSFORM agg(x) SELECT … FROM … GROUP BY … PIVOT p  ->  SELECT …, agg(CASE WHEN p = v THEN x END) AS [v] … for each value v found now.</summary>
    Private Shared Function Crosstab(cn As SqliteConnection, s As String) As String
        Dim m = Regex.Match(s.Trim().TrimEnd(";"c), "^TRANSFORM\s+(\w+)\s*\((.+?)\)\s+(?:AS\s+\S+\s+)?SELECT\s+(.+?)\s+FROM\s+(.+?)\s+GROUP\s+BY\s+(.+?)\s+PIVOT\s+(.+?)\s*$", RO)
        If Not m.Success Then Throw New SqliteException("Syntax error in TRANSFORM statement.")
        Dim sAgg = m.Groups(1).Value, sArg = m.Groups(2).Value, sFrom = m.Groups(4).Value, sPiv = m.Groups(6).Value
        Dim sGroup = m.Groups(5).Value, sOrder = ""
        Dim mo = Regex.Match(sGroup, "^(.*?)\s+(ORDER\s+BY\s.*)$", RO)
        If mo.Success Then sGroup = mo.Groups(1).Value : sOrder = " " & mo.Groups(2).Value
        Dim sb As New StringBuilder("SELECT " & m.Groups(3).Value)
        Using cmd = cn.CreateCommand()
            cmd.CommandText = Expr("SELECT DISTINCT " & sPiv & " FROM " & sFrom & " ORDER BY 1")
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    Dim v = rd.GetValue(0)
                    Dim sCond As String, sCol As String
                    If IsDBNull(v) Then
                        sCond = "(" & sPiv & ") IS NULL" : sCol = "<>"
                    Else
                        sCond = "(" & sPiv & ") = " & Literal(v) : sCol = Regex.Replace(Convert.ToString(v, CultureInfo.InvariantCulture), "[\[\]\.!`]", "_")
                    End If
                    sb.Append(", " & sAgg & "(CASE WHEN " & sCond & " THEN " & sArg & " END) AS [" & sCol & "]")
                End While
            End Using
        End Using
        Return sb.ToString() & " FROM " & sFrom & " GROUP BY " & sGroup & sOrder
    End Function

    ''' <summary>UPDATE a A INNER JOIN b B ON c SET X.f = … WHERE w  ->  UPDATE (the SET table) SET f = … FROM (the other) WHERE c AND (w).</summary>
    Private Shared Function UpdateJoin(m As Match) As String
        Dim t1 = m.Groups(1).Value, a1 = If(m.Groups(2).Success, m.Groups(2).Value, t1)
        Dim t2 = m.Groups(3).Value, a2 = If(m.Groups(4).Success, m.Groups(4).Value, t2)
        Dim sets = Split(m.Groups(6).Value)
        Dim sTarget = Regex.Match(sets(0), "^\s*([^.\s]+)\.").Groups(1).Value
        If String.Equals(Unq(sTarget), Unq(a2), StringComparison.OrdinalIgnoreCase) Then
            Dim tt = t1 : t1 = t2 : t2 = tt
            tt = a1 : a1 = a2 : a2 = tt
        End If
        For i = 0 To sets.Count - 1
            sets(i) = Regex.Replace(sets(i), "^\s*[^.\s=]+\.", "")
        Next
        Dim sWhere = "(" & m.Groups(5).Value & ")"
        If m.Groups(7).Success Then sWhere &= " AND (" & m.Groups(7).Value & ")"
        Return Expr("UPDATE " & t1 & " AS " & a1 & " SET " & String.Join(", ", sets) & " FROM " & t2 & " AS " & a2 & " WHERE " & sWhere)
    End Function

    ''' <summary>Makes the table from the query's columns with their declared types (an expression column takes the type of its first value), then fills it.</summary>
    Private Shared Sub SelectInto(cn As SqliteConnection, sTable As String, sel As String)
        If Scalar(cn, "SELECT count(*) FROM sqlite_master WHERE name = @p COLLATE NOCASE", sTable) > 0 Then Throw New SqliteException("Table '" & sTable & "' already exists.")
        Dim cols As New List(Of String)
        Using cmd = cn.CreateCommand()
            cmd.CommandText = sel
            Using rd = cmd.ExecuteReader()
                Dim blnRow = rd.Read()
                Dim schema = rd.GetSchemaTable()
                For i = 0 To rd.FieldCount - 1
                    Dim sType = rd.GetDataTypeName(i)
                    ' As Jet's make-table, the source's AutoNumber stays one.
                    If Equals(schema.Rows(i)("IsAutoIncrement"), True) Then sType = "INTEGER PRIMARY KEY AUTOINCREMENT"
                    If Regex.IsMatch(sType, "^(TEXT|VARCHAR|CHAR)", RegexOptions.IgnoreCase) Then sType &= " COLLATE NOCASE"
                    If String.IsNullOrEmpty(sType) AndAlso blnRow Then
                        Select Case rd.GetValue(i).GetType().Name
                            Case "Int64" : sType = "INT"
                            Case "Double" : sType = "DOUBLE"
                            Case "String" : sType = "TEXT COLLATE NOCASE"
                        End Select
                    End If
                    cols.Add(Name(rd.GetName(i)) & " " & sType)
                Next
            End Using
        End Using
        Exec(cn, "CREATE TABLE " & Name(sTable) & " (" & String.Join(", ", cols) & ")")
        Exec(cn, "INSERT INTO " & Name(sTable) & " " & sel)
    End Sub

    ''' <summary>ADD COLUMN a T, b T …: fails as a whole, as in Jet, when one of the columns is there already.</summary>
    Private Shared Sub AddColumns(cn As SqliteConnection, sTable As String, defs As List(Of String))
        Dim have = Columns(cn, sTable)
        If have.Count = 0 Then Throw New SqliteException("no such table: " & sTable)
        For Each d In defs
            Dim sCol = Unq(d.Trim().Split(" "c, ControlChars.Tab)(0))
            If have.ContainsKey(sCol) Then Throw New SqliteException("Field '" & sCol & "' already exists in table '" & sTable & "'.")
        Next
        Dim parts As New List(Of String)
        For Each d In defs
            parts.Add(ColumnDef(d, True))
        Next
        Using tr = cn.BeginTransaction()
            For Each p In parts
                Dim sCol = p.Split(" "c)(0)
                If p.EndsWith(" AUTOINCREMENT") Then
                    ' A column can't become the rowid: number the rows now and each new row by a trigger.
                    Exec(cn, "ALTER TABLE " & Name(sTable) & " ADD COLUMN " & sCol & " INTEGER")
                    Exec(cn, "UPDATE " & Name(sTable) & " SET " & sCol & " = rowid")
                    Exec(cn, "CREATE TRIGGER " & Name(sTable & "_" & Unq(sCol) & "_auto") & " AFTER INSERT ON " & Name(sTable) & " WHEN NEW." & sCol & " IS NULL BEGIN UPDATE " & Name(sTable) & " SET " & sCol & " = NEW.rowid WHERE rowid = NEW.rowid; END")
                Else
                    Exec(cn, "ALTER TABLE " & Name(sTable) & " ADD COLUMN " & p)
                End If
            Next
            tr.Commit()
        End Using
    End Sub

    Private Shared Sub AlterColumn(cn As SqliteConnection, sTable As String, sCol As String, sType As String)
        Dim have = Columns(cn, sTable)
        If Not have.ContainsKey(sCol) Then Throw New SqliteException("no such column: " & sCol)
        Dim sOld = have(sCol), sNew = ColumnDef(sCol & " " & sType, False).Substring(Name(sCol).Length + 1)
        Dim baseOf = Function(x As String) Regex.Replace(x, "\s*\(.*", "").Split(" "c)(0).ToUpperInvariant()
        If baseOf(sOld) = baseOf(sNew) Then Return
        Dim ddl = CStr(Scalar(cn, "SELECT sql FROM sqlite_master WHERE type = 'table' AND name = @p COLLATE NOCASE", sTable))
        Dim rx As New Regex("([(,]\s*[\[""`]?" & Regex.Escape(sCol) & "[\]""`]?\s+)" & Regex.Escape(sOld) & "(?:\s+COLLATE\s+NOCASE)?", RegexOptions.IgnoreCase)
        ddl = rx.Replace(ddl, "${1}" & sNew.Replace("$", "$$"), 1)
        Dim iVer = CLng(Scalar(cn, "PRAGMA schema_version", Nothing))
        Exec(cn, "PRAGMA writable_schema = ON")
        Try
            Using cmd = cn.CreateCommand()
                cmd.CommandText = "UPDATE sqlite_master SET sql = @s WHERE type = 'table' AND name = @p COLLATE NOCASE"
                cmd.Parameters.Add(New SqliteParameter("@s", ddl))
                cmd.Parameters.Add(New SqliteParameter("@p", sTable))
                cmd.ExecuteNonQuery()
            End Using
            Exec(cn, "PRAGMA schema_version = " & (iVer + 1))
        Finally
            Exec(cn, "PRAGMA writable_schema = OFF")
        End Try
    End Sub

    ''' <summary>One Jet column definition ("Name Type[(n)] [NOT NULL]") in the declared types of JetSqlite.vb.</summary>
    Private Shared Function ColumnDef(d As String, blnAdd As Boolean) As String
        Dim m = Regex.Match(d.Trim(), "^(\S+)\s+(\w+)\s*(\(\s*\d+\s*\))?\s*(NOT\s+NULL)?\s*(.*)$", RO)
        If Not m.Success OrElse m.Groups(5).Value <> "" Then Throw New SqliteException("Syntax error in field definition.")
        Dim sType As String
        Select Case m.Groups(2).Value.ToUpperInvariant()
            Case "YESNO", "BIT", "LOGICAL", "BOOLEAN" : sType = "BIT"
            Case "BYTE" : sType = "TINYINT"
            Case "INTEGER", "SHORT", "SMALLINT" : sType = "SMALLINT"
            Case "LONG", "INT" : sType = "INT"
            Case "DOUBLE", "FLOAT" : sType = "DOUBLE"
            Case "TEXT", "CHAR", "VARCHAR" : sType = "TEXT" & m.Groups(3).Value.Replace(" ", "") & " COLLATE NOCASE"
            Case "DATE", "DATETIME" : sType = "DATETIME"
            Case "AUTOINCREMENT", "COUNTER" : Return Name(m.Groups(1).Value) & If(blnAdd, " AUTOINCREMENT", " INTEGER PRIMARY KEY AUTOINCREMENT")
            Case Else : Throw New SqliteException("Syntax error in field definition.")
        End Select
        If m.Groups(4).Success Then sType &= " NOT NULL"
        If sType.StartsWith("BIT") OrElse (m.Groups(4).Success AndAlso blnAdd) Then sType &= If(sType.StartsWith("TEXT"), " DEFAULT ''", " DEFAULT 0")
        Return Name(m.Groups(1).Value) & " " & sType
    End Function
#End Region

#Region "Expressions"
    ''' <summary>Rewrites the Jet expression forms in one statement.</summary>
    Public Shared Function Expr(sql As String) As String
        sql = DateRx.Replace(sql, AddressOf DateLit)
        Dim t = Tokenize(sql)
        For i = t.Count - 1 To 0 Step -1
            If t(i).T.Length > 1 AndAlso t(i).T.EndsWith("$") AndAlso Char.IsLetter(t(i).T(0)) Then t(i).T = t(i).T.TrimEnd("$"c)
            ' Jet takes names that start with a digit (an alias such as 1Src); SQLite needs them bracketed.
            If Char.IsDigit(t(i).T(0)) AndAlso Not Regex.IsMatch(t(i).T, "^[\d.]+([eE][-+]?\d+)?$") Then t(i).T = "[" & t(i).T & "]"
            ' LEFT and RIGHT are SQLite keywords (joins): the functions go by other names.
            If (Kw(t(i), "LEFT") OrElse Kw(t(i), "RIGHT")) AndAlso i + 1 < t.Count AndAlso t(i + 1).T = "(" Then t(i).T = "Jet" & t(i).T
            ' The rewritten test yields SQLite's 1 for true, whereas Jet's IsNull gives True as
            ' -1.
            If Kw(t(i), "ISNULL") AndAlso i + 1 < t.Count AndAlso t(i + 1).T = "(" Then
                Dim j = CloseOf(t, i + 1)
                t.Insert(j + 1, New Tok(")", False))
                t.Insert(j + 1, New Tok("IS NULL", True))
                t(i).T = "("
            End If
        Next
        TopToLimit(t)
        Concat(t)
        Aliases(t)
        Return Join(t, 0, t.Count - 1)
    End Function

    Private Shared Function DateLit(m As Match) As String
        Dim d As DateTime
        If Not DateTime.TryParse(m.Groups(1).Value, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then Return "NULL"
        Return "'" & d.Date.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
    End Function

    ''' <summary>SELECT [DISTINCT] TOP n …  ->  SELECT [DISTINCT] … LIMIT n (at the end of that SELECT).</summary>
    Private Shared Sub TopToLimit(t As List(Of Tok))
        For i = 1 To t.Count - 2
            If Kw(t(i), "TOP") AndAlso (Kw(t(i - 1), "SELECT") OrElse Kw(t(i - 1), "DISTINCT")) AndAlso Char.IsDigit(t(i + 1).T(0)) Then
                Dim n = t(i + 1).T
                t.RemoveRange(i, 2)
                Dim j = i, iDepth = 0
                While j < t.Count
                    If t(j).T = "(" Then iDepth += 1
                    If t(j).T = ")" Then
                        If iDepth = 0 Then Exit While
                        iDepth -= 1
                    End If
                    j += 1
                End While
                ' LIMIT n returns exactly n rows, whereas Jet's TOP n with an ORDER BY also
                ' returns every row tied with the nth one.
                t.Insert(j, New Tok("LIMIT " & n, True))
            End If
        Next
    End Sub

    ''' <summary>a & b  ->  (ifnull(a,'') || ifnull(b,'')): Jet's & takes Null as ''.</summary>
    Private Shared Sub Concat(t As List(Of Tok))
        Dim i = 1
        While i < t.Count - 1
            If t(i).T = "&" Then
                Dim a = OperandStart(t, i - 1), b = OperandEnd(t, i + 1)
                ' When both operands are Null this gives '', whereas in Jet Null & Null gives
                ' Null.
                Dim c As New Tok("(ifnull(" & Join(t, a, i - 1).Trim() & ",'') || ifnull(" & Join(t, i + 1, b).Trim() & ",''))", t(a).Sp)
                t.RemoveRange(a, b - a + 1)
                t.Insert(a, c)
                i = a
            End If
            i += 1
        End While
    End Sub

    Private Shared Function OperandStart(t As List(Of Tok), k As Integer) As Integer
        If t(k).T = ")" Then
            Dim p = OpenOf(t, k)
            If p > 0 AndAlso IsName(t(p - 1)) AndAlso Not NotFunc.Contains(t(p - 1).T) AndAlso Not t(p).Sp Then p -= 1
            Return p
        End If
        While k >= 2 AndAlso t(k - 1).T = "."
            k -= 2
        End While
        Return k
    End Function

    Private Shared Function OperandEnd(t As List(Of Tok), k As Integer) As Integer
        If t(k).T = "(" Then Return CloseOf(t, k)
        If IsName(t(k)) AndAlso k + 1 < t.Count AndAlso t(k + 1).T = "(" AndAlso Not t(k + 1).Sp Then Return CloseOf(t, k + 1)
        While k + 2 < t.Count AndAlso t(k + 1).T = "."
            k += 2
        End While
        Return k
    End Function

    ''' <summary>SELECT x * 2 AS a, a + 1 AS b: Jet lets a later item use an earlier alias; SQLite does not, so the alias is replaced by its expression.</summary>
    Private Shared Sub Aliases(t As List(Of Tok))
        For s = 0 To t.Count - 1
            If Not Kw(t(s), "SELECT") Then Continue For
            Dim known As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim iStart = s + 1, iDepth = 0
            If iStart < t.Count AndAlso Kw(t(iStart), "DISTINCT") Then iStart += 1
            Dim j = iStart
            While j <= t.Count
                Dim blnEnd = j = t.Count OrElse (iDepth = 0 AndAlso (t(j).T = ")" OrElse Kw(t(j), "FROM")))
                If blnEnd OrElse (iDepth = 0 AndAlso t(j).T = ",") Then
                    Dim iLast = j - 1
                    Dim blnAlias = iLast - 1 > iStart AndAlso Kw(t(iLast - 1), "AS")
                    For k = iStart To If(blnAlias, iLast - 2, iLast)
                        If known.ContainsKey(Unq(t(k).T)) AndAlso IsName(t(k)) AndAlso (k = 0 OrElse t(k - 1).T <> ".") AndAlso (k + 1 >= t.Count OrElse (t(k + 1).T <> "." AndAlso t(k + 1).T <> "(")) Then
                            t(k) = New Tok("(" & known(Unq(t(k).T)) & ")", t(k).Sp)
                        End If
                    Next
                    If blnAlias Then known(Unq(t(iLast).T)) = Join(t, iStart, iLast - 2).Trim()
                    iStart = j + 1
                    If blnEnd Then Exit While
                ElseIf t(j).T = "(" Then
                    iDepth += 1
                ElseIf t(j).T = ")" Then
                    iDepth -= 1
                End If
                j += 1
            End While
        Next
    End Sub
#End Region

#Region "Helpers"
    Friend Shared Function Tokenize(s As String) As List(Of Tok)
        Dim l As New List(Of Tok)
        For Each m As Match In TokRx.Matches(s)
            l.Add(New Tok(m.Groups(2).Value, m.Groups(1).Length > 0))
        Next
        Return l
    End Function

    Private Shared Function Join(t As List(Of Tok), a As Integer, b As Integer) As String
        Dim sb As New StringBuilder
        For i = a To b
            If t(i).Sp AndAlso i > a Then sb.Append(" "c)
            sb.Append(t(i).T)
        Next
        Return sb.ToString()
    End Function

    Private Shared Function Kw(k As Tok, s As String) As Boolean
        Return String.Equals(k.T, s, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Shared Function IsName(k As Tok) As Boolean
        Return k.T.Length > 0 AndAlso (Char.IsLetter(k.T(0)) OrElse k.T(0) = "_"c OrElse k.T(0) = "["c)
    End Function

    Private Shared Function CloseOf(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To t.Count - 1
            If t(j).T = "(" Then d += 1
            If t(j).T = ")" Then d -= 1
            If d = 0 Then Return j
        Next
        Throw New SqliteException("Missing ) in the SQL statement.")
    End Function

    Private Shared Function OpenOf(t As List(Of Tok), i As Integer) As Integer
        Dim d = 0
        For j = i To 0 Step -1
            If t(j).T = ")" Then d += 1
            If t(j).T = "(" Then d -= 1
            If d = 0 Then Return j
        Next
        Throw New SqliteException("Missing ( in the SQL statement.")
    End Function

    Private Shared Function FindAtDepth0(t As List(Of Tok), iFrom As Integer, sWord As String) As Integer
        Dim d = 0
        For j = iFrom To t.Count - 1
            If t(j).T = "(" Then d += 1
            If t(j).T = ")" Then d -= 1
            If d = 0 AndAlso Kw(t(j), sWord) Then Return j
        Next
        Return Integer.MaxValue
    End Function

    ''' <summary>Splits a list at the commas outside parentheses.</summary>
    Private Shared Function Split(s As String) As List(Of String)
        Dim l As New List(Of String)
        Dim d = 0, iStart = 0
        For i = 0 To s.Length - 1
            Select Case s(i)
                Case "("c : d += 1
                Case ")"c : d -= 1
                Case ","c
                    If d = 0 Then l.Add(s.Substring(iStart, i - iStart)) : iStart = i + 1
            End Select
        Next
        l.Add(s.Substring(iStart))
        Return l
    End Function

    Private Shared Function Unq(s As String) As String
        Return s.Trim().Trim("["c, "]"c, """"c, "`"c)
    End Function

    Private Shared Function Name(s As String) As String
        Return "[" & Unq(s) & "]"
    End Function

    Private Shared Function Literal(v As Object) As String
        Select Case True
            Case TypeOf v Is String : Return "'" & CStr(v).Replace("'", "''") & "'"
            Case TypeOf v Is Boolean : Return If(CBool(v), "1", "0")
            Case TypeOf v Is DateTime : Return "'" & CDate(v).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
            Case Else : Return Convert.ToString(v, CultureInfo.InvariantCulture)
        End Select
    End Function

    Private Shared Function Columns(cn As SqliteConnection, sTable As String) As Dictionary(Of String, String)
        Dim d As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Using cmd = cn.CreateCommand()
            cmd.CommandText = "PRAGMA table_info(" & Name(sTable) & ")"
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    d(rd.GetString(1)) = rd.GetString(2)
                End While
            End Using
        End Using
        Return d
    End Function

    Private Shared Function Scalar(cn As SqliteConnection, sql As String, p As String) As Object
        Using cmd = cn.CreateCommand()
            cmd.CommandText = sql
            If p IsNot Nothing Then cmd.Parameters.Add(New SqliteParameter("@p", p))
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Sub Exec(cn As SqliteConnection, sql As String, Optional p As String = Nothing, Optional b As String = Nothing)
        Using cmd = cn.CreateCommand()
            cmd.CommandText = sql
            If p IsNot Nothing Then cmd.Parameters.Add(New SqliteParameter("@p", p))
            If b IsNot Nothing Then cmd.Parameters.Add(New SqliteParameter("@b", b))
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Reads a whole result into a DataTable: a declared column keeps its type; an expression column gets
    ''' Int64 when all its values are whole, Double when some are not, else String, or Object when they mix.</summary>
    Public Shared Function Load(rd As SqliteDataReader) As DataTable
        Dim dt As New DataTable
        Dim n = rd.FieldCount
        Dim decl(n - 1) As String, ft(n - 1) As Type, names(n - 1) As String
        For i = 0 To n - 1
            names(i) = rd.GetName(i)
            decl(i) = rd.GetDataTypeName(i)
            ft(i) = rd.GetFieldType(i)
        Next
        Dim rows As New List(Of Object())
        While rd.Read()
            Dim v(n - 1) As Object
            rd.GetValues(v)
            rows.Add(v)
        End While
        For i = 0 To n - 1
            Dim ty As Type = Nothing
            If String.IsNullOrEmpty(decl(i)) AndAlso rows.Count > 0 Then
                For Each r In rows
                    If IsDBNull(r(i)) Then Continue For
                    Dim vt = r(i).GetType()
                    If ty Is Nothing OrElse ty Is vt Then
                        ty = vt
                    ElseIf (ty Is GetType(Long) OrElse ty Is GetType(Double)) AndAlso (vt Is GetType(Long) OrElse vt Is GetType(Double)) Then
                        ty = GetType(Double)
                    Else
                        ty = GetType(Object)
                    End If
                Next
            Else
                ty = ft(i)
            End If
            Dim sCol = names(i), k = 1
            While dt.Columns.Contains(sCol)
                sCol = names(i) & k : k += 1
            End While
            dt.Columns.Add(sCol, If(ty, GetType(Object)))
        Next
        dt.BeginLoadData()
        For Each r In rows
            dt.LoadDataRow(r, True)
        Next
        dt.EndLoadData()
        Return dt
    End Function
#End Region

End Class

