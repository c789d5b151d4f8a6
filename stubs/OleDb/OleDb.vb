' Stand-in for the Jet OLE DB provider (System.Data.OleDb), which Mono does not implement and whose
' Jet engine can't be had here. Compiled into the program on Mono. A connection to "x.mdb" loads
' the database from its SQL text beside it ("x.sql": CREATE TABLE and INSERT statements) into an
' in-memory SQLite database (Mono.Data.Sqlite), and the program's SQL runs on that unchanged;
' each ? is bound by position to the command's parameters.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Exception
        Public Sub New(ByVal Message As String, ByVal Inner As Exception)
            MyBase.New(Message, Inner)
        End Sub
    End Class

    Public Class OleDbConnection
        Implements IDisposable

        Private ReadOnly m_sqlPath As String
        Friend Db As SqliteConnection

        Public Sub New(ByVal ConnectionString As String)
            Dim source As String = ""
            For Each part In ConnectionString.Split(";"c)
                If part.Trim().StartsWith("Data Source=", StringComparison.OrdinalIgnoreCase) Then source = part.Trim().Substring(12)
            Next
            m_sqlPath = IO.Path.ChangeExtension(source.Replace("\"c, IO.Path.DirectorySeparatorChar), ".sql")
        End Sub

        Public Sub Open()
            Try
                Db = New SqliteConnection("Data Source=:memory:")
                Db.Open()
                Using cmd As New SqliteCommand(IO.File.ReadAllText(m_sqlPath), Db)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Close()
                Throw New OleDbException("Could not open " & m_sqlPath & ": " & ex.Message, ex)
            End Try
        End Sub

        Public Sub Close()
            If Db IsNot Nothing Then Db.Dispose()
            Db = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)
        ''' <summary>
        ''' The parameter name is ignored and the value itself is returned, where the real
        ''' AddWithValue returns the OleDbParameter it adds; as with Jet, only the order of the
        ''' calls decides which ? each value fills.
        ''' </summary>
        Public Function AddWithValue(ByVal ParameterName As String, ByVal Value As Object) As Object
            Values.Add(Value)
            Return Value
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public ReadOnly Parameters As New OleDbParameterCollection
        Friend ReadOnly CommandText As String
        Friend ReadOnly Connection As OleDbConnection

        Public Sub New(ByVal CommandText As String, ByVal Connection As OleDbConnection)
            Me.CommandText = CommandText
            Me.Connection = Connection
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly m_cmd As OleDbCommand

        Public Sub New(ByVal SelectCommand As OleDbCommand)
            m_cmd = SelectCommand
        End Sub

        Public Sub New(ByVal SelectCommandText As String, ByVal Connection As OleDbConnection)
            m_cmd = New OleDbCommand(SelectCommandText, Connection)
        End Sub

        Public Function Fill(ByVal DataSet As DataSet, Optional ByVal SrcTable As String = "Table") As Integer
            ' A closed connection throws here, where DbDataAdapter.Fill in the framework opens a
            ' closed connection for the call and closes it again afterwards.
            If m_cmd.Connection.Db Is Nothing Then Throw New OleDbException("The connection is not open.", Nothing)
            ' Positional ? markers (outside quoted text) become named SQLite parameters.
            Dim sql As New Text.StringBuilder
            Dim inQuote As Boolean, n As Integer
            For Each ch As Char In m_cmd.CommandText
                If ch = "'"c Then inQuote = Not inQuote
                If ch = "?"c AndAlso Not inQuote Then
                    sql.Append("@p" & n)
                    n += 1
                Else
                    sql.Append(ch)
                End If
            Next
            Try
                Using cmd As New SqliteCommand(sql.ToString(), m_cmd.Connection.Db)
                    For i As Integer = 0 To m_cmd.Parameters.Values.Count - 1
                        cmd.Parameters.AddWithValue("@p" & i, m_cmd.Parameters.Values(i))
                    Next
                    Dim table As DataTable = If(DataSet.Tables.Contains(SrcTable), DataSet.Tables(SrcTable), DataSet.Tables.Add(SrcTable))
                    Dim before As Integer = table.Rows.Count
                    Using reader = cmd.ExecuteReader()
                        table.Load(reader)
                    End Using
                    Return table.Rows.Count - before
                End Using
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
