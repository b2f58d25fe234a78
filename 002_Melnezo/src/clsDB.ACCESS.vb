' Wraps one SQL SELECT text and an OleDbConnection, supplied through pConn, around a single
' DataTable. read fills that table, and Row and the Item default property expose its first row.
' newrow adds a row shaped by the query's schema, and update sends the table's pending changes
' back using commands generated from the same SELECT. pConn must be set before any of these calls.
' The table is kept between calls, so calling read again fills the same table rather than starting
' a new one.
Option Strict On
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class clsDB
    Private _con As OleDbConnection
    Private _table As New DataTable
    Private _sqlcmd As String

    Public Sub New(SQLcmd As String)
        _sqlcmd = SQLcmd
    End Sub

    Public Property pConn() As OleDbConnection
        Get
            Return _con
        End Get
        Set(value As OleDbConnection)
            _con = value
        End Set
    End Property

    Public Property pTable() As DataTable
        Get
            Return _table
        End Get
        Set(value As DataTable)
            _table = value
        End Set
    End Property

    Public ReadOnly Property Row() As DataRow
        Get
            If _table.Rows.Count > 0 Then
                Return _table.Rows(0)
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Both accessors address row 0: the getter indexes Rows(0) directly and the setter goes
    ''' through Row. At least one row must therefore be loaded or added first.
    ''' </summary>
    Default Public Property Item(name As String) As Object
        Get
            Return _table.Rows(0)(name)
        End Get
        Set(value As Object)
            Row(name) = value
        End Set
    End Property

    Public Function read() As DataTable

        Dim cmd As New OleDbCommand(_sqlcmd, _con)
        Dim da As New OleDbDataAdapter(cmd)
        ' Fill opens the connection itself if it is closed and closes it again afterwards, so
        ' pConn does not need to be open.
        da.Fill(_table)
        cmd.Dispose()
        da.Dispose()
        Return _table

    End Function

    Public Sub update()

        Dim cmd As New OleDbCommand(_sqlcmd, _con)
        Dim da As New OleDbDataAdapter(cmd)
        Dim cb As New OleDbCommandBuilder(da)

        Try
            ' The command builder needs a single-table SELECT with a primary key. Any failure is
            ' shown in a message box and then rethrown to the caller.
            da.InsertCommand = cb.GetInsertCommand()
            da.UpdateCommand = cb.GetUpdateCommand()
            da.DeleteCommand = cb.GetDeleteCommand()
            da.Update(_table)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Throw
        End Try


        cmd.Dispose()
        da.Dispose()
        cb.Dispose()

    End Sub


    Public Sub newrow()

        Dim cmd As New OleDbCommand(_sqlcmd, _con)
        Dim da As New OleDbDataAdapter(cmd)
        Dim dt As New DataTable

        ' FillSchema loads the columns and key of the SELECT into _table without reading any rows,
        ' so NewRow has the right shape even if read was never called.
        da.FillSchema(_table, SchemaType.Mapped)
        Dim row As DataRow = _table.NewRow
        ' The first column of the new row is set to 1, and the other columns keep the new row's
        ' defaults.
        row(0) = 1
        _table.Rows.Add(row)

        cmd.Dispose()
        da.Dispose()

    End Sub

End Class
