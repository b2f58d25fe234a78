''' <summary>
''' Menu form whose buttons open the CSV export or import form modally, dispose it once dismissed,
''' then close this menu; Back closes it directly.
''' </summary>
Public Class frmCsvOutIn

    Private Sub frmCsvOutIn_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Cmd_csv_out_Click(sender As Object, e As EventArgs) Handles Cmd_csv_out.Click
        Dim myfrmCsvOut As New frmCsvOut
        subFormOpn(myfrmCsvOut)
    End Sub

    Private Sub Cmd_CSV_Input_Click(sender As Object, e As EventArgs) Handles Cmd_CSV_Input.Click
        Dim myfrmCsvIn As New frmCsvIn
        subFormOpn(myfrmCsvIn)
    End Sub

    Private Sub subFormOpn(ByVal pf As Form)
        ' ShowDialog blocks until the child closes; a form shown this way is not disposed
        ' automatically, hence the explicit Dispose.
        pf.ShowDialog()
        pf.Dispose()
        Me.Close()
    End Sub

    Private Sub Cmd_Back_Click(sender As Object, e As EventArgs) Handles Cmd_Back.Click
        Me.Close()
    End Sub
End Class
