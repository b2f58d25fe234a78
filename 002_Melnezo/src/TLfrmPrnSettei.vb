' Shows and saves a print option held in the shared flag mdl_ShikinZento. On load the flag picks a
' radio button; on register the checked button sets the flag, which is then written to row SEQ=1
' of the 印刷設定 table over mdl_conn. F1 and F12 run the close and register buttons.
Imports system.Data.OleDb
Imports System.Linq

Public Class TLfrmPrnSettei

    Private Sub TLfrmPrnSettei_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If mdl_ShikinZento = True Then
            rdoShikinZentoPrintYes.Checked = True
        Else
            rdoShikinZentoPrintNo.Checked = True
        End If

    End Sub
    Private Sub CmdReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdReg.Click

        ' Takes the single checked radio button in GroupBox1; if none is checked, nothing is
        ' saved.
        Dim checkedButton = Me.GroupBox1.Controls.OfType(Of RadioButton).SingleOrDefault(Function(rb) rb.Checked)
        If checkedButton Is Nothing Then
            Exit Sub
        Else
            ' Only the caption "印字する" sets True, so any other checked button means False.
            If checkedButton.Text = "印字する" Then
                mdl_ShikinZento = True
            Else
                mdl_ShikinZento = False
            End If
        End If

        'データベース更新
        Try
            Using objCon As New OleDbConnection
                objCon.ConnectionString = mdl_conn
                objCon.Open()
                Using objCom As New OleDbCommand
                    Dim strSQL As String
                    strSQL = "UPDATE 印刷設定"
                    ' CStr of a Boolean gives "True" or "False", so the SQL reads, for example,
                    ' "Set SHIKINZENTO =True Where SEQ=1". The flag is already changed in memory,
                    ' so a failed update leaves it different from the table.
                    strSQL = strSQL & " Set SHIKINZENTO =" & CStr(mdl_ShikinZento)
                    strSQL = strSQL & " Where SEQ=1"

                    objCom.Connection = objCon
                    objCom.CommandText = strSQL
                    objCom.ExecuteNonQuery()
                End Using
            End Using

            Call MessageBox.Show("資金前渡印刷設定を登録しました。", "情報", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch Ex As Exception
            Call MessageBox.Show("資金前渡印刷設定登録中にエラーが発生しました。" & Ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        Me.Close()
    End Sub

    Private Sub TLfrmPrnSettei_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                If CmdClose.Enabled = True Then
                    Call CmdClose_Click(Me, Nothing)
                End If
            Case Keys.F12
                If CmdReg.Enabled = True Then
                    ' Focuses the button before calling its handler, as a mouse click would; keys
                    ' do nothing while a button is disabled.
                    Call CmdReg.Select()
                    Call CmdReg_Click(Me, Nothing)
                End If
        End Select
    End Sub
End Class
