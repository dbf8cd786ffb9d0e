' Stand-in for the Jet OLE DB provider's connection (System.Data.OleDb.OleDbConnection), compiled
' into the program in its place: it opens the file named by the connection string's Data Source as
' a SQLite database through Mono.Data.Sqlite, creating it first from the SQL script of the same
' name ending in .sql.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String
        Friend Connection As SqliteConnection

        Public ReadOnly Property State As ConnectionState
            Get
                If Connection Is Nothing Then Return ConnectionState.Closed
                Return Connection.State
            End Get
        End Property

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetFormat))
        End Sub

        Public Sub Open()
            Dim file As String = DataSource()
            Dim script As String = Path.ChangeExtension(file, ".sql")
            Dim create As Boolean = Not IO.File.Exists(file)
            Connection = New SqliteConnection("Data Source=" & file)
            Connection.Open()
            If create Then
                Using cmd As New SqliteCommand(IO.File.ReadAllText(script), Connection)
                    cmd.ExecuteNonQuery()
                End Using
            End If
        End Sub

        ''' <summary>The Data Source of the connection string, a backslash taken as a folder separator.</summary>
        Private Function DataSource() As String
            For Each part As String In ConnectionString.Split(";"c)
                Dim pair() As String = part.Split("="c)
                If pair(0).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then Return pair(1).Trim().Replace("\"c, Path.DirectorySeparatorChar)
            Next
            Return ""
        End Function

        Public Sub Close()
            If Connection IsNot Nothing Then Connection.Close()
            Connection = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ''' <summary>Jet's Format(value, pattern), formatting as Visual Basic's Format does.</summary>
    <SqliteFunction(Name:="Format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            Return Microsoft.VisualBasic.Format(args(0), CStr(args(1)))
        End Function
    End Class

End Namespace
