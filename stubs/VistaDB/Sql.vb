' Stand-in for the embedded database engine's SQL processor: the program's SQL dialect, statement by
' statement, turned into SQLite; values going in and coming out in the .NET types the engine uses.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace VistaDB.Provider
    Friend Module Sql
        Private Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        ''' <summary>The statements of a command text, split at semicolons outside quotes and brackets.</summary>
        Friend Function Split(ByVal text As String) As List(Of String)
            Dim list As New List(Of String)
            Dim start As Integer = 0, quote As Char = Nothing
            For i As Integer = 0 To text.Length
                Dim c As Char = If(i < text.Length, text(i), ";"c)
                If quote <> Nothing Then
                    If c = quote Then quote = Nothing
                ElseIf c = "'"c OrElse c = """"c Then
                    quote = c
                ElseIf c = "["c Then
                    quote = "]"c
                ElseIf c = ";"c Then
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
            Return New List(Of String) From {statement}
        End Function

        ''' <summary>The functions of the dialect that SQLite lacks, for every connection.</summary>
        Friend Sub Register(ByVal db As SqliteConnection)
        End Sub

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
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            If r.GetDataTypeName(i) <> "" Then Return v
            Dim d As Date
            If TypeOf v Is Double AndAlso Math.Abs(CDbl(v)) < 1.0E+28 Then Return Convert.ToDecimal(v)
            If TypeOf v Is String AndAlso Date.TryParseExact(CStr(v), DateFormat, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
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
End Namespace
