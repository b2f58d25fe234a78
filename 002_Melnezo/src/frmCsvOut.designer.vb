<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCsvOut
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.grp区分 = New System.Windows.Forms.GroupBox()
        Me.rdo03 = New System.Windows.Forms.RadioButton()
        Me.rdo02 = New System.Windows.Forms.RadioButton()
        Me.rdo01 = New System.Windows.Forms.RadioButton()
        Me.grp区分.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(366, 210)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 40)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "実　行"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(472, 210)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 40)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "終　了"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'grp区分
        '
        Me.grp区分.BackColor = System.Drawing.Color.Yellow
        Me.grp区分.Controls.Add(Me.rdo03)
        Me.grp区分.Controls.Add(Me.rdo02)
        Me.grp区分.Controls.Add(Me.rdo01)
        Me.grp区分.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.grp区分.Location = New System.Drawing.Point(73, 29)
        Me.grp区分.Name = "grp区分"
        Me.grp区分.Size = New System.Drawing.Size(441, 150)
        Me.grp区分.TabIndex = 74
        Me.grp区分.TabStop = False
        Me.grp区分.Text = "いづれかのデータを選択してください"
        '
        'rdo03
        '
        Me.rdo03.AutoSize = True
        Me.rdo03.Location = New System.Drawing.Point(105, 93)
        Me.rdo03.Name = "rdo03"
        Me.rdo03.Size = New System.Drawing.Size(148, 20)
        Me.rdo03.TabIndex = 75
        Me.rdo03.Text = "会計管理(会計順)"
        Me.rdo03.UseVisualStyleBackColor = True
        '
        'rdo02
        '
        Me.rdo02.AutoSize = True
        Me.rdo02.Location = New System.Drawing.Point(105, 67)
        Me.rdo02.Name = "rdo02"
        Me.rdo02.Size = New System.Drawing.Size(169, 20)
        Me.rdo02.TabIndex = 1
        Me.rdo02.Text = "会計管理(収支データ)"
        Me.rdo02.UseVisualStyleBackColor = True
        '
        'rdo01
        '
        Me.rdo01.AutoSize = True
        Me.rdo01.Checked = True
        Me.rdo01.Location = New System.Drawing.Point(105, 41)
        Me.rdo01.Name = "rdo01"
        Me.rdo01.Size = New System.Drawing.Size(125, 20)
        Me.rdo01.TabIndex = 0
        Me.rdo01.TabStop = True
        Me.rdo01.Text = "会計科目マスタ"
        Me.rdo01.UseVisualStyleBackColor = True
        '
        'frmCsvOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 262)
        Me.Controls.Add(Me.grp区分)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCsvOut"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データ書出"
        Me.grp区分.ResumeLayout(False)
        Me.grp区分.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents grp区分 As System.Windows.Forms.GroupBox
    Friend WithEvents rdo02 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo01 As System.Windows.Forms.RadioButton
    Friend WithEvents rdo03 As System.Windows.Forms.RadioButton
End Class
