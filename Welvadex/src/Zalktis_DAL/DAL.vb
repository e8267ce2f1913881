' Routes every read and write of the program through one active database engine, chosen by
' Sistēmdati.DBrežīms, which is either a SQL Server/Azure connection or a VistaDB file connection.
' Public dispatchers (GetDataTable, SelectScalar, CRUD) pick the engine-specific worker. Each
' worker opens a fresh connection from a helper, binds positional parameter arrays, runs the
' command and disposes everything before returning. Errors are caught with On Error handlers that
' log through Kluda and turn the failure into Nothing, so callers see Nothing or 0 rather than an
' exception.
Namespace Zalktis_DAL
Friend Class DAL
    ''' <summary>
    ''' Numeric labels inside these methods are what Erl reports, so the Kluda log shows which step
    ''' failed.
    ''' </summary>
    Friend Shared Function GetDataTable(ByVal Avots As String, ByVal sql As String, ByVal parameterNames As String(), ByVal parameterVals As Object()) As DataTable
10:     On Error GoTo ErrorHandler
        '---
50:     Dim table As DataTable = Nothing
        '---
100:    Select Case Sistēmdati.DBrežīms
            ' When DBrežīms matches neither engine, no case runs and the still-Nothing table is
            ' returned.
            Case ProgrammDBType.AzureDB
                Return GetDataTableMSAzure(Avots, sql, parameterNames, parameterVals)
            Case ProgrammDBType.VistaDB
                Return GetDataTableVistaDB(Avots, sql, parameterNames, parameterVals)
        End Select
        '---
        Return table
' Any error raised inside the chosen worker and not handled there is logged here, and the caller
' gets Nothing.
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL.GetDataTable(4)", "GetDataTable", Erl.ToString, Err.Number.ToString, Err.Source, Err.Description)
9040:   Err.Clear()
        Return Nothing
    End Function

    Friend Shared Function GetDataTable(ByVal Avots As String, ByVal sql As String) As DataTable
10:     On Error GoTo ErrorHandler
        '---
50:     Dim table As DataTable = Nothing
        '---
100:    Select Case Sistēmdati.DBrežīms
            ' Same routing as the parameterised overload, for SQL that needs no bound values.
            Case ProgrammDBType.AzureDB
                Return GetDataTableMSAzure(Avots, sql)
            Case ProgrammDBType.VistaDB
                Return GetDataTableVistaDB(Avots, sql)
        End Select
        '---
        Return table
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL.GetDataTableMSAccess(2)", "Function GetDataTable", Erl.ToString, Err.Number.ToString, Err.Source, Err.Description)
9040:   Err.Clear()
        Return Nothing
    End Function

    ''' <summary>
    ''' The DataTable is filled while the connection is open and stays usable after both Using
    ''' blocks dispose the adapter and connection on Return.
    ''' </summary>
    Private Shared Function GetDataTableMSAzure(ByVal Avots As String, ByVal sql As String, ByVal parameterNames As String(), ByVal parameterVals As Object()) As DataTable
10:     On Error GoTo ErrorHandler
        ' If the connection helper fails it logs and returns Nothing, so Fill then raises too and
        ' the failure is logged a second time here.
        Dim table As DataTable
        '---
100:    Using cnn As SqlClient.SqlConnection = GetAzureSQLConnection()
110:        Using da As New SqlClient.SqlDataAdapter(sql, cnn)
120:            table = New DataTable()
130:            FillParametersAzureSQL(da.SelectCommand, parameterNames, parameterVals)
                '---
140:            da.Fill(table)
                '---
