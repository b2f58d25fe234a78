<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShusi修正検索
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

    'Windows フォーム デザイナーのために必要です
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーのために必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmb元号 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.chk会計名 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chk日付 = New System.Windows.Forms.CheckBox()
        Me.chk費目cd = New System.Windows.Forms.CheckBox()
        Me.chk金額sy = New System.Windows.Forms.CheckBox()
        Me.chk金額si = New System.Windows.Forms.CheckBox()
        Me.chk金額yo = New System.Windows.Forms.CheckBox()
        Me.chk摘要 = New System.Windows.Forms.CheckBox()
        Me.chk支払先 = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lbl位置 = New System.Windows.Forms.Label()
        Me.chk収支 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmb収支 = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chk伝票番号 = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.chk日付順 = New System.Windows.Forms.CheckBox()
        Me.txt予算額 = New Melnezo.TextBoxEx()
        Me.txt支出額 = New Melnezo.TextBoxEx()
        Me.txt支払先 = New Melnezo.TextBoxEx()
        Me.txt摘要 = New Melnezo.TextBoxEx()
        Me.txt収入額 = New Melnezo.TextBoxEx()
        Me.txt伝票番号E = New Melnezo.TextBoxEx()
        Me.txt伝票番号S = New Melnezo.TextBoxEx()
        Me.txt費目CD = New Melnezo.TextBoxEx()
        Me.txt日E = New Melnezo.TextBoxEx()
        Me.txt月E = New Melnezo.TextBoxEx()
        Me.txt年E = New Melnezo.TextBoxEx()
        Me.txt日S = New Melnezo.TextBoxEx()
        Me.txt月S = New Melnezo.TextBoxEx()
        Me.txt年S = New Melnezo.TextBoxEx()
        Me.txt会計名 = New Melnezo.TextBoxEx()
        Me.DgvEx1 = New Melnezo.DgvEx()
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
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(86, 624)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 40)
        Me.Button2.TabIndex = 41
        Me.Button2.TabStop = False
        Me.Button2.Text = "条件クリア(F2)"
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
        Me.Button5.Text = "コード選択(F5)"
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
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button7.Enabled = False
        Me.Button7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button7.Location = New System.Drawing.Point(505, 624)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 40)
        Me.Button7.TabIndex = 46
        Me.Button7.TabStop = False
        Me.Button7.Text = "修　正(F7)"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button8.Location = New System.Drawing.Point(584, 624)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 40)
        Me.Button8.TabIndex = 47
        Me.Button8.TabStop = False
        Me.Button8.Text = "ﾈｯﾄﾊﾞﾝｷﾝｸﾞ(振込)(F8)"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button9.Location = New System.Drawing.Point(684, 624)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 40)
        Me.Button9.TabIndex = 48
        Me.Button9.TabStop = False
        Me.Button9.Text = "一括印刷(F9)"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button10.Location = New System.Drawing.Point(763, 624)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 40)
        Me.Button10.TabIndex = 49
        Me.Button10.TabStop = False
        Me.Button10.Text = "一覧印刷(F10)"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button11.Location = New System.Drawing.Point(842, 624)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 40)
        Me.Button11.TabIndex = 50
        Me.Button11.TabStop = False
        Me.Button11.Text = "金額計算(F11)"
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
        Me.Button12.Text = "抽　出(F12)"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Blue
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(26, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 24)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "会計名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(26, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 24)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "日　付"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Blue
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(26, 136)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 24)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "費目CD"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(535, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 24)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "金　額"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Blue
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(535, 106)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(99, 24)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "摘　要"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Blue
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(535, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 24)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "支払先"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb元号
        '
        Me.cmb元号.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb元号.Enabled = False
        Me.cmb元号.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb元号.FormattingEnabled = True
        Me.cmb元号.Location = New System.Drawing.Point(132, 107)
        Me.cmb元号.Name = "cmb元号"
        Me.cmb元号.Size = New System.Drawing.Size(65, 24)
        Me.cmb元号.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(349, 107)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 24)
        Me.Label7.TabIndex = 81
        Me.Label7.Text = "～"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(229, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 24)
        Me.Label8.TabIndex = 82
        Me.Label8.Text = "年"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(281, 107)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 24)
        Me.Label9.TabIndex = 83
        Me.Label9.Text = "月"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(328, 107)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(20, 24)
        Me.Label10.TabIndex = 84
        Me.Label10.Text = "日"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(502, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(20, 24)
        Me.Label11.TabIndex = 90
        Me.Label11.Text = "日"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(455, 107)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 24)
        Me.Label12.TabIndex = 89
        Me.Label12.Text = "月"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(403, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 24)
        Me.Label13.TabIndex = 88
        Me.Label13.Text = "年"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(637, 58)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 91
        Me.Label14.Text = "収入"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(745, 58)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 16)
        Me.Label15.TabIndex = 92
        Me.Label15.Text = "支出"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(854, 58)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(48, 16)
        Me.Label16.TabIndex = 93
        Me.Label16.Text = "予算"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Location = New System.Drawing.Point(25, 102)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(932, 2)
        Me.Label17.TabIndex = 94
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Location = New System.Drawing.Point(25, 132)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(932, 2)
        Me.Label18.TabIndex = 95
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Location = New System.Drawing.Point(25, 162)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(932, 2)
        Me.Label19.TabIndex = 96
        '
        'chk会計名
        '
        Me.chk会計名.AutoSize = True
        Me.chk会計名.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk会計名.Location = New System.Drawing.Point(132, 33)
        Me.chk会計名.Name = "chk会計名"
        Me.chk会計名.Size = New System.Drawing.Size(75, 20)
        Me.chk会計名.TabIndex = 97
        Me.chk会計名.Text = "会計名"
        Me.chk会計名.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(27, 30)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(99, 24)
        Me.Label20.TabIndex = 98
        Me.Label20.Text = "会計名"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk日付
        '
        Me.chk日付.AutoSize = True
        Me.chk日付.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk日付.Location = New System.Drawing.Point(213, 33)
        Me.chk日付.Name = "chk日付"
        Me.chk日付.Size = New System.Drawing.Size(75, 20)
        Me.chk日付.TabIndex = 99
        Me.chk日付.Text = "日　付"
        Me.chk日付.UseVisualStyleBackColor = True
        '
        'chk費目cd
        '
        Me.chk費目cd.AutoSize = True
        Me.chk費目cd.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk費目cd.Location = New System.Drawing.Point(294, 33)
        Me.chk費目cd.Name = "chk費目cd"
        Me.chk費目cd.Size = New System.Drawing.Size(75, 20)
        Me.chk費目cd.TabIndex = 100
        Me.chk費目cd.Text = "費目CD"
        Me.chk費目cd.UseVisualStyleBackColor = True
        '
        'chk金額sy
        '
        Me.chk金額sy.AutoSize = True
        Me.chk金額sy.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk金額sy.Location = New System.Drawing.Point(535, 33)
        Me.chk金額sy.Name = "chk金額sy"
        Me.chk金額sy.Size = New System.Drawing.Size(107, 20)
        Me.chk金額sy.TabIndex = 101
        Me.chk金額sy.Text = "金額(収入)"
        Me.chk金額sy.UseVisualStyleBackColor = True
        '
        'chk金額si
        '
        Me.chk金額si.AutoSize = True
        Me.chk金額si.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk金額si.Location = New System.Drawing.Point(648, 33)
        Me.chk金額si.Name = "chk金額si"
        Me.chk金額si.Size = New System.Drawing.Size(107, 20)
        Me.chk金額si.TabIndex = 102
        Me.chk金額si.Text = "金額(支出)"
        Me.chk金額si.UseVisualStyleBackColor = True
        '
        'chk金額yo
        '
        Me.chk金額yo.AutoSize = True
        Me.chk金額yo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk金額yo.Location = New System.Drawing.Point(761, 33)
        Me.chk金額yo.Name = "chk金額yo"
        Me.chk金額yo.Size = New System.Drawing.Size(107, 20)
        Me.chk金額yo.TabIndex = 103
        Me.chk金額yo.Text = "金額(予算)"
        Me.chk金額yo.UseVisualStyleBackColor = True
        '
        'chk摘要
        '
        Me.chk摘要.AutoSize = True
        Me.chk摘要.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk摘要.Location = New System.Drawing.Point(872, 33)
        Me.chk摘要.Name = "chk摘要"
        Me.chk摘要.Size = New System.Drawing.Size(75, 20)
        Me.chk摘要.TabIndex = 104
        Me.chk摘要.Text = "摘　要"
        Me.chk摘要.UseVisualStyleBackColor = True
        '
        'chk支払先
        '
        Me.chk支払先.AutoSize = True
        Me.chk支払先.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk支払先.Location = New System.Drawing.Point(953, 33)
        Me.chk支払先.Name = "chk支払先"
        Me.chk支払先.Size = New System.Drawing.Size(75, 20)
        Me.chk支払先.TabIndex = 105
        Me.chk支払先.Text = "支払先"
        Me.chk支払先.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(9, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(248, 16)
        Me.Label21.TabIndex = 106
        Me.Label21.Text = "検索する項目を選択してください"
        '
        'lbl位置
        '
        Me.lbl位置.AutoSize = True
        Me.lbl位置.Location = New System.Drawing.Point(898, 7)
        Me.lbl位置.Name = "lbl位置"
        Me.lbl位置.Size = New System.Drawing.Size(44, 12)
        Me.lbl位置.TabIndex = 107
        Me.lbl位置.Text = "Label22"
        Me.lbl位置.Visible = False
        '
        'chk収支
        '
        Me.chk収支.AutoSize = True
        Me.chk収支.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk収支.Location = New System.Drawing.Point(374, 33)
        Me.chk収支.Name = "chk収支"
        Me.chk収支.Size = New System.Drawing.Size(59, 20)
        Me.chk収支.TabIndex = 108
        Me.chk収支.Text = "収支"
        Me.chk収支.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Blue
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(249, 136)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(99, 24)
        Me.Label22.TabIndex = 109
        Me.Label22.Text = "収　支"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb収支
        '
        Me.cmb収支.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb収支.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmb収支.FormattingEnabled = True
        Me.cmb収支.Location = New System.Drawing.Point(357, 136)
        Me.cmb収支.Name = "cmb収支"
        Me.cmb収支.Size = New System.Drawing.Size(65, 24)
        Me.cmb収支.TabIndex = 9
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Location = New System.Drawing.Point(545, 601)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(432, 15)
        Me.Label23.TabIndex = 111
        Me.Label23.Text = "ダブルクリックで修正、資金前渡精算画面を開きます。"
        '
        'chk伝票番号
        '
        Me.chk伝票番号.AutoSize = True
        Me.chk伝票番号.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk伝票番号.Location = New System.Drawing.Point(437, 33)
        Me.chk伝票番号.Name = "chk伝票番号"
        Me.chk伝票番号.Size = New System.Drawing.Size(91, 20)
        Me.chk伝票番号.TabIndex = 112
        Me.chk伝票番号.Text = "伝票番号"
        Me.chk伝票番号.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(192, 166)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(25, 24)
        Me.Label24.TabIndex = 81
        Me.Label24.Text = "～"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Blue
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(27, 164)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 24)
        Me.Label25.TabIndex = 109
        Me.Label25.Text = "伝票番号"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Location = New System.Drawing.Point(25, 191)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(932, 2)
        Me.Label26.TabIndex = 96
        '
        'chk日付順
        '
        Me.chk日付順.AutoSize = True
        Me.chk日付順.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chk日付順.Location = New System.Drawing.Point(347, 168)
        Me.chk日付順.Name = "chk日付順"
        Me.chk日付順.Size = New System.Drawing.Size(186, 19)
        Me.chk日付順.TabIndex = 113
        Me.chk日付順.Text = "日付順(降順)に並べる"
        Me.chk日付順.UseVisualStyleBackColor = True
        '
        'txt予算額
        '
        Me.txt予算額.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt予算額.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt予算額.Location = New System.Drawing.Point(857, 77)
        Me.txt予算額.MaxLength = 10
        Me.txt予算額.Name = "txt予算額"
        Me.txt予算額.Size = New System.Drawing.Size(100, 23)
        Me.txt予算額.TabIndex = 14
        Me.txt予算額.Text = "1234"
        Me.txt予算額.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt支出額
        '
        Me.txt支出額.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt支出額.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt支出額.Location = New System.Drawing.Point(748, 77)
        Me.txt支出額.MaxLength = 10
        Me.txt支出額.Name = "txt支出額"
        Me.txt支出額.Size = New System.Drawing.Size(100, 23)
        Me.txt支出額.TabIndex = 13
        Me.txt支出額.Text = "1234"
        Me.txt支出額.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt支払先
        '
        Me.txt支払先.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt支払先.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt支払先.Location = New System.Drawing.Point(640, 136)
        Me.txt支払先.MaxLength = 20
        Me.txt支払先.Name = "txt支払先"
        Me.txt支払先.Size = New System.Drawing.Size(317, 23)
        Me.txt支払先.TabIndex = 16
        Me.txt支払先.Text = "1234"
        '
        'txt摘要
        '
        Me.txt摘要.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt摘要.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt摘要.Location = New System.Drawing.Point(640, 106)
        Me.txt摘要.MaxLength = 20
        Me.txt摘要.Name = "txt摘要"
        Me.txt摘要.Size = New System.Drawing.Size(317, 23)
        Me.txt摘要.TabIndex = 15
        Me.txt摘要.Text = "1234"
        '
        'txt収入額
        '
        Me.txt収入額.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt収入額.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt収入額.Location = New System.Drawing.Point(640, 77)
        Me.txt収入額.MaxLength = 10
        Me.txt収入額.Name = "txt収入額"
        Me.txt収入額.Size = New System.Drawing.Size(100, 23)
        Me.txt収入額.TabIndex = 12
        Me.txt収入額.Text = "1234"
        Me.txt収入額.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt伝票番号E
        '
        Me.txt伝票番号E.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt伝票番号E.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt伝票番号E.Location = New System.Drawing.Point(221, 166)
        Me.txt伝票番号E.MaxLength = 6
        Me.txt伝票番号E.Name = "txt伝票番号E"
        Me.txt伝票番号E.Size = New System.Drawing.Size(57, 23)
        Me.txt伝票番号E.TabIndex = 11
        Me.txt伝票番号E.Text = "123456"
        Me.txt伝票番号E.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt伝票番号S
        '
        Me.txt伝票番号S.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt伝票番号S.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt伝票番号S.Location = New System.Drawing.Point(131, 166)
        Me.txt伝票番号S.MaxLength = 6
        Me.txt伝票番号S.Name = "txt伝票番号S"
        Me.txt伝票番号S.Size = New System.Drawing.Size(57, 23)
        Me.txt伝票番号S.TabIndex = 10
        Me.txt伝票番号S.Text = "123456"
        Me.txt伝票番号S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt費目CD
        '
        Me.txt費目CD.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt費目CD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt費目CD.Location = New System.Drawing.Point(131, 137)
        Me.txt費目CD.MaxLength = 6
        Me.txt費目CD.Name = "txt費目CD"
        Me.txt費目CD.Size = New System.Drawing.Size(57, 23)
        Me.txt費目CD.TabIndex = 8
        Me.txt費目CD.Text = "123456"
        '
        'txt日E
        '
        Me.txt日E.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt日E.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt日E.Location = New System.Drawing.Point(475, 107)
        Me.txt日E.MaxLength = 2
        Me.txt日E.Name = "txt日E"
        Me.txt日E.Size = New System.Drawing.Size(25, 23)
        Me.txt日E.TabIndex = 7
        Me.txt日E.Text = "26"
        Me.txt日E.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt月E
        '
        Me.txt月E.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt月E.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt月E.Location = New System.Drawing.Point(426, 107)
        Me.txt月E.MaxLength = 2
        Me.txt月E.Name = "txt月E"
        Me.txt月E.Size = New System.Drawing.Size(25, 23)
        Me.txt月E.TabIndex = 6
        Me.txt月E.Text = "26"
        Me.txt月E.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt年E
        '
        Me.txt年E.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt年E.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt年E.Location = New System.Drawing.Point(375, 107)
        Me.txt年E.MaxLength = 2
        Me.txt年E.Name = "txt年E"
        Me.txt年E.Size = New System.Drawing.Size(25, 23)
        Me.txt年E.TabIndex = 5
        Me.txt年E.Text = "26"
        Me.txt年E.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt日S
        '
        Me.txt日S.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt日S.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt日S.Location = New System.Drawing.Point(301, 107)
        Me.txt日S.MaxLength = 2
        Me.txt日S.Name = "txt日S"
        Me.txt日S.Size = New System.Drawing.Size(25, 23)
        Me.txt日S.TabIndex = 4
        Me.txt日S.Text = "26"
        Me.txt日S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt月S
        '
        Me.txt月S.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt月S.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt月S.Location = New System.Drawing.Point(252, 107)
        Me.txt月S.MaxLength = 2
        Me.txt月S.Name = "txt月S"
        Me.txt月S.Size = New System.Drawing.Size(25, 23)
        Me.txt月S.TabIndex = 3
        Me.txt月S.Text = "26"
        Me.txt月S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt年S
        '
        Me.txt年S.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt年S.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt年S.Location = New System.Drawing.Point(201, 107)
        Me.txt年S.MaxLength = 2
        Me.txt年S.Name = "txt年S"
        Me.txt年S.Size = New System.Drawing.Size(25, 23)
        Me.txt年S.TabIndex = 2
        Me.txt年S.Text = "26"
        Me.txt年S.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt会計名
        '
        Me.txt会計名.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt会計名.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txt会計名.Location = New System.Drawing.Point(131, 77)
        Me.txt会計名.MaxLength = 10
        Me.txt会計名.Name = "txt会計名"
        Me.txt会計名.Size = New System.Drawing.Size(195, 23)
        Me.txt会計名.TabIndex = 0
        Me.txt会計名.Text = "1234"
        '
        'DgvEx1
        '
        Me.DgvEx1.AllowUserToAddRows = False
        Me.DgvEx1.AllowUserToDeleteRows = False
        Me.DgvEx1.AllowUserToResizeColumns = False
        Me.DgvEx1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DgvEx1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvEx1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvEx1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEx1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DgvEx1.Location = New System.Drawing.Point(29, 195)
        Me.DgvEx1.MultiSelect = False
        Me.DgvEx1.Name = "DgvEx1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        DataGridViewCellStyle4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DgvEx1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DgvEx1.RowTemplate.Height = 21
        Me.DgvEx1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvEx1.Size = New System.Drawing.Size(951, 400)
        Me.DgvEx1.TabIndex = 0
        Me.DgvEx1.TabStop = False
        '
        'frmShusi修正検索
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1030, 666)
        Me.Controls.Add(Me.chk日付順)
        Me.Controls.Add(Me.chk伝票番号)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmb収支)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.chk収支)
        Me.Controls.Add(Me.lbl位置)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.chk支払先)
        Me.Controls.Add(Me.chk摘要)
        Me.Controls.Add(Me.chk金額yo)
        Me.Controls.Add(Me.chk金額si)
        Me.Controls.Add(Me.chk金額sy)
        Me.Controls.Add(Me.chk費目cd)
        Me.Controls.Add(Me.chk日付)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.chk会計名)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txt予算額)
        Me.Controls.Add(Me.txt支出額)
        Me.Controls.Add(Me.txt支払先)
        Me.Controls.Add(Me.txt摘要)
        Me.Controls.Add(Me.txt収入額)
        Me.Controls.Add(Me.txt伝票番号E)
        Me.Controls.Add(Me.txt伝票番号S)
        Me.Controls.Add(Me.txt費目CD)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txt日E)
        Me.Controls.Add(Me.txt月E)
        Me.Controls.Add(Me.txt年E)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmb元号)
        Me.Controls.Add(Me.txt日S)
        Me.Controls.Add(Me.txt月S)
        Me.Controls.Add(Me.txt年S)
        Me.Controls.Add(Me.txt会計名)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Button12)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DgvEx1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.Name = "frmShusi修正検索"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "収支/予算データ 検索・修正"
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DgvEx1 As Melnezo.DgvEx
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt会計名 As Melnezo.TextBoxEx
    Friend WithEvents txt日S As Melnezo.TextBoxEx
    Friend WithEvents txt月S As Melnezo.TextBoxEx
    Friend WithEvents txt年S As Melnezo.TextBoxEx
    Friend WithEvents cmb元号 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt日E As Melnezo.TextBoxEx
    Friend WithEvents txt月E As Melnezo.TextBoxEx
    Friend WithEvents txt年E As Melnezo.TextBoxEx
    Friend WithEvents txt費目CD As Melnezo.TextBoxEx
    Friend WithEvents txt収入額 As Melnezo.TextBoxEx
    Friend WithEvents txt摘要 As Melnezo.TextBoxEx
    Friend WithEvents txt支払先 As Melnezo.TextBoxEx
    Friend WithEvents txt支出額 As Melnezo.TextBoxEx
    Friend WithEvents txt予算額 As Melnezo.TextBoxEx
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chk会計名 As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents chk日付 As System.Windows.Forms.CheckBox
    Friend WithEvents chk費目cd As System.Windows.Forms.CheckBox
    Friend WithEvents chk金額sy As System.Windows.Forms.CheckBox
    Friend WithEvents chk金額si As System.Windows.Forms.CheckBox
    Friend WithEvents chk金額yo As System.Windows.Forms.CheckBox
    Friend WithEvents chk摘要 As System.Windows.Forms.CheckBox
    Friend WithEvents chk支払先 As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lbl位置 As System.Windows.Forms.Label
    Friend WithEvents chk収支 As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmb収支 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents chk伝票番号 As System.Windows.Forms.CheckBox
    Friend WithEvents txt伝票番号S As Melnezo.TextBoxEx
    Friend WithEvents txt伝票番号E As Melnezo.TextBoxEx
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents chk日付順 As System.Windows.Forms.CheckBox
End Class
