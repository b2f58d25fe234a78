<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKaikeiMeiM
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.BankSearch = New System.Windows.Forms.Button()
        Me.CmdShitenSearch = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.DgvEx1 = New Melnezo.DgvEx()
        Me.gコード = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g項 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g同一 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g年度 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.itakuCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bankCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bankName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bankKana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.shitenCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.shitenName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.shitenKana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.kouzaType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.kouzaNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.irainin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(7, 624)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 40)
        Me.Button1.TabIndex = 40
        Me.Button1.TabStop = False
        Me.Button1.Text = "終　了(F1)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(86, 624)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 40)
        Me.Button2.TabIndex = 41
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(165, 624)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 40)
        Me.Button3.TabIndex = 42
        Me.Button3.TabStop = False
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.Enabled = False
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(244, 624)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 40)
        Me.Button4.TabIndex = 43
        Me.Button4.TabStop = False
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.Location = New System.Drawing.Point(347, 624)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 40)
        Me.Button5.TabIndex = 44
        Me.Button5.TabStop = False
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.Enabled = False
        Me.Button6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button6.Location = New System.Drawing.Point(426, 624)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 40)
        Me.Button6.TabIndex = 45
        Me.Button6.TabStop = False
        Me.Button6.UseVisualStyleBackColor = True
        '
        'BankSearch
        '
        Me.BankSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BankSearch.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BankSearch.Location = New System.Drawing.Point(505, 624)
        Me.BankSearch.Name = "BankSearch"
        Me.BankSearch.Size = New System.Drawing.Size(80, 40)
        Me.BankSearch.TabIndex = 46
        Me.BankSearch.TabStop = False
        Me.BankSearch.Text = "銀行検索(F7)"
        Me.BankSearch.UseVisualStyleBackColor = True
        '
        'CmdShitenSearch
        '
        Me.CmdShitenSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdShitenSearch.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdShitenSearch.Location = New System.Drawing.Point(584, 624)
        Me.CmdShitenSearch.Name = "CmdShitenSearch"
        Me.CmdShitenSearch.Size = New System.Drawing.Size(80, 40)
        Me.CmdShitenSearch.TabIndex = 47
        Me.CmdShitenSearch.TabStop = False
        Me.CmdShitenSearch.Text = "支店検索(F8)"
        Me.CmdShitenSearch.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button9.Enabled = False
        Me.Button9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button9.Location = New System.Drawing.Point(684, 624)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 40)
        Me.Button9.TabIndex = 48
        Me.Button9.TabStop = False
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button10.Enabled = False
        Me.Button10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button10.Location = New System.Drawing.Point(763, 624)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 40)
        Me.Button10.TabIndex = 49
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button11.Enabled = False
        Me.Button11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button11.Location = New System.Drawing.Point(842, 624)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 40)
        Me.Button11.TabIndex = 50
        Me.Button11.TabStop = False
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button12.Location = New System.Drawing.Point(921, 624)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(80, 40)
        Me.Button12.TabIndex = 51
        Me.Button12.TabStop = False
        Me.Button12.Text = "登　録(F12)"
        Me.Button12.UseVisualStyleBackColor = True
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
        Me.DgvEx1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gコード, Me.g項, Me.g同一, Me.g年度, Me.itakuCD, Me.bankCD, Me.bankName, Me.bankKana, Me.shitenCD, Me.shitenName, Me.shitenKana, Me.kouzaType, Me.kouzaNo, Me.irainin})
        Me.DgvEx1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DgvEx1.Location = New System.Drawing.Point(29, 52)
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
        Me.DgvEx1.TabIndex = 0
        '
        'gコード
        '
        Me.gコード.HeaderText = "コード"
        Me.gコード.Name = "gコード"
        Me.gコード.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gコード.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.gコード.Width = 120
        '
        'g項
        '
        Me.g項.HeaderText = "会計名(項)"
        Me.g項.Name = "g項"
        Me.g項.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.g項.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g項.Width = 150
        '
        'g同一
        '
        Me.g同一.HeaderText = "同一通帳管理"
        Me.g同一.Name = "g同一"
        Me.g同一.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.g同一.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g同一.Width = 150
        '
        'g年度
        '
        Me.g年度.HeaderText = "年度"
        Me.g年度.Name = "g年度"
        '
        'itakuCD
        '
        Me.itakuCD.HeaderText = "銀行発行CD"
        Me.itakuCD.Name = "itakuCD"
        '
        'bankCD
        '
        Me.bankCD.HeaderText = "金融機関番号"
        Me.bankCD.MaxInputLength = 4
        Me.bankCD.Name = "bankCD"
        '
        'bankName
        '
        Me.bankName.HeaderText = "金融機関名"
        Me.bankName.MaxInputLength = 100
        Me.bankName.Name = "bankName"
        Me.bankName.ReadOnly = True
        Me.bankName.Width = 200
        '
        'bankKana
        '
        Me.bankKana.HeaderText = "金融機関名ｶﾅ"
        Me.bankKana.Name = "bankKana"
        Me.bankKana.ReadOnly = True
        '
        'shitenCD
        '
        Me.shitenCD.HeaderText = "支店番号"
        Me.shitenCD.MaxInputLength = 3
        Me.shitenCD.Name = "shitenCD"
        '
        'shitenName
        '
        Me.shitenName.HeaderText = "支店名"
        Me.shitenName.MaxInputLength = 100
        Me.shitenName.Name = "shitenName"
        Me.shitenName.ReadOnly = True
        Me.shitenName.Width = 200
        '
        'shitenKana
        '
        Me.shitenKana.HeaderText = "支店名ｶﾅ"
        Me.shitenKana.Name = "shitenKana"
        Me.shitenKana.ReadOnly = True
        '
        'kouzaType
        '
        Me.kouzaType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.kouzaType.HeaderText = "預金種目"
        Me.kouzaType.Name = "kouzaType"
        Me.kouzaType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.kouzaType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'kouzaNo
        '
        Me.kouzaNo.HeaderText = "口座番号"
        Me.kouzaNo.MaxInputLength = 7
        Me.kouzaNo.Name = "kouzaNo"
        '
        'irainin
        '
        Me.irainin.HeaderText = "振込者名"
        Me.irainin.Name = "irainin"
        '
        'frmKaikeiMeiM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 666)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.CmdShitenSearch)
        Me.Controls.Add(Me.BankSearch)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DgvEx1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmKaikeiMeiM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "会計名登録"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DgvEx1 As DgvEx
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents BankSearch As System.Windows.Forms.Button
    Friend WithEvents CmdShitenSearch As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents gコード As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g項 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g同一 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g年度 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents itakuCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bankCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bankName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents bankKana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents shitenCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents shitenName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents shitenKana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents kouzaType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents kouzaNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents irainin As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
