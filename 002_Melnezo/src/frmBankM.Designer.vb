<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankM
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmdReg = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.CmdDel = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.DgvEx1 = New Melnezo.DgvEx()
        Me.bankCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bankName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bankKana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.shitenCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.shitenName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.shitenKana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(566, 582)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(416, 16)
        Me.Label3.TabIndex = 101
        Me.Label3.Text = "データ修正は、登録（Ｆ１２）を、押してください。"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(31, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 30)
        Me.Label1.TabIndex = 98
        Me.Label1.Text = "銀行・支店名登録画面"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdReg
        '
        Me.CmdReg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdReg.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdReg.Location = New System.Drawing.Point(923, 618)
        Me.CmdReg.Name = "CmdReg"
        Me.CmdReg.Size = New System.Drawing.Size(80, 40)
        Me.CmdReg.TabIndex = 97
        Me.CmdReg.TabStop = False
        Me.CmdReg.Text = "登　録(F12)"
        Me.CmdReg.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button11.Enabled = False
        Me.Button11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button11.Location = New System.Drawing.Point(844, 618)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 40)
        Me.Button11.TabIndex = 96
        Me.Button11.TabStop = False
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button10.Enabled = False
        Me.Button10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button10.Location = New System.Drawing.Point(765, 618)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 40)
        Me.Button10.TabIndex = 95
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button9.Enabled = False
        Me.Button9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button9.Location = New System.Drawing.Point(686, 618)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 40)
        Me.Button9.TabIndex = 94
        Me.Button9.TabStop = False
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button8.Enabled = False
        Me.Button8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button8.Location = New System.Drawing.Point(586, 618)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 40)
        Me.Button8.TabIndex = 93
        Me.Button8.TabStop = False
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button7.Enabled = False
        Me.Button7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button7.Location = New System.Drawing.Point(507, 618)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 40)
        Me.Button7.TabIndex = 92
        Me.Button7.TabStop = False
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.Enabled = False
        Me.Button6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button6.Location = New System.Drawing.Point(428, 618)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 40)
        Me.Button6.TabIndex = 91
        Me.Button6.TabStop = False
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.Location = New System.Drawing.Point(349, 618)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 40)
        Me.Button5.TabIndex = 90
        Me.Button5.TabStop = False
        Me.Button5.Text = "CSV管理(F5)"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.Enabled = False
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(246, 618)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 40)
        Me.Button4.TabIndex = 89
        Me.Button4.TabStop = False
        Me.Button4.UseVisualStyleBackColor = True
        '
        'CmdDel
        '
        Me.CmdDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdDel.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdDel.Location = New System.Drawing.Point(167, 618)
        Me.CmdDel.Name = "CmdDel"
        Me.CmdDel.Size = New System.Drawing.Size(80, 40)
        Me.CmdDel.TabIndex = 88
        Me.CmdDel.TabStop = False
        Me.CmdDel.Text = "行削除(F3)"
        Me.CmdDel.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(88, 618)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 40)
        Me.Button2.TabIndex = 87
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdClose.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(9, 618)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(80, 40)
        Me.CmdClose.TabIndex = 86
        Me.CmdClose.TabStop = False
        Me.CmdClose.Text = "終　了(F1)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'DgvEx1
        '
        Me.DgvEx1.AllowUserToResizeColumns = False
        Me.DgvEx1.AllowUserToResizeRows = False
        Me.DgvEx1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvEx1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEx1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.bankCD, Me.bankName, Me.bankKana, Me.shitenCD, Me.shitenName, Me.shitenKana})
        Me.DgvEx1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DgvEx1.Location = New System.Drawing.Point(31, 46)
        Me.DgvEx1.Name = "DgvEx1"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DgvEx1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DgvEx1.RowTemplate.Height = 21
        Me.DgvEx1.Size = New System.Drawing.Size(951, 523)
        Me.DgvEx1.TabIndex = 85
        '
        'bankCD
        '
        Me.bankCD.DataPropertyName = "bankCD"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.bankCD.DefaultCellStyle = DataGridViewCellStyle4
        Me.bankCD.HeaderText = "金融機関番号"
        Me.bankCD.MaxInputLength = 5
        Me.bankCD.Name = "bankCD"
        Me.bankCD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.bankCD.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.bankCD.Width = 120
        '
        'bankName
        '
        Me.bankName.DataPropertyName = "bankName"
        Me.bankName.HeaderText = "金融機関名"
        Me.bankName.MaxInputLength = 100
        Me.bankName.Name = "bankName"
        Me.bankName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.bankName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.bankName.Width = 200
        '
        'bankKana
        '
        Me.bankKana.DataPropertyName = "bankKana"
        Me.bankKana.HeaderText = "金融機関名ｶﾅ"
        Me.bankKana.MaxInputLength = 15
        Me.bankKana.Name = "bankKana"
        Me.bankKana.Width = 150
        '
        'shitenCD
        '
        Me.shitenCD.DataPropertyName = "shitenCD"
        Me.shitenCD.HeaderText = "支店番号"
        Me.shitenCD.MaxInputLength = 3
        Me.shitenCD.Name = "shitenCD"
        '
        'shitenName
        '
        Me.shitenName.DataPropertyName = "shitenName"
        Me.shitenName.HeaderText = "支店名"
        Me.shitenName.MaxInputLength = 100
        Me.shitenName.Name = "shitenName"
        Me.shitenName.Width = 200
        '
        'shitenKana
        '
        Me.shitenKana.DataPropertyName = "shitenKana"
        Me.shitenKana.HeaderText = "支店名ｶﾅ"
        Me.shitenKana.MaxInputLength = 15
        Me.shitenKana.Name = "shitenKana"
        Me.shitenKana.Width = 200
        '
        'frmBankM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 670)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmdReg)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.CmdDel)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.DgvEx1)
        Me.KeyPreview = True
        Me.Name = "frmBankM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "銀行・支店名登録"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmdReg As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents CmdDel As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents DgvEx1 As Melnezo.DgvEx
    Friend WithEvents bankCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bankName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bankKana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents shitenCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents shitenName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents shitenKana As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
