' Loads, edits and saves the rows of M_管理 over an OleDbConnection set through pConn, holding them
' in one DataTable that persists between calls. read fills the table with select * from M_管理, and
' newrow appends a schema-shaped row. update writes pending changes back with commands generated
' from the same query, which needs a primary key.
Option Strict On
Option Explicit On

Imports System.Data.OleDb

Public Class clsKANRI
    Private _con As OleDbConnection
    Private _table As New DataTable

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
    ''' Both accessors go through Row, which is Nothing on an empty table, so read or newrow must
    ''' come first or the access throws.
    ''' </summary>
    Default Public Property Item(name As String) As Object
        Get
            Return Row(name)
        End Get
        Set(value As Object)
            Row(name) = value
        End Set
    End Property

    Public Function read() As DataTable

        Dim cmd As New OleDbCommand("select * from M_管理", _con)
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(_table)
        cmd.Dispose()
        da.Dispose()
        Return _table

    End Function

    Public Sub update()

        Dim cmd As New OleDbCommand("select * from M_管理", _con)
        Dim da As New OleDbDataAdapter(cmd)
        Dim cb As New OleDbCommandBuilder(da)

        ' Errors from generating the commands or from Update are not caught here and reach the
        ' caller directly.
        da.InsertCommand = cb.GetInsertCommand()
        da.UpdateCommand = cb.GetUpdateCommand()
        da.DeleteCommand = cb.GetDeleteCommand()
        da.Update(_table)

        cmd.Dispose()
        da.Dispose()
        cb.Dispose()

    End Sub

    Public Sub newrow()

        Dim cmd As New OleDbCommand("select * from M_管理", _con)
        Dim da As New OleDbDataAdapter(cmd)
        Dim dt As New DataTable

        da.FillSchema(_table, SchemaType.Mapped)
        Dim row As DataRow = _table.NewRow
        row(0) = 1
        _table.Rows.Add(row)

        cmd.Dispose()
        da.Dispose()

    End Sub

End Class
