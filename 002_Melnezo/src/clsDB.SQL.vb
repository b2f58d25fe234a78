' Same design as clsDB, but over SqlClient: one SELECT text, a SqlConnection set through pConn,
' and one DataTable. read fills the table, newrow extends it by a row built from the query's
' schema, and update writes it back through SqlCommandBuilder commands. Row and the Item default
' property work on the table's first row, so callers read or edit a single record through the
' indexer.
Option Strict On
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class clsDB1
    Private _con As SqlConnection
    Private _table As New DataTable
    Private _sqlcmd As String

    Public Sub New(SQLcmd As String)
        _sqlcmd = SQLcmd
    End Sub

    Public Property pConn() As SqlConnection
        Get
            Return _con
        End Get
        Set(value As SqlConnection)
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

    Default Public Property Item(name As String) As Object
        Get
            Return _table.Rows(0)(name)
        End Get
        Set(value As Object)
            Row(name) = value
        End Set
    End Property

    Public Function read() As DataTable

        Dim cmd As New SqlCommand(_sqlcmd, _con)
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(_table)
        cmd.Dispose()
        da.Dispose()
        Return _table

    End Function

    Public Sub update()

        Dim cmd As New SqlCommand(_sqlcmd, _con)
        Dim da As New SqlDataAdapter(cmd)
        Dim cb As New SqlCommandBuilder(da)

        Try
            da.InsertCommand = cb.GetInsertCommand()
            da.UpdateCommand = cb.GetUpdateCommand()
            da.DeleteCommand = cb.GetDeleteCommand()
            ' The generated commands need the SELECT to cover one table with a primary key. On any
            ' failure the message is only shown in a box, and the method carries on and returns
            ' normally, so callers see no exception.
            da.Update(_table)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


        cmd.Dispose()
        da.Dispose()
        cb.Dispose()

    End Sub


    Public Sub newrow()

        Dim cmd As New SqlCommand(_sqlcmd, _con)
        Dim da As New SqlDataAdapter(cmd)
        Dim dt As New DataTable

        ' FillSchema adds the columns and key without rows, so newrow works before read. The first
        ' column of the added row is set to 1.
        da.FillSchema(_table, SchemaType.Mapped)
        Dim row As DataRow = _table.NewRow
        row(0) = 1
        _table.Rows.Add(row)

        cmd.Dispose()
        da.Dispose()

    End Sub

End Class
