' Stand-in for the embedded database engine's type enumeration and its direct data access (DDA)
' entry point: the parameter types the program names, and packing a database file.
Namespace VistaDB
    ''' <summary>The column types that parameters are declared with.</summary>
    Public Enum VistaDBType
        Int
        Float
        NVarChar
        [Decimal]
        DateTime
        DateTime2
    End Enum
End Namespace

Namespace VistaDB.DDA
    Public Interface IVistaDBDDA
        Inherits IDisposable
        Sub PackDatabase(ByVal fileName As String, ByVal password As String, ByVal backup As Boolean, ByVal callback As Object)
    End Interface

    ''' <summary>VistaDBEngine.Connections.OpenDDA() hands out the packing engine.</summary>
    Public NotInheritable Class VistaDBEngine
        Public Shared ReadOnly Property Connections As New VistaDBEngine
        Public Function OpenDDA() As IVistaDBDDA
            Return New Dda
        End Function

        Private Class Dda
            Implements IVistaDBDDA
            ''' <summary>Rebuilds the file in place (SQLite VACUUM); the file must exist.</summary>
            Public Sub PackDatabase(ByVal fileName As String, ByVal password As String, ByVal backup As Boolean, ByVal callback As Object) Implements IVistaDBDDA.PackDatabase
                Using cnn As New Provider.VistaDBConnection("Open Mode=ExclusiveReadWrite;Password=" & password & ";Data Source=" & fileName)
                    cnn.Open()
                    Using cmd As New Provider.VistaDBCommand("VACUUM", cnn)
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            End Sub
            Public Sub Dispose() Implements IDisposable.Dispose
            End Sub
        End Class
    End Class
End Namespace
