' Stand-in for the embedded database engine's ADO.NET provider (connection, command, parameters,
' data reader, data adapter). The work is handed to SQLite through Mono.Data.Sqlite; the engine's
' SQL dialect is translated statement by statement in Sql.vb.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace VistaDB.Provider
    ''' <summary>
    ''' A connection string "Open Mode=...;Password=...;Data Source=file". A command may also run on a
    ''' connection that was never opened when it starts with CREATE DATABASE: that makes the file and
    ''' leaves the connection open on it.
    ''' </summary>
    Public Class VistaDBConnection
        Inherits Component
        Friend Db As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(IsNumericFunction))
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        ''' <summary>
        ''' Only the Data Source and Open Mode parts are ever read. The Password part, which the
        ''' engine's provider uses to open an encrypted database, is ignored here.
        ''' </summary>
        Public Property ConnectionString As String = ""

        Private Function Part(ByVal name As String) As String
            Dim b As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim v As Object = Nothing
            Return If(b.TryGetValue(name, v), CStr(v).Trim, "")
        End Function

        Public ReadOnly Property DataSource As String
            Get
                Return Part("Data Source")
            End Get
        End Property

        Public ReadOnly Property ServerVersion As String
            Get
                ' Gives the SQLite library's version, not the engine's, so code that shows or
                ' parses this value sees a different string than with the real provider.
                Return "SQLite " & SqliteConnection.SQLiteVersion
            End Get
        End Property

        Public Sub Open()
            Attach(DataSource, False)
        End Sub

        ''' <summary>Opens the file; with create, makes it first (it must not exist yet).</summary>
        Friend Sub Attach(ByVal file As String, ByVal create As Boolean)
            If Db IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            If IO.Path.DirectorySeparatorChar = "/"c Then file = file.Replace("\"c, "/"c)
            If IO.File.Exists(file) = create Then Throw New IO.IOException(If(create, "Database file already exists: ", "Database file not found: ") & file)
            ' Open Mode only chooses between read-only and read-write here. The engine's exclusive
            ' and non-exclusive modes make no difference, and connection pooling is off.
            Dim b As New SqliteConnectionStringBuilder With {.DataSource = file, .Pooling = False,
                .ReadOnly = Part("Open Mode").EndsWith("ReadOnly", StringComparison.OrdinalIgnoreCase)}
            Db = New SqliteConnection(b.ToString)
            Db.Open()
        End Sub

        Public Function BeginTransaction() As VistaDBTransaction
            Return New VistaDBTransaction With {.Tx = Db.BeginTransaction()}
        End Function

        Public Sub Close()
            If Db Is Nothing Then Return
            Db.Dispose()
            Db = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' Covers every command of its connection, as SQLite's transactions do, so a command's Transaction
    ''' is only kept; disposed without Commit, it rolls back.
    ''' </summary>
    Public Class VistaDBTransaction
        Implements IDisposable
        Friend Tx As SqliteTransaction

        Public Sub Commit()
            Tx.Commit()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Tx.Dispose()
        End Sub
    End Class

    Public Class VistaDBParameter
        Public Property ParameterName As String
        Public Property VistaDBType As VistaDBType?
        Public Property Value As Object
    End Class

    ''' <summary>Parameters by name ("@Name", case-insensitive); a name added again replaces the first.</summary>
    Public Class VistaDBParameterCollection
        Inherits ObjectModel.KeyedCollection(Of String, VistaDBParameter)

        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub

        Protected Overrides Function GetKeyForItem(ByVal item As VistaDBParameter) As String
            Return item.ParameterName
        End Function

        Public Overloads Function Add(ByVal parameterName As String, ByVal type As VistaDBType) As VistaDBParameter
            Return Put(New VistaDBParameter With {.ParameterName = parameterName, .VistaDBType = type})
        End Function

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As VistaDBParameter
            Return Put(New VistaDBParameter With {.ParameterName = parameterName, .Value = value})
        End Function

        Private Function Put(ByVal p As VistaDBParameter) As VistaDBParameter
            If Contains(p.ParameterName) Then Remove(p.ParameterName)
            MyBase.Add(p)
            Return p
        End Function
    End Class

    Public Class VistaDBCommand
        Inherits Component

        Public Sub New(ByVal commandText As String, ByVal connection As VistaDBConnection)
            Me.CommandText = commandText
            Me.Connection = connection
        End Sub

        Public Property CommandText As String
        Public Property Connection As VistaDBConnection
        Public Property Transaction As VistaDBTransaction
        Public ReadOnly Property Parameters As New VistaDBParameterCollection

        Public Function ExecuteNonQuery() As Integer
            Dim changes As Integer
            Run(changes)
            Return changes
        End Function

        Public Function ExecuteReader() As VistaDBDataReader
            Dim changes As Integer
            Return New VistaDBDataReader(If(Run(changes), New DataTable), changes)
        End Function

        Public Function ExecuteScalar() As Object
            Dim t As DataTable = Run(0)
            If t Is Nothing OrElse t.Rows.Count = 0 OrElse t.Columns.Count = 0 Then Return Nothing
            Return t.Rows(0)(0)
        End Function

        ''' <summary>
        ''' Runs every statement of CommandText in turn; the rows of the last one that returns columns
        ''' are read whole into a table, so no SQLite statement stays open behind a reader. A script's
        ''' "DECLARE @name type = expression" keeps a value for the statements after it; PRINT is
        ''' skipped.
        ''' </summary>
        Friend Function Run(ByRef changes As Integer) As DataTable
            Dim result As DataTable = Nothing
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each p As VistaDBParameter In Parameters
                values(p.ParameterName) = Sql.ToDb(p.Value, p.VistaDBType)
            Next
            For Each statement As String In Sql.Split(CommandText)
                Dim file As String = Sql.CreateDatabaseFile(statement)
                If file IsNot Nothing Then
                    Connection.Attach(file, True)
                    Continue For
                End If
                If Regex.IsMatch(statement, "^PRINT\b", RegexOptions.IgnoreCase) Then Continue For
                If Connection.Db Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
                Dim declared As Match = Regex.Match(statement, "^DECLARE\s+(@\w+)\s+\w+\s*=\s*(.+)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                If declared.Success Then statement = "SELECT " & declared.Groups(2).Value
                For Each s As String In Sql.Translate(statement, Connection.Db)
                    Using c As New SqliteCommand(s, Connection.Db)
                        For Each v As KeyValuePair(Of String, Object) In values
                            If Regex.IsMatch(s, Regex.Escape(v.Key) & "(?!\w)", RegexOptions.IgnoreCase) Then c.Parameters.AddWithValue(v.Key, v.Value)
                        Next
                        Using r As SqliteDataReader = c.ExecuteReader()
                            If r.FieldCount > 0 Then
                                Dim t As DataTable = Sql.Load(r)
                                If Not declared.Success Then
                                    result = t
                                ElseIf t.Rows.Count > 0 Then
                                    values(declared.Groups(1).Value) = t.Rows(0)(0)
                                End If
                            End If
                            If r.RecordsAffected > 0 Then changes += r.RecordsAffected
                        End Using
                    End Using
                Next
            Next
            Return result
        End Function
    End Class

    ''' <summary>Reads the rows a command returned; rdr("Name") and rdr(i) give the current row's values.</summary>
    Public Class VistaDBDataReader
        Inherits DbDataReader
        Private ReadOnly r As DataTableReader
        Private ReadOnly changes As Integer

        Friend Sub New(ByVal table As DataTable, ByVal changes As Integer)
            r = table.CreateDataReader()
            Me.changes = changes
        End Sub

        Default Public Overrides ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return r(name)
            End Get
        End Property
        Default Public Overrides ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return r(ordinal)
            End Get
        End Property
        Public Overrides ReadOnly Property Depth As Integer
            Get
                Return 0
            End Get
        End Property
        Public Overrides ReadOnly Property FieldCount As Integer
            Get
                Return r.FieldCount
            End Get
        End Property
        Public Overrides ReadOnly Property HasRows As Boolean
            Get
                Return r.HasRows
            End Get
        End Property
        Public Overrides ReadOnly Property IsClosed As Boolean
            Get
                Return r.IsClosed
            End Get
        End Property
        Public Overrides ReadOnly Property RecordsAffected As Integer
            Get
                Return changes
            End Get
        End Property
        Public Overrides Sub Close()
            r.Close()
        End Sub
        Public Overrides Function Read() As Boolean
            Return r.Read()
        End Function
        Public Overrides Function NextResult() As Boolean
            Return False
        End Function
        Public Overrides Function GetName(ByVal ordinal As Integer) As String
            Return r.GetName(ordinal)
        End Function
        Public Overrides Function GetOrdinal(ByVal name As String) As Integer
            Return r.GetOrdinal(name)
        End Function
        Public Overrides Function GetFieldType(ByVal ordinal As Integer) As Type
            Return r.GetFieldType(ordinal)
        End Function
        Public Overrides Function GetDataTypeName(ByVal ordinal As Integer) As String
            Return r.GetDataTypeName(ordinal)
        End Function
        Public Overrides Function GetSchemaTable() As DataTable
            Return r.GetSchemaTable()
        End Function
        Public Overrides Function GetEnumerator() As IEnumerator
            Return CType(r, IEnumerable).GetEnumerator()
        End Function
        Public Overrides Function GetValue(ByVal ordinal As Integer) As Object
            Return r.GetValue(ordinal)
        End Function
        Public Overrides Function GetValues(ByVal values() As Object) As Integer
            Return r.GetValues(values)
        End Function
        Public Overrides Function IsDBNull(ByVal ordinal As Integer) As Boolean
            Return r.IsDBNull(ordinal)
        End Function
        Public Overrides Function GetBoolean(ByVal ordinal As Integer) As Boolean
            Return Convert.ToBoolean(r(ordinal))
        End Function
        Public Overrides Function GetByte(ByVal ordinal As Integer) As Byte
            Return Convert.ToByte(r(ordinal))
        End Function
        Public Overrides Function GetBytes(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Byte, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return r.GetBytes(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetChar(ByVal ordinal As Integer) As Char
            Return Convert.ToChar(r(ordinal))
        End Function
        Public Overrides Function GetChars(ByVal ordinal As Integer, ByVal dataOffset As Long, ByVal buffer() As Char, ByVal bufferOffset As Integer, ByVal length As Integer) As Long
            Return r.GetChars(ordinal, dataOffset, buffer, bufferOffset, length)
        End Function
        Public Overrides Function GetDateTime(ByVal ordinal As Integer) As Date
            Return Convert.ToDateTime(r(ordinal))
        End Function
        Public Overrides Function GetDecimal(ByVal ordinal As Integer) As Decimal
            Return Convert.ToDecimal(r(ordinal))
        End Function
        Public Overrides Function GetDouble(ByVal ordinal As Integer) As Double
            Return Convert.ToDouble(r(ordinal))
        End Function
        Public Overrides Function GetFloat(ByVal ordinal As Integer) As Single
            Return Convert.ToSingle(r(ordinal))
        End Function
        Public Overrides Function GetGuid(ByVal ordinal As Integer) As Guid
            Return r.GetGuid(ordinal)
        End Function
        Public Overrides Function GetInt16(ByVal ordinal As Integer) As Short
            Return Convert.ToInt16(r(ordinal))
        End Function
        Public Overrides Function GetInt32(ByVal ordinal As Integer) As Integer
            Return Convert.ToInt32(r(ordinal))
        End Function
        Public Overrides Function GetInt64(ByVal ordinal As Integer) As Long
            Return Convert.ToInt64(r(ordinal))
        End Function
        Public Overrides Function GetString(ByVal ordinal As Integer) As String
            Return Convert.ToString(r(ordinal))
        End Function
    End Class

    Public Class VistaDBDataAdapter
        Inherits Component

        Public Sub New(ByVal selectCommandText As String, ByVal connection As VistaDBConnection)
            SelectCommand = New VistaDBCommand(selectCommandText, connection)
        End Sub

        Public ReadOnly Property SelectCommand As VistaDBCommand

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' A standard ADO.NET data adapter opens a closed connection for the fill and closes it
            ' again. This Fill needs the connection already open, because Run throws when Db is
            ' Nothing.
            Dim t As DataTable = SelectCommand.Run(0)
            If t Is Nothing Then Return 0
            dataTable.Load(t.CreateDataReader())
            Return t.Rows.Count
        End Function
    End Class
End Namespace
