''' <summary>
''' A masked text box where Enter acts like Tab. After base key-press handling, an unhandled
''' carriage return moves focus to the next tab-stop control on the top-level form, or the previous
''' one when only Shift is held.
''' </summary>
Public Class MaskedTextBoxEx
    Inherits System.Windows.Forms.MaskedTextBox

    ''' ---------------------------------------------------------------
    ''' <summary>
    '''     キープレスイベント
    ''' </summary>
    ''' ---------------------------------------------------------------
    Protected Overloads Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        MyBase.OnKeyPress(e)

        If Not e.Handled AndAlso (e.KeyChar = vbCr) Then
            If Control.ModifierKeys = Keys.Shift Then
                Me.TopLevelControl.SelectNextControl(Me, False, True, True, True)
            Else
                Me.TopLevelControl.SelectNextControl(Me, True, True, True, True)
            End If
            e.Handled = True
        End If

    End Sub
End Class
