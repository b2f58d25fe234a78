''' <summary>
''' Plain text box with the same Enter handling: an Enter press not handled earlier moves focus
''' forward through tab-stop controls, wrapping at the ends, or backward with Shift alone, and is
''' then consumed.
''' </summary>
Public Class TextBoxEx
    Inherits System.Windows.Forms.TextBox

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