150:            Return table
            End Using
        End Using
        '---
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "GetDataTableMSAzure", Erl.ToString, Err.Number.ToString, Err.Source, Err.Description & "papildus:" & sql & ";" & parameterNames.ToString & ";" & parameterVals.ToString)
9040:   Err.Clear()
        ' Callers cannot tell a failed query from a missing engine; both give Nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' Same path as the overload above, minus parameter binding.
    ''' </summary>
    Private Shared Function GetDataTableMSAzure(ByVal Avots As String, ByVal sql As String) As DataTable
10:     On Error GoTo ErrorHandler
        Dim Table As DataTable
        '---
100:    Using cnn As SqlClient.SqlConnection = GetAzureSQLConnection()
110:        Using da As New SqlClient.SqlDataAdapter(sql, cnn)
120:            Table = New DataTable()
                '---
130:            da.Fill(Table)
                '---
140:            Return Table
            End Using
        End Using
        '---
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "GetDataTableMSAzure", Erl.ToString, Err.Number.ToString, Err.Source, Err.Description & "papildus:" & sql)
9040:   Err.Clear()
        Return Nothing
    End Function

    ''' <summary>
    ''' The connection string always comes from Sistēmdati.DBVistaDBcnn; Avots only labels log
    ''' entries in the connection helper.
    ''' </summary>
    Private Shared Function GetDataTableVistaDB(ByVal Avots As String, ByVal sql As String, ByVal parameterNames As String(), ByVal parameterVals As Object()) As DataTable
10:     On Error GoTo ErrorHandler
        Dim table As DataTable
        '---
100:    Using cnn As VistaDB.Provider.VistaDBConnection = GetVistaDBConnection(Avots, Sistēmdati.DBVistaDBcnn)
110:        Using da As New VistaDB.Provider.VistaDBDataAdapter(sql, cnn)
120:            table = New DataTable()
130:            FillParametersVistaDBSQL(da.SelectCommand, parameterNames, parameterVals)
                '---
140:            da.Fill(table)
                '---
150:            Return table
            End Using
        End Using
        '---
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "GetDataTableVistaDB", Erl.ToString, Err.Number.ToString, Err.Source, Err.Description & "papildus:" & sql & ";" & parameterNames.ToString & ";" & parameterVals.ToString)
9040:   Err.Clear()
        Return Nothing
    End Function

    ''' <summary>
    ''' Unparameterised VistaDB fill, following the same open, fill, dispose order as the overload
    ''' above.
    ''' </summary>
    Private Shared Function GetDataTableVistaDB(ByVal Avots As String, ByVal sql As String) As DataTable
10:     On Error GoTo ErrorHandler
        Dim table As DataTable
        '---
100:    Using cnn As VistaDB.Provider.VistaDBConnection = GetVistaDBConnection(Avots, Sistēmdati.DBVistaDBcnn)
110:        Using da As New VistaDB.Provider.VistaDBDataAdapter(sql, cnn)
120:            table = New DataTable()
                '---
130:            da.Fill(table)
                '---
140:            Return table
            End Using
        End Using
        '---
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "GetDataTableVistaDB", Erl.ToString, Err.Number.ToString, Err.Source, Err.Description & "papildus:" & sql)
9040:   Err.Clear()
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first column of the first row: Nothing when the query yields no rows,
    ''' DBNull.Value when that cell is NULL.
    ''' </summary>
    Friend Shared Function SelectScalar(ByVal Avots As String, ByVal sql As String, ByVal parameterNames As String(), ByVal parameterVals As Object()) As Object
10:     On Error GoTo ErrorHandler
        '---
50:     Dim o As Object = Nothing
        '---
100:    Select Case Sistēmdati.DBrežīms
            Case ProgrammDBType.AzureDB
                Return SelectScalarMSAzure(Avots, sql, parameterNames, parameterVals)
            Case ProgrammDBType.VistaDB
                Return SelectScalarVistaDB(Avots, sql, parameterNames, parameterVals)
        End Select
        '---
        Return o
' The scalar workers have no handlers of their own, so their exceptions surface here, are logged
' with Avots and become Nothing.
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "SelectScalar", Erl.ToString, Err.Number.ToString, Err.Source, Err.Description & "papildus:" & Avots)
9040:   Err.Clear()
        Return Nothing
    End Function

    ''' <summary>
    ''' Same dispatch as the four-argument SelectScalar, without parameters.
    ''' </summary>
    Friend Shared Function SelectScalar(ByVal Avots As String, ByVal sql As String) As Object
10:     On Error GoTo ErrorHandler
        '---
50:     Dim o As Object = Nothing
        '---
