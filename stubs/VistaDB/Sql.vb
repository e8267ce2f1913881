' Stand-in for the embedded database engine's SQL processor: the program's SQL dialect, statement by
' statement, turned into SQLite; values going in and coming out in the .NET types the engine uses.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace VistaDB.Provider
    Friend Module Sql
        Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        ''' <summary>
        ''' The statements of a command text (with ","c: the items of a comma list), split outside quotes,
        ''' brackets and parentheses; empty ones left out.
        ''' </summary>
        Friend Function Split(ByVal text As String, Optional ByVal separator As Char = ";"c) As List(Of String)
            Dim list As New List(Of String)
            Dim start As Integer = 0, depth As Integer = 0, quote As Char = Nothing
            For i As Integer = 0 To text.Length
                Dim c As Char = If(i < text.Length, text(i), separator)
                If quote <> Nothing Then
                    If c = quote Then quote = Nothing
                ElseIf c = "'"c OrElse c = """"c Then
                    quote = c
                ElseIf c = "["c Then
                    quote = "]"c
                ElseIf c = "("c OrElse c = ")"c Then
                    depth += If(c = "("c, 1, -1)
                ElseIf c = separator AndAlso (depth = 0 OrElse i = text.Length) Then
                    If text.Substring(start, i - start).Trim <> "" Then list.Add(text.Substring(start, i - start).Trim)
                    start = i + 1
                End If
            Next
            Return list
        End Function

        ''' <summary>The file of a "CREATE DATABASE 'file', PASSWORD ..." statement, else Nothing.</summary>
        Friend Function CreateDatabaseFile(ByVal statement As String) As String
            Dim m As Match = Regex.Match(statement, "^CREATE\s+DATABASE\s+'((?:[^']|'')*)'", RegexOptions.IgnoreCase)
            Return If(m.Success, m.Groups(1).Value.Replace("''", "'"), Nothing)
        End Function

        ''' <summary>One statement of the engine's dialect as the SQLite statements that do its work.</summary>
        Friend Function Translate(ByVal statement As String, ByVal db As SqliteConnection) As List(Of String)
            Dim m As Match = Regex.Match(statement, "^sp_rename\s+'\[?(\w+)\]?\.\[?(\w+)\]?'\s*,\s*'(\w+)'\s*,\s*'COLUMN'$", RegexOptions.IgnoreCase)
            If m.Success Then Return New List(Of String) From {String.Format("ALTER TABLE [{0}] RENAME COLUMN [{1}] TO [{2}]", m.Groups(1).Value, m.Groups(2).Value, m.Groups(3).Value)}
            m = Regex.Match(statement, "^ALTER\s+TABLE\s+\[?(\w+)\]?\s+ALTER\s+COLUMN\s+\[?(\w+)\]?\s+(.+)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then Return AlterColumn(m.Groups(1).Value, m.Groups(2).Value, Columns(Expressions(m.Groups(3).Value)), db)
            m = Regex.Match(statement, "^ALTER\s+TABLE\s+(\[?\w+\]?)\s+ADD\s+(.+)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then Return Split(Columns(Expressions(m.Groups(2).Value)), ","c).ConvertAll(Function(c) "ALTER TABLE " & m.Groups(1).Value & " ADD COLUMN " & c)
            statement = Expressions(statement)
            If Regex.IsMatch(statement, "^CREATE\s+TABLE\b", RegexOptions.IgnoreCase) Then statement = Columns(statement)
            m = Regex.Match(statement, "^SELECT\s+TOP\s+(\d+)\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then statement = "SELECT " & m.Groups(2).Value & " LIMIT " & m.Groups(1).Value
            statement = Regex.Replace(statement, "^INSERT\s+(?!INTO\b)", "INSERT INTO ", RegexOptions.IgnoreCase)
            m = Regex.Match(statement, "^INSERT\s+INTO\s+\[?(\w+)\]?\s+(SELECT\b.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If m.Success Then statement = "INSERT INTO [" & m.Groups(1).Value & "] (" & String.Join(", ", FilledColumns(m.Groups(1).Value, db)) & ") " & m.Groups(2).Value
            Return New List(Of String) From {statement}
        End Function

        ''' <summary>The columns that an INSERT without a column list fills: all but the IDENTITY key.</summary>
        Private Function FilledColumns(ByVal table As String, ByVal db As SqliteConnection) As List(Of String)
            Dim list As New List(Of String)
            Using c As New SqliteCommand("PRAGMA table_info([" & table & "])", db), r As SqliteDataReader = c.ExecuteReader()
                While r.Read()
                    If Not (Convert.ToInt32(r("pk")) = 1 AndAlso CStr(r("type")).ToUpperInvariant = "INTEGER") Then list.Add("[" & CStr(r("name")) & "]")
                End While
            End Using
            Return list
        End Function

        ''' <summary>
        ''' Column definitions: an IDENTITY key as SQLite's AUTOINCREMENT key, text compared without
        ''' regard to case, decimals stored as REAL (read back as Decimal).
        ''' </summary>
        Private Function Columns(ByVal definitions As String) As String
            definitions = Regex.Replace(definitions, "\bInt(?:eger)?\s+(?:NOT\s+NULL\s+)?IDENTITY\s*\(\s*\d+\s*,\s*\d+\s*\)\s+PRIMARY\s+KEY\b", "INTEGER NOT NULL PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            definitions = Regex.Replace(definitions, "\bN?VarChar\s*\(\s*\d+\s*\)", "$0 COLLATE NOCASE", RegexOptions.IgnoreCase)
            Return Regex.Replace(definitions, "\bDecimal\b", "Decimal Real", RegexOptions.IgnoreCase)
        End Function

        ''' <summary>
        ''' The expression forms of the dialect, outside string literals: + beside a string joins
        ''' text, #M/d/yyyy h:mm:ss AM# and 'yyyy-MM-ddThh:mm:ss' are dates, @@IDENTITY, GetDate(),
        ''' YEAR(), MONTH(), LEN(), a number run into the keyword after it (2AND), the [database schema]
        ''' system table, and a sum of two columns tested with IN, which the engine adds as decimals
        ''' (21.94 + 9.76 IN (31.70)) and SQLite as doubles, rounded.
        ''' </summary>
        Private Function Expressions(ByVal statement As String) As String
            Dim parts As String() = Regex.Split(statement, "('(?:[^']|'')*')")
            For i As Integer = 0 To parts.Length - 1
                If i Mod 2 = 1 Then
                    parts(i) = Regex.Replace(parts(i), "^'(\d{4}-\d\d-\d\d)T(\d\d:\d\d:\d\d)'$", "'$1 $2'")
                    Continue For
                End If
                Dim p As String = parts(i)
                If i > 0 Then p = Regex.Replace(p, "^\s*\+", " ||")
                If i < parts.Length - 1 Then p = Regex.Replace(p, "\+\s*$", "|| ")
                p = Regex.Replace(p, "#(\d{1,2})/(\d{1,2})/(\d{4})(?:\s+(\d{1,2}):(\d\d):(\d\d)\s*([AP]M)?)?#", AddressOf DateLiteral, RegexOptions.IgnoreCase)
                p = Regex.Replace(p, "@@IDENTITY\b", "last_insert_rowid()", RegexOptions.IgnoreCase)
                p = Regex.Replace(p, "\bGetDate\s*\(\s*\)", Now.ToString("\'" & DateFormat & "\'", CultureInfo.InvariantCulture), RegexOptions.IgnoreCase)
                p = Regex.Replace(p, "\bYEAR\s*\(\s*([\w.\[\]]+)\s*\)", "CAST(strftime('%Y', $1) AS INTEGER)", RegexOptions.IgnoreCase)
                p = Regex.Replace(p, "\bMONTH\s*\(\s*([\w.\[\]]+)\s*\)", "CAST(strftime('%m', $1) AS INTEGER)", RegexOptions.IgnoreCase)
                p = Regex.Replace(p, "\(\s*([A-Za-z_][\w.]*)\s*\+\s*([A-Za-z_][\w.]*)\s*\)(?=\s*IN\b)", "ROUND($1 + $2, 6)", RegexOptions.IgnoreCase)
                p = Regex.Replace(p, "\bLEN\s*\(", "length(", RegexOptions.IgnoreCase)
                p = Regex.Replace(p, "(?<![\w.@])(\d+)(?=[A-Za-z])", "$1 ")
                parts(i) = Regex.Replace(p, "\[database schema\]", SchemaTable, RegexOptions.IgnoreCase)
            Next
            Return String.Concat(parts)
        End Function

        Private Function DateLiteral(ByVal m As Match) As String
            Dim hour As Integer = If(m.Groups(4).Success, CInt(m.Groups(4).Value), 0)
            If m.Groups(7).Value.ToUpper = "PM" AndAlso hour < 12 Then hour += 12
            If m.Groups(7).Value.ToUpper = "AM" AndAlso hour = 12 Then hour = 0
            Return New Date(CInt(m.Groups(3).Value), CInt(m.Groups(1).Value), CInt(m.Groups(2).Value), hour,
                If(m.Groups(5).Success, CInt(m.Groups(5).Value), 0), If(m.Groups(6).Success, CInt(m.Groups(6).Value), 0)).ToString("\'" & DateFormat & "\'", CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The engine's system table: tables (typeid 1) and their indexes (typeid 2).</summary>
        Private Const SchemaTable As String = "(SELECT m.rowid AS objectid, CASE m.type WHEN 'table' THEN 1 WHEN 'index' THEN 2 ELSE 0 END AS typeid, " &
            "m.name COLLATE NOCASE AS name, CASE m.type WHEN 'index' THEN (SELECT t.rowid FROM sqlite_master t WHERE t.type = 'table' AND t.name = m.tbl_name) END AS foreignReference FROM sqlite_master m)"

        ''' <summary>
        ''' ALTER COLUMN, which SQLite lacks: the table is made again with the new column definition,
        ''' its rows copied over and its indexes made again.
        ''' </summary>
        Private Function AlterColumn(ByVal table As String, ByVal column As String, ByVal definition As String, ByVal db As SqliteConnection) As List(Of String)
            Dim create As String = Nothing
            Dim indexes As New List(Of String)
            Using c As New SqliteCommand("SELECT type, sql FROM sqlite_master WHERE tbl_name = @t COLLATE NOCASE AND sql IS NOT NULL", db)
                c.Parameters.AddWithValue("@t", table)
                Using r As SqliteDataReader = c.ExecuteReader()
                    While r.Read()
                        If r.GetString(0) = "table" Then create = r.GetString(1) Else indexes.Add(r.GetString(1))
                    End While
                End Using
            End Using
            If create Is Nothing Then Throw New InvalidOperationException("Table not found: " & table)
            Dim open As Integer = create.IndexOf("("c)
            Dim items As List(Of String) = Split(create.Substring(open + 1, create.LastIndexOf(")"c) - open - 1), ","c)
            Dim k As Integer = items.FindIndex(Function(d) String.Equals(Regex.Match(d, "^[\[""]?(\w+)").Groups(1).Value, column, StringComparison.OrdinalIgnoreCase))
            If k < 0 Then Throw New InvalidOperationException("Column not found: " & table & "." & column)
            items(k) = "[" & column & "] " & definition
            Dim temp As String = "[" & table & "_alter]"
            Dim list As New List(Of String) From {"CREATE TABLE " & temp & " (" & String.Join(", ", items) & ")",
                "INSERT INTO " & temp & " SELECT * FROM [" & table & "]", "DROP TABLE [" & table & "]", "ALTER TABLE " & temp & " RENAME TO [" & table & "]"}
            list.AddRange(indexes)
            Return list
        End Function

        ''' <summary>A parameter value as SQLite stores it: dates as sortable text, decimals as REAL.</summary>
        Friend Function ToDb(ByVal value As Object, ByVal type As VistaDBType?) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return DBNull.Value
            Select Case type
                Case VistaDBType.Int : value = Convert.ToInt32(value)
                Case VistaDBType.Float, VistaDBType.Decimal : value = Convert.ToDouble(value)
                Case VistaDBType.NVarChar : value = Convert.ToString(value)
                Case VistaDBType.DateTime, VistaDBType.DateTime2 : value = Convert.ToDateTime(value)
            End Select
            If TypeOf value Is Date Then Return CDate(value).ToString(DateFormat, CultureInfo.InvariantCulture)
            If TypeOf value Is Decimal Then Return Convert.ToDouble(value)
            Return value
        End Function

        ''' <summary>
        ''' Reads all rows into a table. Columns of a declared type come as Mono.Data.Sqlite maps it
        ''' (DateTime, Decimal, Double, String); integers come as Int32 where they fit; a computed
        ''' column's reals come as Decimal and its date texts as Date.
        ''' </summary>
        Friend Function Load(ByVal r As SqliteDataReader) As DataTable
            Dim n As Integer = r.FieldCount
            Dim rows As New List(Of Object())
            While r.Read()
                Dim v(n - 1) As Object
                For i As Integer = 0 To n - 1
                    v(i) = FromDb(r, i)
                Next
                rows.Add(v)
            End While
            Dim t As New DataTable
            For i As Integer = 0 To n - 1
                Dim name As String = r.GetName(i), k As Integer = 1
                While t.Columns.Contains(name)
                    name = r.GetName(i) & k
                    k += 1
                End While
                t.Columns.Add(name, ColumnType(rows, i))
            Next
            For Each v As Object() In rows
                t.Rows.Add(v)
            Next
            Return t
        End Function

        Private Function FromDb(ByVal r As SqliteDataReader, ByVal i As Integer) As Object
            If r.IsDBNull(i) Then Return DBNull.Value
            Dim v As Object = r.GetValue(i)
            Dim type As String = r.GetDataTypeName(i).ToUpperInvariant
            Dim d As Date
            If type.StartsWith("DECIMAL") OrElse (type = "" AndAlso TypeOf v Is Double AndAlso Math.Abs(CDbl(v)) < 1.0E+28) Then Return Convert.ToDecimal(v)
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            If type = "" AndAlso TypeOf v Is String AndAlso Date.TryParseExact(CStr(v), DateFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return v
        End Function

        ''' <summary>The column's one value type; mixed numbers make Decimal, other mixes Object.</summary>
        Private Function ColumnType(ByVal rows As List(Of Object()), ByVal i As Integer) As Type
            Dim found As Type = Nothing
            For Each v As Object() In rows
                If TypeOf v(i) Is DBNull Then Continue For
                Dim t As Type = v(i).GetType
                If found Is Nothing OrElse found Is t Then
                    found = t
                ElseIf IsNumber(found) AndAlso IsNumber(t) Then
                    found = GetType(Decimal)
                Else
                    Return GetType(Object)
                End If
            Next
            Return If(found, GetType(String))
        End Function

        Private Function IsNumber(ByVal t As Type) As Boolean
            Return t Is GetType(Integer) OrElse t Is GetType(Long) OrElse t Is GetType(Double) OrElse t Is GetType(Decimal)
        End Function
    End Module

    ''' <summary>The engine's ISNUMERIC, which SQLite lacks: 1 where the value reads as a number, else 0.</summary>
    <SqliteFunction(Name:="ISNUMERIC", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class IsNumericFunction
        Inherits SqliteFunction
        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return If(Information.IsNumeric(args(0)), 1, 0)
        End Function
    End Class
End Namespace
