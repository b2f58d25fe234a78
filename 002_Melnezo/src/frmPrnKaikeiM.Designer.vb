<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrnKaikeiM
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
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GrpBox1 = New System.Windows.Forms.GroupBox()
        Me.Rbt02Syubetu = New System.Windows.Forms.RadioButton()
        Me.Rbt01Syubetu = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnAllFalse = New System.Windows.Forms.Button()
        Me.BtnAllTrue = New System.Windows.Forms.Button()
        Me.DgvEx1 = New Melnezo.DgvEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.num00Ichi = New System.Windows.Forms.NumericUpDown()
        Me.cmbテーブル = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GrpBox1.SuspendLayout()
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num00Ichi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(757, 616)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 40)
        Me.Button2.TabIndex = 89
        Me.Button2.Text = "終　了"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(653, 616)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 40)
        Me.Button1.TabIndex = 88
        Me.Button1.Text = "印　刷"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GrpBox1
        '
        Me.GrpBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GrpBox1.Controls.Add(Me.Rbt02Syubetu)
        Me.GrpBox1.Controls.Add(Me.Rbt01Syubetu)
        Me.GrpBox1.Location = New System.Drawing.Point(115, 542)
        Me.GrpBox1.Name = "GrpBox1"
        Me.GrpBox1.Size = New System.Drawing.Size(135, 87)
        Me.GrpBox1.TabIndex = 90
        Me.GrpBox1.TabStop = False
        '
        'Rbt02Syubetu
        '
        Me.Rbt02Syubetu.AutoSize = True
        Me.Rbt02Syubetu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rbt02Syubetu.Location = New System.Drawing.Point(20, 48)
        Me.Rbt02Syubetu.Name = "Rbt02Syubetu"
        Me.Rbt02Syubetu.Size = New System.Drawing.Size(89, 19)
        Me.Rbt02Syubetu.TabIndex = 294
        Me.Rbt02Syubetu.TabStop = True
        Me.Rbt02Syubetu.Text = "Ａ４　縦"
        Me.Rbt02Syubetu.UseVisualStyleBackColor = True
        '
        'Rbt01Syubetu
        '
        Me.Rbt01Syubetu.AutoSize = True
        Me.Rbt01Syubetu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rbt01Syubetu.Location = New System.Drawing.Point(20, 18)
        Me.Rbt01Syubetu.Name = "Rbt01Syubetu"
        Me.Rbt01Syubetu.Size = New System.Drawing.Size(89, 19)
        Me.Rbt01Syubetu.TabIndex = 22
        Me.Rbt01Syubetu.TabStop = True
        Me.Rbt01Syubetu.Text = "Ａ４　横"
        Me.Rbt01Syubetu.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Blue
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 553)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 24)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "印刷書式"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Blue
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(212, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(431, 24)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "タックインデックス印刷"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnAllFalse
        '
        Me.BtnAllFalse.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnAllFalse.Location = New System.Drawing.Point(115, 496)
        Me.BtnAllFalse.Name = "BtnAllFalse"
        Me.BtnAllFalse.Size = New System.Drawing.Size(100, 30)
        Me.BtnAllFalse.TabIndex = 94
        Me.BtnAllFalse.Text = "全選択解除"
        Me.BtnAllFalse.UseVisualStyleBackColor = True
        '
        'BtnAllTrue
        '
        Me.BtnAllTrue.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnAllTrue.Location = New System.Drawing.Point(11, 496)
        Me.BtnAllTrue.Name = "BtnAllTrue"
        Me.BtnAllTrue.Size = New System.Drawing.Size(100, 30)
        Me.BtnAllTrue.TabIndex = 93
        Me.BtnAllTrue.Text = "全選択"
        Me.BtnAllTrue.UseVisualStyleBackColor = True
        '
        'DgvEx1
        '
        Me.DgvEx1.AllowUserToResizeColumns = False
        Me.DgvEx1.AllowUserToResizeRows = False
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DgvEx1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEx1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DgvEx1.Location = New System.Drawing.Point(12, 91)
        Me.DgvEx1.MultiSelect = False
        Me.DgvEx1.Name = "DgvEx1"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        DataGridViewCellStyle12.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DgvEx1.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.DgvEx1.RowTemplate.Height = 21
        Me.DgvEx1.Size = New System.Drawing.Size(845, 400)
        Me.DgvEx1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(496, 496)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(361, 109)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "タックインデックスの種類" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "コクヨ" & _
    " KPC-T691（A4サイズ）または同等品" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "横　名称を　横向きに印刷します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "縦　名称を　縦向きに" & _
    "印刷します。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(272, 553)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 24)
        Me.Label3.TabIndex = 97
        Me.Label3.Text = "印刷開始位置"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'num00Ichi
        '
        Me.num00Ichi.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.num00Ichi.Location = New System.Drawing.Point(399, 554)
        Me.num00Ichi.Maximum = New Decimal(New Integer() {42, 0, 0, 0})
        Me.num00Ichi.Name = "num00Ichi"
        Me.num00Ichi.Size = New System.Drawing.Size(57, 23)
        Me.num00Ichi.TabIndex = 238
        Me.num00Ichi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.num00Ichi.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmbテーブル
        '
        Me.cmbテーブル.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbテーブル.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbテーブル.FormattingEnabled = True
        Me.cmbテーブル.Location = New System.Drawing.Point(115, 61)
        Me.cmbテーブル.Name = "cmbテーブル"
        Me.cmbテーブル.Size = New System.Drawing.Size(250, 23)
        Me.cmbテーブル.TabIndex = 239
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Blue
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(12, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 24)
        Me.Label4.TabIndex = 240
        Me.Label4.Text = "印刷項目名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(12, 39)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(297, 16)
        Me.Label5.TabIndex = 241
        Me.Label5.Text = "印刷する項目名を選択してください。"
        '
        'frmPrnKaikeiM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(869, 662)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbテーブル)
        Me.Controls.Add(Me.num00Ichi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnAllFalse)
        Me.Controls.Add(Me.BtnAllTrue)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GrpBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DgvEx1)
        Me.MaximizeBox = False
        Me.Name = "frmPrnKaikeiM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "タックインデックス印刷"
        Me.GrpBox1.ResumeLayout(False)
        Me.GrpBox1.PerformLayout()
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num00Ichi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DgvEx1 As DgvEx
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents GrpBox1 As System.Windows.Forms.GroupBox
    Private WithEvents Rbt02Syubetu As System.Windows.Forms.RadioButton
    Private WithEvents Rbt01Syubetu As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnAllFalse As System.Windows.Forms.Button
    Friend WithEvents BtnAllTrue As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents num00Ichi As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbテーブル As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