100:    Select Case Sistēmdati.DBrežīms
            Case ProgrammDBType.AzureDB
                Return SelectScalarMSAzure(Avots, sql)
            Case ProgrammDBType.VistaDB
                Return SelectScalarVistaDB(Avots, sql)
        End Select
        '---
        Return o
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "SelectScalar(2)", Erl.ToString, Err.Number.ToString, Err.Source, Err.Description & "papildus:" & Avots)
9040:   Err.Clear()
        Return Nothing
    End Function

    ''' <summary>
    ''' An exception here is not caught locally; the Using blocks still dispose the command and
    ''' close the connection before it reaches SelectScalar's handler.
    ''' </summary>
    Private Shared Function SelectScalarMSAzure(ByVal Avots As String, ByVal sql As String, ByVal parameterNames As String(), ByVal parameterVals As Object()) As Object
        Using cnn As SqlClient.SqlConnection = GetAzureSQLConnection()
            Using cmd As New SqlClient.SqlCommand(sql, cnn)
                ' Parameters must be bound before ExecuteScalar, since the command text references
                ' them by name.
                FillParametersAzureSQL(cmd, parameterNames, parameterVals)
                '---
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Unparameterised Azure scalar; errors propagate to the dispatcher as above.
    ''' </summary>
    Private Shared Function SelectScalarMSAzure(ByVal Avots As String, ByVal sql As String) As Object
        Using cnn As SqlClient.SqlConnection = GetAzureSQLConnection()
            Using cmd As New SqlClient.SqlCommand(sql, cnn)
                '---
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Parameters are bound on the command, and the connection comes from the shared VistaDB
    ''' string.
    ''' </summary>
    Private Shared Function SelectScalarVistaDB(ByVal Avots As String, ByVal sql As String, ByVal parameterNames As String(), ByVal parameterVals As Object()) As Object
        Using cnn As VistaDB.Provider.VistaDBConnection = GetVistaDBConnection(Avots, Sistēmdati.DBVistaDBcnn)
            Using cmd As New VistaDB.Provider.VistaDBCommand(sql, cnn)
                FillParametersVistaDBSQL(cmd, parameterNames, parameterVals)
                '---
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Unparameterised VistaDB scalar; disposal order matches the other workers.
    ''' </summary>
    Private Shared Function SelectScalarVistaDB(ByVal Avots As String, ByVal sql As String) As Object
        Using cnn As VistaDB.Provider.VistaDBConnection = GetVistaDBConnection(Avots, Sistēmdati.DBVistaDBcnn)
            Using cmd As New VistaDB.Provider.VistaDBCommand(sql, cnn)
                '---
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Returns the affected-row count from ExecuteNonQuery; on any error the Integer result becomes
    ''' 0, the same value as a statement that touched no rows.
    ''' </summary>
    Friend Shared Function CRUD(ByVal Avots As String, ByVal sql As String, ByVal parameterNames As String(), ByVal parameterVals As Object()) As Integer
10:     On Error GoTo ErrorHandler
        '---
50:     Dim count As Integer = Nothing
        '---
100:    Select Case Sistēmdati.DBrežīms
            ' Count is left at 0 when DBrežīms matches no engine.
            Case ProgrammDBType.AzureDB
                Return CRUDMSAzure(Avots, sql, parameterNames, parameterVals)
            Case ProgrammDBType.VistaDB
                Return CRUDvistadb(Avots, sql, parameterNames, parameterVals)
        End Select
        '---
        Return count
' The log entry carries Avots and the SQL text; Convert.ToString on the arrays yields their type
' name, not their contents.
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "CRUD(4);Avots=" & Avots & ";sql=" & sql & ";" & Convert.ToString(parameterNames) & ";" & Convert.ToString(parameterVals), Erl.ToString, Err.Number.ToString, Err.Source, Err.Description)
9040:   Err.Clear()
        Return Nothing
    End Function

    ''' <summary>
    ''' Runs an INSERT, UPDATE or DELETE. ExecuteNonQuery gives the row count, and for other
    ''' statement kinds SqlClient returns -1.
    ''' </summary>
    Private Shared Function CRUDMSAzure(ByVal Avots As String, ByVal sql As String, ByVal parameterNames As String(), ByVal parameterVals As Object()) As Integer
10:     On Error GoTo ErrorHandler
        Dim count As Integer
        '---
100:    Using cnn As SqlClient.SqlConnection = GetAzureSQLConnection()
110:        Using cmd As New SqlClient.SqlCommand(sql, cnn)
120:            FillParametersAzureSQL(cmd, parameterNames, parameterVals)
130:            count = cmd.ExecuteNonQuery()
                Return count
            End Using
        End Using
        '---
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "CRUDMSAzure; Avots=" & Avots & ";sql=" & sql & ";" & Convert.ToString(parameterNames) & ";" & Convert.ToString(parameterVals), Erl.ToString, Err.Number.ToString, Err.Source, Err.Description & "papildus:" & sql & ";" & Convert.ToString(parameterNames) & ";" & Convert.ToString(parameterVals))
9040:   Err.Clear()
        ' Return Nothing in an Integer function yields 0.
        Return Nothing
    End Function

    ''' <summary>
    ''' The connection helper receives a fixed label instead of Avots, so connection-failure logs
    ''' from this path all carry that label.
    ''' </summary>
    Private Shared Function CRUDvistadb(ByVal Avots As String, ByVal sql As String, ByVal parameterNames As String(), ByVal parameterVals As Object()) As Integer
