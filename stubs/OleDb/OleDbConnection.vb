' Stand-in for Jet/OleDb over SQLite: the connection. Data Source names an SQLite file (the
' program's Kaikei.mdb); Windows backslashes become the platform separator.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private _connectionString As String = ""
        Friend Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                If Inner IsNot Nothing Then Inner.Dispose()
                _connectionString = If(value, "")
                JetSql.Register()
                Inner = New SqliteConnection("Data Source=" & DataSource & ";Version=3")
            End Set
        End Property

        ' The Data Source value of a string such as Provider="...";Data Source="C:\x\Kaikei.mdb";
        Public ReadOnly Property DataSource As String
            Get
                For Each part As String In _connectionString.Split(";"c)
                    Dim eq As Integer = part.IndexOf("="c)
                    If eq > 0 AndAlso part.Substring(0, eq).Trim().Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Return part.Substring(eq + 1).Trim().Trim(""""c, "'"c).Replace("\"c, Path.DirectorySeparatorChar)
                    End If
                Next
                Return ""
            End Get
        End Property

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, Inner.State)
            End Get
        End Property

        Public Sub Open()
            If Inner Is Nothing Then Throw New InvalidOperationException("The ConnectionString property has not been initialized.")
            ' Jet refuses a missing file; SQLite would create an empty one.
            If Not File.Exists(DataSource) Then Throw New InvalidOperationException("Could not find file '" & DataSource & "'.")
            Inner.Open()
        End Sub

        Public Sub Close()
            ' Jet rolls back a transaction left pending when its connection closes.
            If Pending IsNot Nothing Then Pending.Rollback()
            If Inner IsNot Nothing Then Inner.Close()
        End Sub

        ' The transaction BeginTransaction started, until it commits or rolls back. Meanwhile every
        ' command on this connection must carry it, as Jet requires.
        Friend Pending As OleDbTransaction

        Public Function BeginTransaction() As OleDbTransaction
            Pending = New OleDbTransaction(Me, Inner.BeginTransaction())
            Return Pending
        End Function

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Public Function GetSchema(collectionName As String) As DataTable
            Return Inner.GetSchema(collectionName)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
            If Inner IsNot Nothing Then Inner.Dispose()
        End Sub
    End Class

    Public Class OleDbTransaction

        Private ReadOnly _conn As OleDbConnection
        Friend ReadOnly Inner As SqliteTransaction

        Friend Sub New(conn As OleDbConnection, inner As SqliteTransaction)
            _conn = conn
            Me.Inner = inner
        End Sub

        Public Sub Commit()
            Inner.Commit()
            _conn.Pending = Nothing
        End Sub

        Public Sub Rollback()
            Inner.Rollback()
            _conn.Pending = Nothing
        End Sub
    End Class

End Namespace
