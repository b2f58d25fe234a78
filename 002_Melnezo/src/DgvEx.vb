Public Class DgvEx
    Inherits System.Windows.Forms.DataGridView

    Private m_Validating As Boolean
    Private m_Depth As Integer
    Private m_RowValidating As Boolean
    Private m_Removing As Boolean
    Private m_Added As DataRow
    Private m_Typed As Boolean

    ''' ---------------------------------------------------------------
    ''' <summary>
    '''     セル検証イベント
    ''' </summary>
    ''' ---------------------------------------------------------------
    Protected Overrides Sub OnCellValidating(ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs)
        ' A handler that calls EndEdit raises CellValidating again on Mono; that inner call is
        ' dropped so the handler does not run without end.
        If m_Validating Then Exit Sub
        m_Validating = True
        Try
            ' What the user typed: the edited value differs from the cell's.
            If IsMono() AndAlso Not Equals(e.FormattedValue, Me(e.ColumnIndex, e.RowIndex).FormattedValue) Then
                If m_Added IsNot Nothing AndAlso RowOf(Rows(e.RowIndex)) Is m_Added Then m_Typed = True
                ' .NET adds the next new row as soon as the user types into an unbound new row, so that
                ' row is validated as an ordinary row; Mono adds it only after the commit.
                If DataSource Is Nothing AndAlso Rows(e.RowIndex).IsNewRow Then
                    Dim wFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                    GetType(DataGridView).GetField("new_row_editing", wFlags).SetValue(Me, False)
                    GetType(DataGridView).GetField("editing_row", wFlags).SetValue(Me, Nothing)
                    GetType(DataGridView).GetMethod("PrepareEditingRow", wFlags).Invoke(Me, {True, False})
                End If
            End If
            MyBase.OnCellValidating(e)
        Finally
            m_Validating = False
        End Try
    End Sub

    ''' <summary>
    ''' On Mono a grid bound to a DataTable (or a BindingSource over one) adds its new row in a way that
    ''' breaks on the next move (index out of range, a value set on a row with no data) and adds a second
    ''' row. There the row is added to the table first when the user moves there (not while the grid
    ''' binds), so the move lands on a real row, and the grid's own adding is left out. As on .NET, a row
    ''' so added is dropped when the user leaves it untouched.
    ''' Mono never raises RowValidating: it is raised here when the user's current cell moves to another
    ''' row, after the edit is committed; a cancel keeps the current cell where it is.
    ''' </summary>
    Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
        m_Depth += 1
        Try
            If m_Depth = 1 AndAlso rowIndex >= 0 AndAlso ContainsFocus AndAlso IsMono() AndAlso Not m_Removing Then
                If rowIndex <> CurrentCellAddress.Y AndAlso CurrentCellAddress.Y >= 0 Then
                    If Not EndEdit() OrElse Not ValidateCurrentRow() Then Return False
                End If
                If rowIndex = NewRowIndex AndAlso MonoTable() IsNot Nothing Then
                    If m_Added IsNot Nothing AndAlso Not m_Typed Then
                        rowIndex = CurrentCellAddress.Y
                    Else
                        m_Added = MonoTable().Rows.Add()
                        m_Typed = False
                    End If
                End If
            End If
            Dim wMoved = MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
            If m_Depth = 1 Then DropUntouched(False)
            Return wMoved
        Finally
            m_Depth -= 1
        End Try
    End Function

    Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
        If MonoTable() Is Nothing Then MyBase.OnUserAddedRow(e)
    End Sub

    ''' <summary>
    ''' Leaving the grid for another control validates its current row (Mono's OnLeave has ended the
    ''' edit), as on .NET: a cancel keeps the focus in the grid. A row added for the user and left
    ''' untouched is dropped.
    ''' </summary>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        If IsMono() AndAlso CurrentCellAddress.Y >= 0 AndAlso Not ValidateCurrentRow() Then
            e.Cancel = True
            Exit Sub
        End If
        DropUntouched(True)
        MyBase.OnValidating(e)
    End Sub

    Private Function ValidateCurrentRow() As Boolean
        If m_RowValidating Then Return True
        m_RowValidating = True
        Try
            Dim wArgs As New DataGridViewCellCancelEventArgs(CurrentCellAddress.X, CurrentCellAddress.Y)
            OnRowValidating(wArgs)
            Return Not wArgs.Cancel
        Finally
            m_RowValidating = False
        End Try
    End Function

    Private Sub DropUntouched(ByVal pLeaving As Boolean)
        If m_Added Is Nothing Then Exit Sub
        Dim wAdded = m_Added
        Dim wRow = Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) RowOf(r) Is wAdded)
        If wRow IsNot Nothing AndAlso wRow.Index = CurrentCellAddress.Y AndAlso Not pLeaving Then Exit Sub
        m_Added = Nothing
        If wRow IsNot Nothing AndAlso Not m_Typed Then Rows.Remove(wRow)
    End Sub

    ''' <summary>
    ''' On Mono the function keys pressed while a cell is edited stop at the editing control and never
    ''' reach the form's KeyPreview (F1 終了, F12 登録 ...); they are handed to the parent as elsewhere.
    ''' </summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
        Dim wKey = CType(m.WParam.ToInt32() And Keys.KeyCode, Keys)
        If IsCurrentCellInEditMode AndAlso wKey >= Keys.F1 AndAlso wKey <= Keys.F12 AndAlso Parent IsNot Nothing AndAlso IsMono() Then
            Dim wArgs As Object() = {m}
            Dim wDone = CBool(GetType(Control).GetMethod("ProcessKeyPreview", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Parent, wArgs))
            m = CType(wArgs(0), Message)
            Return wDone
        End If
        Return MyBase.ProcessKeyPreview(m)
    End Function

    Private Function MonoTable() As DataTable
        Dim wSource = TryCast(DataSource, BindingSource)
        Return If(IsMono(), TryCast(If(wSource Is Nothing, DataSource, wSource.DataSource), DataTable), Nothing)
    End Function

    Private Shared Function IsMono() As Boolean
        Return Type.GetType("Mono.Runtime") IsNot Nothing
    End Function

    Private Shared Function RowOf(ByVal pRow As DataGridViewRow) As DataRow
        Dim wItem = TryCast(pRow.DataBoundItem, DataRowView)
        Return If(wItem Is Nothing, Nothing, wItem.Row)
    End Function

    Protected Overrides Function CreateRowsInstance() As DataGridViewRowCollection
        Return New RowCollection(Me)
    End Function

    ''' <summary>
    ''' On .NET, removing a row of a grid bound to a list removes its item from the list (the DataRow is
    ''' deleted, and the adapter deletes it in the database); Mono removes the grid's row only. As on
    ''' .NET, a current cell on that row leaves it first (Mono would write into the row that takes its
    ''' place) and then stands on the row after it, or the one before when it was the last.
    ''' </summary>
    Private Class RowCollection
        Inherits DataGridViewRowCollection

        Public Sub New(ByVal pGrid As DgvEx)
            MyBase.New(pGrid)
        End Sub

        Public Overrides Sub Remove(ByVal dataGridViewRow As DataGridViewRow)
            Dim wItem = If(IsMono(), TryCast(dataGridViewRow.DataBoundItem, DataRowView), Nothing)
            If wItem Is Nothing Then
                MyBase.Remove(dataGridViewRow)
                Exit Sub
            End If
            Dim wGrid = DirectCast(DataGridView, DgvEx)
            Dim wIndex = dataGridViewRow.Index
            Dim wCol = If(wIndex = wGrid.CurrentCellAddress.Y, wGrid.CurrentCellAddress.X, -1)
            wGrid.m_Removing = True
            Try
                If wCol >= 0 Then wGrid.CurrentCell = Nothing
                wItem.Delete()
                If wIndex = wGrid.NewRowIndex Then wIndex -= 1
                If wCol >= 0 AndAlso wIndex >= 0 Then wGrid.CurrentCell = wGrid(wCol, wIndex)
            Finally
                wGrid.m_Removing = False
            End Try
        End Sub
    End Class
End Class
