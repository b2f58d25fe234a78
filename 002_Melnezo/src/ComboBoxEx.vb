Public Class ComboBoxEx
    Inherits System.Windows.Forms.ComboBox

    ''' ---------------------------------------------------------------
    ''' <summary>
    '''     キーダウンイベント
    ''' </summary>
    ''' ---------------------------------------------------------------
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)

        ' Enter moves to the next control, Shift+Enter to the previous one, as in TextBoxEx.
        If Not e.Handled AndAlso e.KeyCode = Keys.Enter AndAlso Not Me.DroppedDown Then
            Me.TopLevelControl.SelectNextControl(Me, Not e.Shift, True, True, True)
            e.Handled = True
        End If

    End Sub
End Class
