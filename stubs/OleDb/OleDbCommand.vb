' Stand-in for Jet/OleDb over SQLite: command, positional ? parameters and data reader. The Jet
' SQL is translated (JetSql) and the parameters are bound by position, their names ignored.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection
        Public Property Transaction As OleDbTransaction
        Public ReadOnly Property Parameters As New OleDbParameterCollection
        ' Set for the commands OleDbCommandBuilder makes: they are SQLite's own and run as they are.
        Friend Built As SqliteCommand

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, conn As OleDbConnection)
            CommandText = cmdText
            Connection = conn
        End Sub

        ' A SQLite command holding the translated text and the parameter values in order.
        Friend Function ToSqlite() As SqliteCommand
            ' A built command runs exactly as SqliteCommandBuilder made it, so later changes to
            ' its CommandText, Parameters or Transaction have no effect here, unlike OleDb, which
            ' executes the current CommandText.
            If Built IsNot Nothing Then Return Built
            If Connection Is Nothing Then Throw New InvalidOperationException("Connection property has not been initialized.")
            If Transaction IsNot Connection.Pending Then Throw New InvalidOperationException("The command's Transaction is not the connection's pending transaction.")
            Dim cmd As New SqliteCommand(JetSql.Translate(CommandText), Connection.Inner)
            If Transaction IsNot Nothing Then cmd.Transaction = Transaction.Inner
            For Each p As OleDbParameter In Parameters
                cmd.Parameters.Add(New SqliteParameter With {.Value = JetSql.ToDb(p.Value)})
            Next
            Return cmd
        End Function

        Private Sub CheckOpen()
            If Connection Is Nothing OrElse Connection.State <> ConnectionState.Open Then
                Throw New InvalidOperationException("ExecuteNonQuery requires an open and available Connection.")
            End If
        End Sub

        Public Function ExecuteNonQuery() As Integer
            CheckOpen()
            Using cmd = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            CheckOpen()
            Using cmd = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            CheckOpen()
            Return New OleDbDataReader(ToSqlite())
        End Function

        ''' <summary>
        ''' Dispose does nothing in this stub, unlike OleDbCommand.Dispose, which releases the
        ''' command. The SQLite commands that ToSqlite creates are disposed by their callers
        ''' instead, or when the reader closes.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbParameter
        Public Property ParameterName As String
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Inherits Collections.ObjectModel.Collection(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter(parameterName, value)
            Add(p)
            Return p
        End Function
    End Class

    Public Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly _cmd As SqliteCommand
        Private ReadOnly _reader As SqliteDataReader

        Friend Sub New(cmd As SqliteCommand)
            _cmd = cmd
            _reader = cmd.ExecuteReader()
        End Sub

        Public ReadOnly Property HasRows As Boolean
            Get
                Return _reader.HasRows
            End Get
        End Property

        Public ReadOnly Property FieldCount As Integer
            Get
                Return _reader.FieldCount
            End Get
        End Property

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return _reader(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(i As Integer) As Object
            Get
                Return _reader(i)
            End Get
        End Property

        Public Function Read() As Boolean
            Return _reader.Read()
        End Function

        Public Function GetValue(i As Integer) As Object
            Return _reader.GetValue(i)
        End Function

        Public Function IsDBNull(i As Integer) As Boolean
            Return _reader.IsDBNull(i)
        End Function

        Public Sub Close()
            _reader.Close()
            _cmd.Dispose()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace
