Public Class DgvEx
    Inherits System.Windows.Forms.DataGridView

    Private m_Validating As Boolean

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
End Class
