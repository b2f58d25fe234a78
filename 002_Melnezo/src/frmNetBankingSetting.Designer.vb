<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNetBankingSetting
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
        Me.CmdEnd = New System.Windows.Forms.Button()
        Me.CmdKettei = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdoDaihyou = New System.Windows.Forms.RadioButton()
        Me.rdoKaikeimai = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rdoMeisaibetsu = New System.Windows.Forms.RadioButton()
        Me.RdoMatomete = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmdEnd
        '
        Me.CmdEnd.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdEnd.Location = New System.Drawing.Point(445, 552)
        Me.CmdEnd.Name = "CmdEnd"
        Me.CmdEnd.Size = New System.Drawing.Size(100, 40)
        Me.CmdEnd.TabIndex = 91
        Me.CmdEnd.Text = "終　了"
        Me.CmdEnd.UseVisualStyleBackColor = True
        '
        'CmdKettei
        '
        Me.CmdKettei.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdKettei.Location = New System.Drawing.Point(341, 552)
        Me.CmdKettei.Name = "CmdKettei"
        Me.CmdKettei.Size = New System.Drawing.Size(100, 40)
        Me.CmdKettei.TabIndex = 90
        Me.CmdKettei.Text = "条件決定"
        Me.CmdKettei.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Blue
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(109, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(375, 24)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "ネットバンキング条件設定"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdoDaihyou)
        Me.GroupBox1.Controls.Add(Me.rdoKaikeimai)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(109, 94)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(306, 60)
        Me.GroupBox1.TabIndex = 94
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "振込元口座選択"
        '
        'rdoDaihyou
        '
        Me.rdoDaihyou.AutoSize = True
        Me.rdoDaihyou.Checked = True
        Me.rdoDaihyou.Location = New System.Drawing.Point(32, 26)
        Me.rdoDaihyou.Name = "rdoDaihyou"
        Me.rdoDaihyou.Size = New System.Drawing.Size(89, 19)
        Me.rdoDaihyou.TabIndex = 0
        Me.rdoDaihyou.TabStop = True
        Me.rdoDaihyou.Text = "代表口座"
        Me.rdoDaihyou.UseVisualStyleBackColor = True
        '
        'rdoKaikeimai
        '
        Me.rdoKaikeimai.AutoSize = True
        Me.rdoKaikeimai.Location = New System.Drawing.Point(174, 26)
        Me.rdoKaikeimai.Name = "rdoKaikeimai"
        Me.rdoKaikeimai.Size = New System.Drawing.Size(105, 19)
        Me.rdoKaikeimai.TabIndex = 0
        Me.rdoKaikeimai.Text = "会計毎口座"
        Me.rdoKaikeimai.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rdoMeisaibetsu)
        Me.GroupBox2.Controls.Add(Me.RdoMatomete)
        Me.GroupBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(109, 192)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(410, 60)
        Me.GroupBox2.TabIndex = 94
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "支払選択"
        '
        'rdoMeisaibetsu
        '
        Me.rdoMeisaibetsu.AutoSize = True
        Me.rdoMeisaibetsu.Checked = True
        Me.rdoMeisaibetsu.Location = New System.Drawing.Point(32, 21)
        Me.rdoMeisaibetsu.Name = "rdoMeisaibetsu"
        Me.rdoMeisaibetsu.Size = New System.Drawing.Size(105, 19)
        Me.rdoMeisaibetsu.TabIndex = 0
        Me.rdoMeisaibetsu.TabStop = True
        Me.rdoMeisaibetsu.Text = "明細別作成"
        Me.rdoMeisaibetsu.UseVisualStyleBackColor = True
        '
        'RdoMatomete
        '
        Me.RdoMatomete.AutoSize = True
        Me.RdoMatomete.Location = New System.Drawing.Point(174, 21)
        Me.RdoMatomete.Name = "RdoMatomete"
        Me.RdoMatomete.Size = New System.Drawing.Size(201, 19)
        Me.RdoMatomete.TabIndex = 0
        Me.RdoMatomete.Text = "支払先毎にまとめて作成"
        Me.RdoMatomete.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(109, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(189, 13)
        Me.Label1.TabIndex = 95
        Me.Label1.Text = "振込元の口座を選択します。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(109, 176)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(259, 13)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "支払いデータの作成方法を選択します。"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(109, 255)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(439, 38)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "※「支払先毎にまとめて作成」を選択した場合は同じ支払先の明細を集計し合計金額を1件のデータとして作成します。"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(109, 293)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(439, 51)
        Me.Label4.TabIndex = 95
        Me.Label4.Text = "※ただし、「会計毎口座」と「支払先毎にまとめて作成」を選択した時に会計名(項)が異なる明細がある場合は会計名別・支払先別に合計金額を集計しデータを作成しま" & _
    "す。"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(70, 452)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(487, 77)
        Me.Label5.TabIndex = 95
        Me.Label5.Text = "※支出額が3万円以上(例:30,100円等)で振込手数料が先方負担の場合、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "手数料金額によって振込金額(支出額-振" & _
    "込手数料)が3万円未満があります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "その場合手数料が変わる可能性がありますのでご注意下さい。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "振込金額を" & _
    "変更する場合は次画面で手数料を調整して下さい。"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(106, 347)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(427, 105)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "[振込金額]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "振込金額は手数料負担区分によって、自動計算します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[振込手数料負担]" & _
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "支払先登録の手数料負担の区分により振込手数料を差し引きます。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "先方・・・・・振込金額=支出額-振込手数料" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "当方・・・・・振込金額=支出額"
        '
        'frmNetBankingSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 607)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdEnd)
        Me.Controls.Add(Me.CmdKettei)
        Me.Controls.Add(Me.Label9)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNetBankingSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ネットバンキング条件設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmdEnd As System.Windows.Forms.Button
    Friend WithEvents CmdKettei As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoDaihyou As System.Windows.Forms.RadioButton
    Friend WithEvents rdoKaikeimai As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rdoMeisaibetsu As System.Windows.Forms.RadioButton
    Friend WithEvents RdoMatomete As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