10:     On Error GoTo ErrorHandler
        Dim count As Integer
        '---
100:    Using cnn As VistaDB.Provider.VistaDBConnection = GetVistaDBConnection("cls_Zalktis_DAL", Sistēmdati.DBVistaDBcnn)
110:        Using cmd As New VistaDB.Provider.VistaDBCommand(sql, cnn)
120:            FillParametersVistaDBSQL(cmd, parameterNames, parameterVals)
130:            count = cmd.ExecuteNonQuery()
                Return count
            End Using
        End Using
        '---
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "CRUDVistaDB; Avots=" & Avots & ";sql=" & sql & ";" & Convert.ToString(parameterNames) & ";" & Convert.ToString(parameterVals), Erl.ToString, Err.Number.ToString, Err.Source, Err.Description & "papildus:" & sql & ";" & Convert.ToString(parameterNames) & ";" & Convert.ToString(parameterVals))
9040:   Err.Clear()
        ' Failure yields 0, as in CRUDMSAzure.
        Return Nothing
    End Function

    Private Shared Sub FillParametersAzureSQL(ByVal command As SqlClient.SqlCommand, ByVal parameterNames As String(), ByVal parameterVals As Object())
        If Not parameterNames Is Nothing Then
            For ii As Integer = 0 To parameterNames.Length - 1
                ' AddWithValue infers the SQL type from the runtime type of each value.
                command.Parameters.AddWithValue(parameterNames(ii), parameterVals(ii))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same index pairing and Nothing handling as the Azure version, applied to a VistaDB command.
    ''' </summary>
    Private Shared Sub FillParametersVistaDBSQL(ByVal command As VistaDB.Provider.VistaDBCommand, ByVal parameterNames As String(), ByVal parameterVals As Object())
        If Not parameterNames Is Nothing Then
            For ii As Integer = 0 To parameterNames.Length - 1
                command.Parameters.AddWithValue(parameterNames(ii), parameterVals(ii))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds an encrypted connection with server-certificate validation and opens it. The caller
    ''' owns the returned connection and must dispose it.
    ''' </summary>
    Private Shared Function GetAzureSQLConnection() As SqlClient.SqlConnection
10:     On Error GoTo ErrorHandler
100:    Dim cnn As New SqlClient.SqlConnection()
110:    Dim builder As New SqlClient.SqlConnectionStringBuilder()
120:    builder.DataSource = "dbserver.example"
130:    builder.InitialCatalog = "master"
140:    builder.Encrypt = True
150:    builder.TrustServerCertificate = False
160:    builder.UserID = "<user-id>"
170:    builder.Password = "<password>"
180:    cnn.ConnectionString = builder.ToString()
190:    cnn.Open()
200:    Return cnn
        '---
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "GetAzureSQLConnection", Erl.ToString, Err.Number.ToString, Err.Source, Err.Description)
9040:   Err.Clear()
        ' On failure the caller receives Nothing and fails at its next step, so each connection
        ' error also appears in that caller's log.
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens a VistaDB connection from the given string, and the caller owns and disposes it. Avots
    ''' is used only in the error log.
    ''' </summary>
    Private Shared Function GetVistaDBConnection(ByVal Avots As String, ByVal cnnstring As String) As VistaDB.Provider.VistaDBConnection
10:     On Error GoTo ErrorHandler
100:    Dim cnn As New VistaDB.Provider.VistaDBConnection()
        '---
140:    cnn.ConnectionString = cnnstring
        '---
150:    cnn.Open()
160:    Return cnn
' The log records the Avots label so the requesting path can be traced.
ErrorHandler:
9030:   Kluda("cls_Zalktis.DAL", "GetVistaDBConnection; Avots: " & Avots, Erl.ToString, Err.Number.ToString, Err.Source, Err.Description)
9040:   Err.Clear()
        Return Nothing
    End Function

End Class
End Namespace
