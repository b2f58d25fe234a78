<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNetBankingCreateData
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.CmdTesuuryouDsp = New System.Windows.Forms.Button()
        Me.BankSearch = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblkensu = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblGoukeikingaku = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmdIkkatsu = New System.Windows.Forms.Button()
        Me.ChkAllOnOff = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtTesuuryou = New Melnezo.TextBoxEx()
        Me.DgvEx1 = New Melnezo.DgvEx()
        Me.selectChk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.kou = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.shiharaisaki = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sisyutsugaku = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tesuuryou = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.furikomiKingaku = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TobankCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TobankKana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToshitenCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToshitenKana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TokouzaType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TokouzaNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToshiharaisakiName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromitakuCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrombankCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FrombankKana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromshitenCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromshitenKana = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromkouzaType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FromkouzaNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fromirainin = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tesuuryofutan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CalendarFont = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DateTimePicker1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DateTimePicker1.Location = New System.Drawing.Point(183, 34)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(138, 23)
        Me.DateTimePicker1.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Blue
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(32, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(145, 24)
        Me.Label10.TabIndex = 113
        Me.Label10.Text = "振込予定日"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button12
        '
        Me.Button12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button12.Location = New System.Drawing.Point(918, 609)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(80, 40)
        Me.Button12.TabIndex = 125
        Me.Button12.TabStop = False
        Me.Button12.Text = "振込作成(F12)"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button11.Enabled = False
        Me.Button11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button11.Location = New System.Drawing.Point(839, 609)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 40)
        Me.Button11.TabIndex = 124
        Me.Button11.TabStop = False
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button10.Enabled = False
        Me.Button10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button10.Location = New System.Drawing.Point(760, 609)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 40)
        Me.Button10.TabIndex = 123
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button9.Enabled = False
        Me.Button9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button9.Location = New System.Drawing.Point(681, 609)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 40)
        Me.Button9.TabIndex = 122
        Me.Button9.TabStop = False
        Me.Button9.UseVisualStyleBackColor = True
        '
        'CmdTesuuryouDsp
        '
        Me.CmdTesuuryouDsp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdTesuuryouDsp.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdTesuuryouDsp.Location = New System.Drawing.Point(581, 609)
        Me.CmdTesuuryouDsp.Name = "CmdTesuuryouDsp"
        Me.CmdTesuuryouDsp.Size = New System.Drawing.Size(80, 40)
        Me.CmdTesuuryouDsp.TabIndex = 121
        Me.CmdTesuuryouDsp.TabStop = False
        Me.CmdTesuuryouDsp.Text = "振込手数料参照(F8)"
        Me.CmdTesuuryouDsp.UseVisualStyleBackColor = True
        '
        'BankSearch
        '
        Me.BankSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BankSearch.Enabled = False
        Me.BankSearch.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BankSearch.Location = New System.Drawing.Point(502, 609)
        Me.BankSearch.Name = "BankSearch"
        Me.BankSearch.Size = New System.Drawing.Size(80, 40)
        Me.BankSearch.TabIndex = 120
        Me.BankSearch.TabStop = False
        Me.BankSearch.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.Enabled = False
        Me.Button6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button6.Location = New System.Drawing.Point(423, 609)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 40)
        Me.Button6.TabIndex = 119
        Me.Button6.TabStop = False
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.Location = New System.Drawing.Point(344, 609)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 40)
        Me.Button5.TabIndex = 118
        Me.Button5.TabStop = False
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.Enabled = False
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(241, 609)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 40)
        Me.Button4.TabIndex = 117
        Me.Button4.TabStop = False
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(162, 609)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 40)
        Me.Button3.TabIndex = 116
        Me.Button3.TabStop = False
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(83, 609)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 40)
        Me.Button2.TabIndex = 115
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(4, 609)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 40)
        Me.Button1.TabIndex = 114
        Me.Button1.TabStop = False
        Me.Button1.Text = "終　了(F1)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(328, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(473, 28)
        Me.Label1.TabIndex = 126
        Me.Label1.Text = "※手数料を支払先(先方)が負担する場合は「手数料」列に＋の金額で入力してください。支出額から手数料を引いた金額が振込金額になります。"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Blue
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(608, 571)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 24)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "件数"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblkensu
        '
        Me.lblkensu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblkensu.BackColor = System.Drawing.Color.White
        Me.lblkensu.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblkensu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblkensu.Location = New System.Drawing.Point(690, 571)
        Me.lblkensu.Name = "lblkensu"
        Me.lblkensu.Size = New System.Drawing.Size(65, 24)
        Me.lblkensu.TabIndex = 127
        Me.lblkensu.Text = "1,234"
        Me.lblkensu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Blue
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(791, 571)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 24)
        Me.Label4.TabIndex = 127
        Me.Label4.Text = "合計金額"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGoukeikingaku
        '
        Me.lblGoukeikingaku.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGoukeikingaku.BackColor = System.Drawing.Color.White
        Me.lblGoukeikingaku.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGoukeikingaku.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGoukeikingaku.Location = New System.Drawing.Point(873, 571)
        Me.lblGoukeikingaku.Name = "lblGoukeikingaku"
        Me.lblGoukeikingaku.Size = New System.Drawing.Size(111, 24)
        Me.lblGoukeikingaku.TabIndex = 127
        Me.lblGoukeikingaku.Text = "12,345,678"
        Me.lblGoukeikingaku.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(697, 157)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(159, 33)
        Me.Label3.TabIndex = 129
        Me.Label3.Text = "手数料一括入力"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmdIkkatsu
        '
        Me.CmdIkkatsu.BackColor = System.Drawing.Color.LightGreen
        Me.CmdIkkatsu.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdIkkatsu.Location = New System.Drawing.Point(925, 158)
        Me.CmdIkkatsu.Name = "CmdIkkatsu"
        Me.CmdIkkatsu.Size = New System.Drawing.Size(83, 35)
        Me.CmdIkkatsu.TabIndex = 130
        Me.CmdIkkatsu.Text = "一括実行"
        Me.CmdIkkatsu.UseVisualStyleBackColor = False
        '
        'ChkAllOnOff
        '
        Me.ChkAllOnOff.AutoSize = True
        Me.ChkAllOnOff.Location = New System.Drawing.Point(61, 174)
        Me.ChkAllOnOff.Name = "ChkAllOnOff"
        Me.ChkAllOnOff.Size = New System.Drawing.Size(102, 16)
        Me.ChkAllOnOff.TabIndex = 131
        Me.ChkAllOnOff.Text = "全選択/全解除"
        Me.ChkAllOnOff.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(759, 578)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 132
        Me.Label5.Text = "件"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(987, 578)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 132
        Me.Label6.Text = "円"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(328, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(427, 63)
        Me.Label7.TabIndex = 133
        Me.Label7.Text = "[振込手数料負担]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "支払先登録の手数料負担の区分により振込手数料を差し引きます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "先方・・・・・振込金額=支出額-振込手数料" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "当方・・・・・振込金額=支出額"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(807, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(215, 126)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = "※支出額が3万円以上で先方負担の場合、手数料金額によって" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "振込金額(支出額-振込手数料)が3万円未満になった場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "手数料が変わる可能性がありますのでご注意下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "先方との取決めで振込金額を変更する場合は手数料を調整して下さい。"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTesuuryou
        '
        Me.txtTesuuryou.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTesuuryou.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTesuuryou.Location = New System.Drawing.Point(863, 162)
        Me.txtTesuuryou.MaxLength = 9
        Me.txtTesuuryou.Name = "txtTesuuryou"
        Me.txtTesuuryou.Size = New System.Drawing.Size(56, 23)
        Me.txtTesuuryou.TabIndex = 128
        Me.txtTesuuryou.Text = "1,000"
        Me.txtTesuuryou.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DgvEx1
        '
        Me.DgvEx1.AllowUserToAddRows = False
        Me.DgvEx1.AllowUserToDeleteRows = False
        Me.DgvEx1.AllowUserToResizeColumns = False
        Me.DgvEx1.AllowUserToResizeRows = False
        Me.DgvEx1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DgvEx1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEx1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.selectChk, Me.kou, Me.shiharaisaki, Me.sisyutsugaku, Me.Tesuuryou, Me.furikomiKingaku, Me.TobankCD, Me.TobankKana, Me.ToshitenCD, Me.ToshitenKana, Me.TokouzaType, Me.TokouzaNo, Me.ToshiharaisakiName, Me.FromitakuCD, Me.FrombankCD, Me.FrombankKana, Me.FromshitenCD, Me.FromshitenKana, Me.FromkouzaType, Me.FromkouzaNo, Me.Fromirainin, Me.Tesuuryofutan})
        Me.DgvEx1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.DgvEx1.Location = New System.Drawing.Point(27, 196)
        Me.DgvEx1.Name = "DgvEx1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DgvEx1.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DgvEx1.RowTemplate.Height = 21
        Me.DgvEx1.Size = New System.Drawing.Size(981, 366)
        Me.DgvEx1.TabIndex = 1
        '
        'selectChk
        '
        Me.selectChk.DataPropertyName = "selectChk"
        Me.selectChk.HeaderText = "選択"
        Me.selectChk.Name = "selectChk"
        Me.selectChk.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.selectChk.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.selectChk.Width = 30
        '
        'kou
        '
        Me.kou.DataPropertyName = "kou"
        Me.kou.HeaderText = "会計名(項)"
        Me.kou.Name = "kou"
        Me.kou.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.kou.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.kou.Width = 150
        '
        'shiharaisaki
        '
        Me.shiharaisaki.DataPropertyName = "shiharaisaki"
        Me.shiharaisaki.HeaderText = "支払先"
        Me.shiharaisaki.Name = "shiharaisaki"
        Me.shiharaisaki.ReadOnly = True
        '
        'sisyutsugaku
        '
        Me.sisyutsugaku.DataPropertyName = "sisyutsugaku"
        DataGridViewCellStyle8.Format = "#,##0"
        Me.sisyutsugaku.DefaultCellStyle = DataGridViewCellStyle8
        Me.sisyutsugaku.HeaderText = "支出額"
        Me.sisyutsugaku.Name = "sisyutsugaku"
        '
        'Tesuuryou
        '
        Me.Tesuuryou.DataPropertyName = "Tesuuryou"
        DataGridViewCellStyle9.Format = "#,##0"
        Me.Tesuuryou.DefaultCellStyle = DataGridViewCellStyle9
        Me.Tesuuryou.HeaderText = "手数料"
        Me.Tesuuryou.Name = "Tesuuryou"
        '
        'furikomiKingaku
        '
        Me.furikomiKingaku.DataPropertyName = "furikomiKingaku"
        DataGridViewCellStyle10.Format = "#,##0"
        Me.furikomiKingaku.DefaultCellStyle = DataGridViewCellStyle10
        Me.furikomiKingaku.HeaderText = "振込金額"
        Me.furikomiKingaku.Name = "furikomiKingaku"
        '
        'TobankCD
        '
        Me.TobankCD.DataPropertyName = "TobankCD"
        Me.TobankCD.HeaderText = "支払先金融機関番号"
        Me.TobankCD.Name = "TobankCD"
        Me.TobankCD.ReadOnly = True
        '
        'TobankKana
        '
        Me.TobankKana.DataPropertyName = "TobankKana"
        Me.TobankKana.HeaderText = "支払先金融機関名ｶﾅ"
        Me.TobankKana.Name = "TobankKana"
        Me.TobankKana.ReadOnly = True
        '
        'ToshitenCD
        '
        Me.ToshitenCD.DataPropertyName = "ToshitenCD"
        Me.ToshitenCD.HeaderText = "支払先支店番号"
        Me.ToshitenCD.Name = "ToshitenCD"
        Me.ToshitenCD.ReadOnly = True
        '
        'ToshitenKana
        '
        Me.ToshitenKana.DataPropertyName = "ToshitenKana"
        Me.ToshitenKana.HeaderText = "支払先支店名ｶﾅ"
        Me.ToshitenKana.Name = "ToshitenKana"
        Me.ToshitenKana.ReadOnly = True
        '
        'TokouzaType
        '
        Me.TokouzaType.DataPropertyName = "TokouzaType"
        Me.TokouzaType.HeaderText = "支払先預金種目"
        Me.TokouzaType.Name = "TokouzaType"
        Me.TokouzaType.ReadOnly = True
        '
        'TokouzaNo
        '
        Me.TokouzaNo.DataPropertyName = "TokouzaNo"
        Me.TokouzaNo.HeaderText = "支払先口座番号"
        Me.TokouzaNo.Name = "TokouzaNo"
        Me.TokouzaNo.ReadOnly = True
        '
        'ToshiharaisakiName
        '
        Me.ToshiharaisakiName.DataPropertyName = "ToshiharaisakiName"
        Me.ToshiharaisakiName.HeaderText = "支払先名ｶﾅ"
        Me.ToshiharaisakiName.Name = "ToshiharaisakiName"
        Me.ToshiharaisakiName.ReadOnly = True
        '
        'FromitakuCD
        '
        Me.FromitakuCD.DataPropertyName = "FromitakuCD"
        Me.FromitakuCD.HeaderText = "振込元銀行発行CD"
        Me.FromitakuCD.Name = "FromitakuCD"
        '
        'FrombankCD
        '
        Me.FrombankCD.DataPropertyName = "FrombankCD"
        Me.FrombankCD.HeaderText = "振込元金融機関番号"
        Me.FrombankCD.MaxInputLength = 4
        Me.FrombankCD.Name = "FrombankCD"
        '
        'FrombankKana
        '
        Me.FrombankKana.DataPropertyName = "FrombankKana"
        Me.FrombankKana.HeaderText = "振込元金融機関名ｶﾅ"
        Me.FrombankKana.Name = "FrombankKana"
        Me.FrombankKana.ReadOnly = True
        '
        'FromshitenCD
        '
        Me.FromshitenCD.DataPropertyName = "FromshitenCD"
        Me.FromshitenCD.HeaderText = "振込元支店番号"
        Me.FromshitenCD.MaxInputLength = 3
        Me.FromshitenCD.Name = "FromshitenCD"
        '
        'FromshitenKana
        '
        Me.FromshitenKana.DataPropertyName = "FromshitenKana"
        Me.FromshitenKana.HeaderText = "振込元支店名ｶﾅ"
        Me.FromshitenKana.Name = "FromshitenKana"
        Me.FromshitenKana.ReadOnly = True
        '
        'FromkouzaType
        '
        Me.FromkouzaType.DataPropertyName = "FromkouzaType"
        Me.FromkouzaType.HeaderText = "振込元預金種目"
        Me.FromkouzaType.Name = "FromkouzaType"
        Me.FromkouzaType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'FromkouzaNo
        '
        Me.FromkouzaNo.DataPropertyName = "FromkouzaNo"
        Me.FromkouzaNo.HeaderText = "振込元口座番号"
        Me.FromkouzaNo.MaxInputLength = 7
        Me.FromkouzaNo.Name = "FromkouzaNo"
        '
        'Fromirainin
        '
        Me.Fromirainin.DataPropertyName = "Fromirainin"
        Me.Fromirainin.HeaderText = "振込者名"
        Me.Fromirainin.Name = "Fromirainin"
        '
        'Tesuuryofutan
        '
        Me.Tesuuryofutan.DataPropertyName = "Tesuuryofutan"
        Me.Tesuuryofutan.HeaderText = "手数料負担"
        Me.Tesuuryofutan.Name = "Tesuuryofutan"
        Me.Tesuuryofutan.ReadOnly = True
        Me.Tesuuryofutan.Width = 80
        '
        'frmNetBankingCreateData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1034, 661)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmdIkkatsu)
        Me.Controls.Add(Me.txtTesuuryou)
        Me.Controls.Add(Me.ChkAllOnOff)
        Me.Controls.Add(Me.lblGoukeikingaku)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblkensu)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.CmdTesuuryouDsp)
        Me.Controls.Add(Me.BankSearch)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.DgvEx1)
        Me.KeyPreview = True
        Me.Name = "frmNetBankingCreateData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ネットバンキングデータ作成"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DgvEx1 As Melnezo.DgvEx
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents CmdTesuuryouDsp As System.Windows.Forms.Button
    Friend WithEvents BankSearch As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblkensu As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblGoukeikingaku As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTesuuryou As Melnezo.TextBoxEx
    Friend WithEvents CmdIkkatsu As System.Windows.Forms.Button
    Friend WithEvents ChkAllOnOff As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents selectChk As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents kou As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents shiharaisaki As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sisyutsugaku As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tesuuryou As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents furikomiKingaku As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TobankCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TobankKana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToshitenCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToshitenKana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TokouzaType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TokouzaNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToshiharaisakiName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromitakuCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FrombankCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FrombankKana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromshitenCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromshitenKana As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromkouzaType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FromkouzaNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fromirainin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tesuuryofutan As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
