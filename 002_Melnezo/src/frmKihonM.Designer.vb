<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKihonM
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
        Me.CmdReg = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CmdShitenSearch = New System.Windows.Forms.Button()
        Me.CmdBankSearch = New System.Windows.Forms.Button()
        Me.lblshitenKana = New System.Windows.Forms.Label()
        Me.lblshitenName = New System.Windows.Forms.Label()
        Me.lblbankKana = New System.Windows.Forms.Label()
        Me.lblbankName = New System.Windows.Forms.Label()
        Me.CmbSyumoku = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtirainin = New Melnezo.TextBoxEx()
        Me.txtkouzaNo = New Melnezo.TextBoxEx()
        Me.txtshitenCD = New Melnezo.TextBoxEx()
        Me.txtitakuCD = New Melnezo.TextBoxEx()
        Me.txtbankCD = New Melnezo.TextBoxEx()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.BankSearch = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdReg
        '
        Me.CmdReg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdReg.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdReg.Location = New System.Drawing.Point(924, 618)
        Me.CmdReg.Name = "CmdReg"
        Me.CmdReg.Size = New System.Drawing.Size(80, 40)
        Me.CmdReg.TabIndex = 109
        Me.CmdReg.TabStop = False
        Me.CmdReg.Text = "登　録(F12)"
        Me.CmdReg.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button11.Enabled = False
        Me.Button11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button11.Location = New System.Drawing.Point(845, 618)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 40)
        Me.Button11.TabIndex = 108
        Me.Button11.TabStop = False
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button10.Enabled = False
        Me.Button10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button10.Location = New System.Drawing.Point(766, 618)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 40)
        Me.Button10.TabIndex = 107
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button9.Enabled = False
        Me.Button9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button9.Location = New System.Drawing.Point(687, 618)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 40)
        Me.Button9.TabIndex = 106
        Me.Button9.TabStop = False
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button6.Enabled = False
        Me.Button6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button6.Location = New System.Drawing.Point(429, 618)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 40)
        Me.Button6.TabIndex = 103
        Me.Button6.TabStop = False
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.Location = New System.Drawing.Point(350, 618)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 40)
        Me.Button5.TabIndex = 102
        Me.Button5.TabStop = False
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.Enabled = False
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(247, 618)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 40)
        Me.Button4.TabIndex = 101
        Me.Button4.TabStop = False
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(89, 618)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 40)
        Me.Button2.TabIndex = 99
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = True
        '
        'CmdClose
        '
        Me.CmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CmdClose.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(10, 618)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(80, 40)
        Me.CmdClose.TabIndex = 98
        Me.CmdClose.TabStop = False
        Me.CmdClose.Text = "終　了(F1)"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(170, 618)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 40)
        Me.Button1.TabIndex = 101
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(330, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 30)
        Me.Label1.TabIndex = 110
        Me.Label1.Text = "代表口座情報登録画面"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdShitenSearch)
        Me.GroupBox1.Controls.Add(Me.CmdBankSearch)
        Me.GroupBox1.Controls.Add(Me.lblshitenKana)
        Me.GroupBox1.Controls.Add(Me.lblshitenName)
        Me.GroupBox1.Controls.Add(Me.lblbankKana)
        Me.GroupBox1.Controls.Add(Me.lblbankName)
        Me.GroupBox1.Controls.Add(Me.CmbSyumoku)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtirainin)
        Me.GroupBox1.Controls.Add(Me.txtkouzaNo)
        Me.GroupBox1.Controls.Add(Me.txtshitenCD)
        Me.GroupBox1.Controls.Add(Me.txtitakuCD)
        Me.GroupBox1.Controls.Add(Me.txtbankCD)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(41, 94)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(945, 334)
        Me.GroupBox1.TabIndex = 113
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "代表口座情報"
        '
        'CmdShitenSearch
        '
        Me.CmdShitenSearch.BackColor = System.Drawing.Color.Green
        Me.CmdShitenSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdShitenSearch.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdShitenSearch.ForeColor = System.Drawing.Color.White
        Me.CmdShitenSearch.Location = New System.Drawing.Point(21, 149)
        Me.CmdShitenSearch.Name = "CmdShitenSearch"
        Me.CmdShitenSearch.Size = New System.Drawing.Size(145, 25)
        Me.CmdShitenSearch.TabIndex = 116
        Me.CmdShitenSearch.Text = "支店番号(*)"
        Me.CmdShitenSearch.UseVisualStyleBackColor = False
        '
        'CmdBankSearch
        '
        Me.CmdBankSearch.BackColor = System.Drawing.Color.Green
        Me.CmdBankSearch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdBankSearch.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdBankSearch.ForeColor = System.Drawing.Color.White
        Me.CmdBankSearch.Location = New System.Drawing.Point(21, 100)
        Me.CmdBankSearch.Name = "CmdBankSearch"
        Me.CmdBankSearch.Size = New System.Drawing.Size(145, 25)
        Me.CmdBankSearch.TabIndex = 116
        Me.CmdBankSearch.Text = "金融機関番号(*)"
        Me.CmdBankSearch.UseVisualStyleBackColor = False
        '
        'lblshitenKana
        '
        Me.lblshitenKana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblshitenKana.Location = New System.Drawing.Point(728, 150)
        Me.lblshitenKana.Name = "lblshitenKana"
        Me.lblshitenKana.Size = New System.Drawing.Size(114, 25)
        Me.lblshitenKana.TabIndex = 115
        Me.lblshitenKana.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblshitenName
        '
        Me.lblshitenName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblshitenName.Location = New System.Drawing.Point(368, 149)
        Me.lblshitenName.Name = "lblshitenName"
        Me.lblshitenName.Size = New System.Drawing.Size(211, 25)
        Me.lblshitenName.TabIndex = 115
        Me.lblshitenName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblbankKana
        '
        Me.lblbankKana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblbankKana.Location = New System.Drawing.Point(728, 101)
        Me.lblbankKana.Name = "lblbankKana"
        Me.lblbankKana.Size = New System.Drawing.Size(114, 25)
        Me.lblbankKana.TabIndex = 115
        Me.lblbankKana.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblbankName
        '
        Me.lblbankName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblbankName.Location = New System.Drawing.Point(368, 100)
        Me.lblbankName.Name = "lblbankName"
        Me.lblbankName.Size = New System.Drawing.Size(211, 25)
        Me.lblbankName.TabIndex = 115
        Me.lblbankName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbSyumoku
        '
        Me.CmbSyumoku.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSyumoku.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmbSyumoku.FormattingEnabled = True
        Me.CmbSyumoku.Location = New System.Drawing.Point(172, 196)
        Me.CmbSyumoku.Name = "CmbSyumoku"
        Me.CmbSyumoku.Size = New System.Drawing.Size(129, 24)
        Me.CmbSyumoku.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(29, 305)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(127, 13)
        Me.Label12.TabIndex = 113
        Me.Label12.Text = "※半角ｶﾅ最大15文字"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(29, 252)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(181, 13)
        Me.Label9.TabIndex = 113
        Me.Label9.Text = "※口座番号7桁右詰め残り0埋め"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(21, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(343, 13)
        Me.Label8.TabIndex = 113
        Me.Label8.Text = "※「＊」の項目は見出しをクリックすると参照画面が表示されます。"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(29, 177)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(181, 13)
        Me.Label7.TabIndex = 113
        Me.Label7.Text = "※支店番号3桁右詰め残り0埋め"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(354, 13)
        Me.Label3.TabIndex = 113
        Me.Label3.Text = "※銀行発行コード10桁左詰め残り0埋め(銀行から発行された番号)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(30, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(207, 13)
        Me.Label6.TabIndex = 113
        Me.Label6.Text = "※金融機関番号4桁右詰め残り0埋め"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Blue
        Me.Label16.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(585, 151)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(137, 24)
        Me.Label16.TabIndex = 112
        Me.Label16.Text = "支店名ｶﾅ"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Blue
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(21, 55)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 24)
        Me.Label13.TabIndex = 112
        Me.Label13.Text = "銀行発行コード"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Blue
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(225, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 24)
        Me.Label4.TabIndex = 112
        Me.Label4.Text = "支店名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Blue
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(21, 196)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(145, 24)
        Me.Label10.TabIndex = 112
        Me.Label10.Text = "預金種目"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Blue
        Me.Label11.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(21, 274)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(145, 24)
        Me.Label11.TabIndex = 112
        Me.Label11.Text = "振込人名"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Blue
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(21, 226)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 24)
        Me.Label5.TabIndex = 112
        Me.Label5.Text = "口座番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Blue
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(585, 101)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(137, 24)
        Me.Label15.TabIndex = 112
        Me.Label15.Text = "金融機関名ｶﾅ"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Blue
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(225, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 24)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = "金融機関名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtirainin
        '
        Me.txtirainin.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtirainin.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtirainin.Location = New System.Drawing.Point(172, 275)
        Me.txtirainin.MaxLength = 15
        Me.txtirainin.Name = "txtirainin"
        Me.txtirainin.Size = New System.Drawing.Size(129, 23)
        Me.txtirainin.TabIndex = 5
        Me.txtirainin.Text = "ｻﾝﾌﾟﾙｶﾞｸｴﾝ"
        '
        'txtkouzaNo
        '
        Me.txtkouzaNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtkouzaNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtkouzaNo.Location = New System.Drawing.Point(172, 226)
        Me.txtkouzaNo.MaxLength = 7
        Me.txtkouzaNo.Name = "txtkouzaNo"
        Me.txtkouzaNo.Size = New System.Drawing.Size(73, 23)
        Me.txtkouzaNo.TabIndex = 4
        Me.txtkouzaNo.Text = "1234567"
        Me.txtkouzaNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtshitenCD
        '
        Me.txtshitenCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtshitenCD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtshitenCD.Location = New System.Drawing.Point(172, 151)
        Me.txtshitenCD.MaxLength = 3
        Me.txtshitenCD.Name = "txtshitenCD"
        Me.txtshitenCD.Size = New System.Drawing.Size(47, 23)
        Me.txtshitenCD.TabIndex = 2
        Me.txtshitenCD.Text = "123"
        Me.txtshitenCD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtitakuCD
        '
        Me.txtitakuCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtitakuCD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtitakuCD.Location = New System.Drawing.Point(172, 56)
        Me.txtitakuCD.MaxLength = 10
        Me.txtitakuCD.Name = "txtitakuCD"
        Me.txtitakuCD.Size = New System.Drawing.Size(100, 23)
        Me.txtitakuCD.TabIndex = 0
        Me.txtitakuCD.Text = "1234567891"
        '
        'txtbankCD
        '
        Me.txtbankCD.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtbankCD.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtbankCD.Location = New System.Drawing.Point(172, 101)
        Me.txtbankCD.MaxLength = 4
        Me.txtbankCD.Name = "txtbankCD"
        Me.txtbankCD.Size = New System.Drawing.Size(47, 23)
        Me.txtbankCD.TabIndex = 1
        Me.txtbankCD.Text = "1234"
        Me.txtbankCD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button8
        '
        Me.Button8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button8.Location = New System.Drawing.Point(589, 618)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 40)
        Me.Button8.TabIndex = 115
        Me.Button8.TabStop = False
        Me.Button8.Text = "支店検索(F8)"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'BankSearch
        '
        Me.BankSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BankSearch.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BankSearch.Location = New System.Drawing.Point(510, 618)
        Me.BankSearch.Name = "BankSearch"
        Me.BankSearch.Size = New System.Drawing.Size(80, 40)
        Me.BankSearch.TabIndex = 114
        Me.BankSearch.TabStop = False
        Me.BankSearch.Text = "銀行検索(F7)"
        Me.BankSearch.UseVisualStyleBackColor = True
        '
        'frmKihonM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1012, 670)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.BankSearch)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CmdReg)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.CmdClose)
        Me.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmKihonM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "基本情報登録"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CmdReg As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtbankCD As Melnezo.TextBoxEx
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtkouzaNo As Melnezo.TextBoxEx
    Friend WithEvents txtshitenCD As Melnezo.TextBoxEx
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtirainin As Melnezo.TextBoxEx
    Friend WithEvents CmbSyumoku As System.Windows.Forms.ComboBox
    Friend WithEvents CmdShitenSearch As System.Windows.Forms.Button
    Friend WithEvents CmdBankSearch As System.Windows.Forms.Button
    Friend WithEvents lblshitenKana As System.Windows.Forms.Label
    Friend WithEvents lblshitenName As System.Windows.Forms.Label
    Friend WithEvents lblbankKana As System.Windows.Forms.Label
    Friend WithEvents lblbankName As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtitakuCD As Melnezo.TextBoxEx
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents BankSearch As System.Windows.Forms.Button
End Class
