Public Class DgvEx
    Inherits System.Windows.Forms.DataGridView

    Private m_Validating As Boolean
    Private m_Depth As Integer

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
            MyBase.OnCellValidating(e)
        Finally
            m_Validating = False
        End Try
    End Sub

    ''' <summary>
    ''' On Mono a grid bound to a DataTable adds its new row in a way that breaks on the next move (index
    ''' out of range, a value set on a row with no data) and adds a second row. There the row is added to
    ''' the table first when the user moves there (not while the grid binds), so the move lands on a real
    ''' row, and the grid's own adding is left out.
    ''' </summary>
    Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
        m_Depth += 1
        Try
            If m_Depth = 1 AndAlso rowIndex >= 0 AndAlso rowIndex = NewRowIndex AndAlso ContainsFocus AndAlso MonoTable() IsNot Nothing Then MonoTable().Rows.Add()
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        Finally
            m_Depth -= 1
        End Try
    End Function

    Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
        If MonoTable() Is Nothing Then MyBase.OnUserAddedRow(e)
    End Sub

    ''' <summary>
    ''' On Mono the function keys pressed while a cell is edited stop at the editing control and never
    ''' reach the form's KeyPreview (F1 終了, F12 登録 ...); they are handed to the parent as elsewhere.
    ''' </summary>
    Protected Overrides Function ProcessKeyPreview(ByRef m As Message) As Boolean
        Dim wKey = CType(m.WParam.ToInt32() And Keys.KeyCode, Keys)
        If IsCurrentCellInEditMode AndAlso wKey >= Keys.F1 AndAlso wKey <= Keys.F12 AndAlso Parent IsNot Nothing AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then
            Dim wArgs As Object() = {m}
            Dim wDone = CBool(GetType(Control).GetMethod("ProcessKeyPreview", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Parent, wArgs))
            m = CType(wArgs(0), Message)
            Return wDone
        End If
        Return MyBase.ProcessKeyPreview(m)
    End Function

    Private Function MonoTable() As DataTable
        Return If(Type.GetType("Mono.Runtime") Is Nothing, Nothing, TryCast(DataSource, DataTable))
    End Function
End Class
