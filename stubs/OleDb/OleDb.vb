' Stand-in for the Access (Jet) provider behind System.Data.OleDb, which Mono does not implement.
' Only the members the settings wizard calls, compiled into the wizard (a source type wins over
' the System.Data one), handing the work on to Mono.Data.Sqlite: the .mdb file is an SQLite file,
' made from the schema file of the same name with .sql where it does not exist yet.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Friend ReadOnly Inner As SqliteConnection
        Private ReadOnly mstrPath As String

        Public Sub New(ByVal connectionString As String)
            Dim match As Match = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase)
            ' Jet takes Windows paths; SQLite opens the file by its own path.
            mstrPath = match.Groups(1).Value.Replace("\", Path.DirectorySeparatorChar)
            Inner = New SqliteConnection("Data Source=" & mstrPath)
        End Sub

        Public Sub Open()
            Dim isNew As Boolean = Not File.Exists(mstrPath)
            Inner.Open()
            If isNew Then
                Using schema As New SqliteCommand(File.ReadAllText(Path.ChangeExtension(mstrPath, ".sql")), Inner)
                    schema.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

        ' Jet's DELETE * FROM is SQLite's DELETE FROM.
        Friend Shared Function Translate(ByVal sql As String) As String
            Return Regex.Replace(sql, "DELETE\s+\*\s+FROM", "DELETE FROM", RegexOptions.IgnoreCase)
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Private ReadOnly Inner As SqliteCommand

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            Inner = New SqliteCommand(OleDbConnection.Translate(sql), connection.Inner)
        End Sub

        Public ReadOnly Property Parameters() As SqliteParameterCollection
            Get
                Return Inner.Parameters
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            BindByPosition()
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            BindByPosition()
            Return Inner.ExecuteScalar()
        End Function

        ' OleDb binds its ? markers in order and ignores the parameters' names.
        Private Sub BindByPosition()
            For Each parameter As SqliteParameter In Inner.Parameters
                parameter.ParameterName = Nothing
            Next
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable
        Friend ReadOnly Inner As SqliteDataAdapter

        Public Sub New(ByVal sql As String, ByVal connection As OleDbConnection)
            Inner = New SqliteDataAdapter(OleDbConnection.Translate(sql), connection.Inner)
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal tableName As String) As Integer
            Return Inner.Fill(dataSet, tableName)
        End Function

        Public Function Update(ByVal table As DataTable) As Integer
            Return Inner.Update(table)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommandBuilder
        Implements IDisposable
        Private ReadOnly Inner As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(adapter.Inner)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

End Namespace
