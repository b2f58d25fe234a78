<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCsvOutIn
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーに必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーに必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Cmd_Back = New System.Windows.Forms.Button()
        Me.Cmd_csv_out = New System.Windows.Forms.Button()
        Me.Cmd_CSV_Input = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Cmd_Back
        '
        Me.Cmd_Back.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_Back.Location = New System.Drawing.Point(43, 173)
        Me.Cmd_Back.Name = "Cmd_Back"
        Me.Cmd_Back.Size = New System.Drawing.Size(209, 40)
        Me.Cmd_Back.TabIndex = 19
        Me.Cmd_Back.Text = "終　了"
        Me.Cmd_Back.UseVisualStyleBackColor = True
        '
        'Cmd_csv_out
        '
        Me.Cmd_csv_out.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_csv_out.Location = New System.Drawing.Point(43, 41)
        Me.Cmd_csv_out.Name = "Cmd_csv_out"
        Me.Cmd_csv_out.Size = New System.Drawing.Size(209, 40)
        Me.Cmd_csv_out.TabIndex = 17
        Me.Cmd_csv_out.Text = "CSVファイル書出"
        Me.Cmd_csv_out.UseVisualStyleBackColor = True
        '
        'Cmd_CSV_Input
        '
        Me.Cmd_CSV_Input.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cmd_CSV_Input.Location = New System.Drawing.Point(43, 107)
        Me.Cmd_CSV_Input.Name = "Cmd_CSV_Input"
        Me.Cmd_CSV_Input.Size = New System.Drawing.Size(209, 40)
        Me.Cmd_CSV_Input.TabIndex = 18
        Me.Cmd_CSV_Input.Text = "CSVファイル読込"
        Me.Cmd_CSV_Input.UseVisualStyleBackColor = True
        '
        'frmCsvOutIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 255)
        Me.Controls.Add(Me.Cmd_Back)
        Me.Controls.Add(Me.Cmd_csv_out)
        Me.Controls.Add(Me.Cmd_CSV_Input)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCsvOutIn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ＣＳＶ　書出・読込"
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Cmd_Back As System.Windows.Forms.Button
    Private WithEvents Cmd_csv_out As System.Windows.Forms.Button
    Private WithEvents Cmd_CSV_Input As System.Windows.Forms.Button
End Class
