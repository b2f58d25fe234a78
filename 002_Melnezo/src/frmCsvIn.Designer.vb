<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCsvIn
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

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnSel = New System.Windows.Forms.Button()
        Me.TxFilePath = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Rbo2 = New System.Windows.Forms.RadioButton()
        Me.Rbo1 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbKaikei = New System.Windows.Forms.ComboBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Lbl和暦 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GboCodeChenge = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxChangeValEx = New Melnezo.TextBoxEx()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TxFileName1 = New Melnezo.TextBoxEx()
        Me.TxFileCount1 = New Melnezo.TextBoxEx()
        Me.TxFileName2 = New Melnezo.TextBoxEx()
        Me.TxFileCount2 = New Melnezo.TextBoxEx()
        Me.ChkCodeChenge = New System.Windows.Forms.CheckBox()
        Me.DgvEx2 = New Melnezo.DgvEx()
        Me.DgvEx1 = New Melnezo.DgvEx()
        Me.Tx取込年度 = New Melnezo.TextBoxEx()
        Me.GroupBox1.SuspendLayout()
        Me.GboCodeChenge.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DgvEx2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(828, 550)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 40)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "終　了"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(779, 116)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(119, 40)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "CSVデータ読込"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnSel
        '
        Me.btnSel.Location = New System.Drawing.Point(726, 18)
        Me.btnSel.Name = "btnSel"
        Me.btnSel.Size = New System.Drawing.Size(43, 24)
        Me.btnSel.TabIndex = 93
        Me.btnSel.Text = "選択"
        Me.btnSel.UseVisualStyleBackColor = True
        '
        'TxFilePath
        '
        Me.TxFilePath.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxFilePath.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxFilePath.Location = New System.Drawing.Point(195, 19)
        Me.TxFilePath.Name = "TxFilePath"
        Me.TxFilePath.Size = New System.Drawing.Size(525, 23)
        Me.TxFilePath.TabIndex = 92
        Me.TxFilePath.Text = "C:\"
        Me.TxFilePath.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.btnSel)
        Me.GroupBox1.Controls.Add(Me.TxFilePath)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(914, 58)
        Me.GroupBox1.TabIndex = 94
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Blue
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(6, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(183, 23)
        Me.Label10.TabIndex = 114
        Me.Label10.Text = "CSVデータ・フォルダパス"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rbo2
        '
        Me.Rbo2.AutoSize = True
        Me.Rbo2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Rbo2.Location = New System.Drawing.Point(21, 67)
        Me.Rbo2.Name = "Rbo2"
        Me.Rbo2.Size = New System.Drawing.Size(125, 20)
        Me.Rbo2.TabIndex = 114
        Me.Rbo2.TabStop = True
        Me.Rbo2.Text = "会計科目マスタ"
        Me.Rbo2.UseVisualStyleBackColor = True
        '
        'Rbo1
        '
        Me.Rbo1.AutoSize = True
        Me.Rbo1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.Rbo1.Location = New System.Drawing.Point(21, 29)
        Me.Rbo1.Name = "Rbo1"
        Me.Rbo1.Size = New System.Drawing.Size(278, 20)
        Me.Rbo1.TabIndex = 101
        Me.Rbo1.TabStop = True
        Me.Rbo1.Text = "会計科目マスタと会計管理(収支データ)"
        Me.Rbo1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label1.Location = New System.Drawing.Point(512, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 20)
        Me.Label1.TabIndex = 60
        Me.Label1.Text = "読込件数"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label2.Location = New System.Drawing.Point(335, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 20)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "CSVデータファイル名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Blue
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(14, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 23)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = "取込対象年度"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(269, 189)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 19)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "年度"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbKaikei
        '
        Me.CmbKaikei.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbKaikei.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.CmbKaikei.FormattingEnabled = True
        Me.CmbKaikei.Location = New System.Drawing.Point(292, 494)
        Me.CmbKaikei.Name = "CmbKaikei"
        Me.CmbKaikei.Size = New System.Drawing.Size(220, 24)
        Me.CmbKaikei.TabIndex = 100
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(164, 220)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(100, 23)
        Me.Button3.TabIndex = 104
        Me.Button3.Text = "削除"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(722, 550)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 40)
        Me.Button4.TabIndex = 105
        Me.Button4.Text = "取込実行"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Lbl和暦
        '
        Me.Lbl和暦.AutoSize = True
        Me.Lbl和暦.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lbl和暦.Location = New System.Drawing.Point(169, 191)
        Me.Lbl和暦.Name = "Lbl和暦"
        Me.Lbl和暦.Size = New System.Drawing.Size(56, 16)
        Me.Lbl和暦.TabIndex = 108
        Me.Lbl和暦.Text = "XXXXXX"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Blue
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(14, 220)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 23)
        Me.Label6.TabIndex = 109
        Me.Label6.Text = "既存データ"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Blue
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(291, 220)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(171, 23)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "取込対象データ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Blue
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(292, 476)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(220, 17)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "取込対象会計抽出"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GboCodeChenge
        '
        Me.GboCodeChenge.Controls.Add(Me.Label5)
        Me.GboCodeChenge.Controls.Add(Me.Label9)
        Me.GboCodeChenge.Controls.Add(Me.TxChangeValEx)
        Me.GboCodeChenge.Location = New System.Drawing.Point(576, 476)
        Me.GboCodeChenge.Name = "GboCodeChenge"
        Me.GboCodeChenge.Size = New System.Drawing.Size(352, 68)
        Me.GboCodeChenge.TabIndex = 113
        Me.GboCodeChenge.TabStop = False
        Me.GboCodeChenge.Text = "会計コード変更"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(252, 36)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = "取込実行時に取込対象データの会計コード(1～9)を" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "指定したコードに変更して取り込み" & _
            "ます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "既存のコードは入力できません。"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Blue
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(269, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 17)
        Me.Label9.TabIndex = 114
        Me.Label9.Text = "変更後CD"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxChangeValEx
        '
        Me.TxChangeValEx.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!)
        Me.TxChangeValEx.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TxChangeValEx.Location = New System.Drawing.Point(269, 34)
        Me.TxChangeValEx.MaxLength = 1
        Me.TxChangeValEx.Name = "TxChangeValEx"
        Me.TxChangeValEx.Size = New System.Drawing.Size(74, 23)
        Me.TxChangeValEx.TabIndex = 101
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TxFileName1)
        Me.GroupBox3.Controls.Add(Me.TxFileCount1)
        Me.GroupBox3.Controls.Add(Me.Rbo2)
        Me.GroupBox3.Controls.Add(Me.TxFileName2)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.TxFileCount2)
        Me.GroupBox3.Controls.Add(Me.Rbo1)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 71)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(722, 108)
        Me.GroupBox3.TabIndex = 115
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "取込ファイル選択"
        '
        'TxFileName1
        '
        Me.TxFileName1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.TxFileName1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxFileName1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxFileName1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxFileName1.Location = New System.Drawing.Point(337, 37)
        Me.TxFileName1.MaxLength = 30
        Me.TxFileName1.Name = "TxFileName1"
        Me.TxFileName1.ReadOnly = True
        Me.TxFileName1.Size = New System.Drawing.Size(168, 23)
        Me.TxFileName1.TabIndex = 56
        Me.TxFileName1.TabStop = False
        Me.TxFileName1.Text = "会計科目マスタ.csv"
        '
        'TxFileCount1
        '
        Me.TxFileCount1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxFileCount1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxFileCount1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxFileCount1.HideSelection = False
        Me.TxFileCount1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxFileCount1.Location = New System.Drawing.Point(515, 40)
        Me.TxFileCount1.MaxLength = 30
        Me.TxFileCount1.Name = "TxFileCount1"
        Me.TxFileCount1.Size = New System.Drawing.Size(68, 16)
        Me.TxFileCount1.TabIndex = 57
        Me.TxFileCount1.TabStop = False
        Me.TxFileCount1.Text = "26"
        Me.TxFileCount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxFileName2
        '
        Me.TxFileName2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.TxFileName2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxFileName2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxFileName2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxFileName2.Location = New System.Drawing.Point(338, 66)
        Me.TxFileName2.MaxLength = 30
        Me.TxFileName2.Name = "TxFileName2"
        Me.TxFileName2.ReadOnly = True
        Me.TxFileName2.Size = New System.Drawing.Size(168, 23)
        Me.TxFileName2.TabIndex = 99
        Me.TxFileName2.TabStop = False
        Me.TxFileName2.Text = "会計管理.csv"
        '
        'TxFileCount2
        '
        Me.TxFileCount2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxFileCount2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxFileCount2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxFileCount2.HideSelection = False
        Me.TxFileCount2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TxFileCount2.Location = New System.Drawing.Point(516, 69)
        Me.TxFileCount2.MaxLength = 30
        Me.TxFileCount2.Name = "TxFileCount2"
        Me.TxFileCount2.Size = New System.Drawing.Size(67, 16)
        Me.TxFileCount2.TabIndex = 100
        Me.TxFileCount2.TabStop = False
        Me.TxFileCount2.Text = "26"
        Me.TxFileCount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkCodeChenge
        '
        Me.ChkCodeChenge.AutoSize = True
        Me.ChkCodeChenge.Font = New System.Drawing.Font("MS UI Gothic", 12.0!)
        Me.ChkCodeChenge.Location = New System.Drawing.Point(348, 524)
        Me.ChkCodeChenge.Name = "ChkCodeChenge"
        Me.ChkCodeChenge.Size = New System.Drawing.Size(164, 20)
        Me.ChkCodeChenge.TabIndex = 116
        Me.ChkCodeChenge.Text = "コードを変更して取込"
        Me.ChkCodeChenge.UseVisualStyleBackColor = True
        '
        'DgvEx2
        '
        Me.DgvEx2.AllowUserToAddRows = False
        Me.DgvEx2.AllowUserToDeleteRows = False
        Me.DgvEx2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEx2.Location = New System.Drawing.Point(291, 246)
        Me.DgvEx2.MultiSelect = False
        Me.DgvEx2.Name = "DgvEx2"
        Me.DgvEx2.ReadOnly = True
        Me.DgvEx2.RowTemplate.Height = 21
        Me.DgvEx2.Size = New System.Drawing.Size(637, 224)
        Me.DgvEx2.TabIndex = 103
        '
        'DgvEx1
        '
        Me.DgvEx1.AllowUserToAddRows = False
        Me.DgvEx1.AllowUserToDeleteRows = False
        Me.DgvEx1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEx1.Location = New System.Drawing.Point(14, 246)
        Me.DgvEx1.MultiSelect = False
        Me.DgvEx1.Name = "DgvEx1"
        Me.DgvEx1.ReadOnly = True
        Me.DgvEx1.RowTemplate.Height = 21
        Me.DgvEx1.Size = New System.Drawing.Size(254, 224)
        Me.DgvEx1.TabIndex = 102
        '
        'Tx取込年度
        '
        Me.Tx取込年度.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Tx取込年度.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Tx取込年度.Location = New System.Drawing.Point(231, 185)
        Me.Tx取込年度.MaxLength = 2
        Me.Tx取込年度.Name = "Tx取込年度"
        Me.Tx取込年度.Size = New System.Drawing.Size(32, 26)
        Me.Tx取込年度.TabIndex = 95
        Me.Tx取込年度.TabStop = False
        Me.Tx取込年度.Text = "26"
        Me.Tx取込年度.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmCsvIn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 602)
        Me.Controls.Add(Me.ChkCodeChenge)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.GboCodeChenge)
        Me.Controls.Add(Me.CmbKaikei)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Lbl和暦)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.DgvEx2)
        Me.Controls.Add(Me.DgvEx1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Tx取込年度)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCsvIn"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データ読込"
        Me.GroupBox1.ResumeLayout(False)
        Me.GboCodeChenge.ResumeLayout(False)
        Me.GboCodeChenge.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.DgvEx2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnSel As System.Windows.Forms.Button
    Friend WithEvents TxFilePath As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxFileCount1 As Melnezo.TextBoxEx
    Friend WithEvents TxFileName1 As Melnezo.TextBoxEx
    Protected WithEvents Label1 As System.Windows.Forms.Label
    Protected WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tx取込年度 As Melnezo.TextBoxEx
    Friend WithEvents TxFileCount2 As Melnezo.TextBoxEx
    Friend WithEvents TxFileName2 As Melnezo.TextBoxEx
    Friend WithEvents CmbKaikei As System.Windows.Forms.ComboBox
    Friend WithEvents TxChangeValEx As Melnezo.TextBoxEx
    Friend WithEvents DgvEx1 As Melnezo.DgvEx
    Friend WithEvents DgvEx2 As Melnezo.DgvEx
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Lbl和暦 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GboCodeChenge As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Rbo2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rbo1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChkCodeChenge As System.Windows.Forms.CheckBox
End Class
