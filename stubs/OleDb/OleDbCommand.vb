' Stand-in for the Jet OLE DB provider's command, reader and adapter (System.Data.OleDb), compiled
' into the program in their place. They run the given Jet SQL on SQLite: & joins strings, Format
' is JetFormat, ? parameters are bound by position, their names ignored, as OLE DB does, and a
' filled table's columns have the same types with or without rows, as in Jet.
Imports System.Text
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Public Property Connection As OleDbConnection
        Public Property CommandType As CommandType
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        ''' <summary>The command for SQLite: Jet's &amp; outside quoted strings becomes ||.</summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim sql As New StringBuilder
            Dim quoted As Boolean
            For Each c As Char In CommandText
                If c = "'"c Then quoted = Not quoted
                If c = "&"c AndAlso Not quoted Then sql.Append("||") Else sql.Append(c)
            Next
            Dim cmd As New SqliteCommand(sql.ToString(), Connection.Connection)
            For Each value As Object In Parameters.Values
                cmd.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Return cmd
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader(behavior))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New Collections.Generic.List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly m_Reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            m_Reader = reader
        End Sub

        Public Function Read() As Boolean
            Return m_Reader.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return m_Reader(name)
            End Get
        End Property

        Public Sub Close()
            m_Reader.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal table As DataTable) As Integer
            Using adapter As New SqliteDataAdapter(SelectCommand.ToSqlite())
                Fill = adapter.Fill(table)
            End Using
            ' SQLite types a computed column by its first value, so with no rows it is Object. The
            ' program's computed columns are built with & and Format, which give text in Jet.
            If table.Rows.Count = 0 Then
                For Each column As DataColumn In table.Columns
                    If column.DataType Is GetType(Object) Then column.DataType = GetType(String)
                Next
            End If
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
