' Stand-in for Jet/OleDb over SQLite: data adapter and command builder. Fill, FillSchema and
' Update are Mono.Data.Sqlite's SqliteDataAdapter; the INSERT/UPDATE/DELETE are SqliteCommandBuilder's.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand
        Public Property InsertCommand As OleDbCommand
        Public Property UpdateCommand As OleDbCommand
        Public Property DeleteCommand As OleDbCommand
        Friend Builder As OleDbCommandBuilder
        Private _inner As SqliteDataAdapter

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        ' One SqliteDataAdapter over the translated SELECT; the builder works on the same one.
        Friend Function Inner() As SqliteDataAdapter
            If _inner Is Nothing Then
                _inner = New SqliteDataAdapter(SelectCommand.ToSqlite())
            End If
            Return _inner
        End Function

        ' Opens and closes a closed connection itself, like OleDb (through Open, which refuses a
        ' missing file rather than let SQLite create it).
        Friend Function Opened(Of T)(work As Func(Of T)) As T
            Dim conn = SelectCommand.Connection
            Dim wasClosed = conn IsNot Nothing AndAlso conn.State = ConnectionState.Closed
            If wasClosed Then conn.Open()
            Try
                Return work()
            Finally
                If wasClosed Then conn.Close()
            End Try
        End Function

        Public Function Fill(dataTable As DataTable) As Integer
            Return Opened(Function() Inner().Fill(dataTable))
        End Function

        Public Function Fill(dataSet As DataSet) As Integer
            Return Opened(Function() Inner().Fill(dataSet))
        End Function

        Public Function FillSchema(dataTable As DataTable, schemaType As SchemaType) As DataTable
            Return Opened(Function() Inner().FillSchema(dataTable, schemaType))
        End Function

        Public Function Update(dataTable As DataTable) As Integer
            If Builder IsNot Nothing Then
                If InsertCommand Is Nothing Then InsertCommand = Builder.GetInsertCommand()
                If UpdateCommand Is Nothing Then UpdateCommand = Builder.GetUpdateCommand()
                If DeleteCommand Is Nothing Then DeleteCommand = Builder.GetDeleteCommand()
            End If
            Return Opened(Function() UpdateInner(dataTable))
        End Function

        ' Dates written by Update take the same text form as everywhere else. The handler goes
        ' last, after the command builder's own.
        Private Sub CanonDates(sender As Object, e As RowUpdatingEventArgs)
            ' No command for a row that was set to its own values (Modified, yet Unchanged here).
            If e.Command Is Nothing Then Return
            For Each p As SqliteParameter In e.Command.Parameters
                If TypeOf p.Value Is DateTime Then
                    p.DbType = DbType.String
                    p.Value = JetSql.ToDb(p.Value)
                End If
            Next
        End Sub

        Private Function UpdateInner(dataTable As DataTable) As Integer
            Dim da = Inner()
            RemoveHandler da.RowUpdating, AddressOf CanonDates
            AddHandler da.RowUpdating, AddressOf CanonDates
            If InsertCommand IsNot Nothing Then da.InsertCommand = InsertCommand.ToSqlite()
            If UpdateCommand IsNot Nothing Then da.UpdateCommand = UpdateCommand.ToSqlite()
            If DeleteCommand IsNot Nothing Then da.DeleteCommand = DeleteCommand.ToSqlite()
            Return da.Update(dataTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If _inner IsNot Nothing Then _inner.Dispose()
        End Sub
    End Class

    Public Class OleDbCommandBuilder
        Implements IDisposable

        Private ReadOnly _adapter As OleDbDataAdapter
        Private _builder As SqliteCommandBuilder

        Public Sub New(adapter As OleDbDataAdapter)
            _adapter = adapter
            adapter.Builder = Me
        End Sub

        ' The builder reads the key columns of the SELECT, so the connection is opened for it.
        Private Function Make(kind As Integer) As OleDbCommand
            Return _adapter.Opened(
                Function()
                    If _builder Is Nothing Then _builder = New SqliteCommandBuilder(_adapter.Inner())
                    Dim cmd As New OleDbCommand("", _adapter.SelectCommand.Connection)
                    Select Case kind
                        Case 0 : cmd.Built = _builder.GetInsertCommand()
                        Case 1 : cmd.Built = _builder.GetUpdateCommand()
                        Case Else : cmd.Built = _builder.GetDeleteCommand()
                    End Select
                    cmd.CommandText = cmd.Built.CommandText
                    Return cmd
                End Function)
        End Function

        Public Function GetInsertCommand() As OleDbCommand
            Return Make(0)
        End Function

        Public Function GetUpdateCommand() As OleDbCommand
            Return Make(1)
        End Function

        Public Function GetDeleteCommand() As OleDbCommand
            Return Make(2)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If _builder IsNot Nothing Then _builder.Dispose()
        End Sub
    End Class

End Namespace
