<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCSVIO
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Rdo02in = New System.Windows.Forms.RadioButton()
        Me.Rdo01out = New System.Windows.Forms.RadioButton()
        Me.Rdo04Sishutu = New System.Windows.Forms.RadioButton()
        Me.Rdo03Shunyu = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.btnSel = New System.Windows.Forms.Button()
        Me.lblGengo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt月end = New Melnezo.TextBoxEx()
        Me.txt月sta = New Melnezo.TextBoxEx()
        Me.txt年sta = New Melnezo.TextBoxEx()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(562, 306)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(100, 40)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "実　行"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(668, 306)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(100, 40)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "終　了"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(67, 216)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 24)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "年月範囲"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(253, 219)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 78
        Me.Label3.Text = "年"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(312, 219)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "月　～"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(409, 219)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 16)
        Me.Label7.TabIndex = 82
        Me.Label7.Text = "月"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Blue
        Me.Label9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(67, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(98, 24)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "収支区分"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Blue
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(67, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 24)
        Me.Label2.TabIndex = 87
        Me.Label2.Text = "処理区分"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Rdo02in)
        Me.GroupBox1.Controls.Add(Me.Rdo01out)
        Me.GroupBox1.Location = New System.Drawing.Point(172, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(226, 35)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Rdo02in
        '
        Me.Rdo02in.AutoSize = True
        Me.Rdo02in.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rdo02in.Location = New System.Drawing.Point(125, 13)
        Me.Rdo02in.Name = "Rdo02in"
        Me.Rdo02in.Size = New System.Drawing.Size(77, 19)
        Me.Rdo02in.TabIndex = 1
        Me.Rdo02in.TabStop = True
        Me.Rdo02in.Text = "取り込み"
        Me.Rdo02in.UseVisualStyleBackColor = True
        '
        'Rdo01out
        '
        Me.Rdo01out.AutoSize = True
        Me.Rdo01out.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rdo01out.Location = New System.Drawing.Point(18, 13)
        Me.Rdo01out.Name = "Rdo01out"
        Me.Rdo01out.Size = New System.Drawing.Size(77, 19)
        Me.Rdo01out.TabIndex = 0
        Me.Rdo01out.TabStop = True
        Me.Rdo01out.Text = "書き出し"
        Me.Rdo01out.UseVisualStyleBackColor = True
        '
        'Rdo04Sishutu
        '
        Me.Rdo04Sishutu.AutoSize = True
        Me.Rdo04Sishutu.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rdo04Sishutu.Location = New System.Drawing.Point(125, 12)
        Me.Rdo04Sishutu.Name = "Rdo04Sishutu"
        Me.Rdo04Sishutu.Size = New System.Drawing.Size(55, 19)
        Me.Rdo04Sishutu.TabIndex = 1
        Me.Rdo04Sishutu.TabStop = True
        Me.Rdo04Sishutu.Text = "支出"
        Me.Rdo04Sishutu.UseVisualStyleBackColor = True
        '
        'Rdo03Shunyu
        '
        Me.Rdo03Shunyu.AutoSize = True
        Me.Rdo03Shunyu.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Rdo03Shunyu.Location = New System.Drawing.Point(18, 12)
        Me.Rdo03Shunyu.Name = "Rdo03Shunyu"
        Me.Rdo03Shunyu.Size = New System.Drawing.Size(55, 19)
        Me.Rdo03Shunyu.TabIndex = 0
        Me.Rdo03Shunyu.TabStop = True
        Me.Rdo03Shunyu.Text = "収入"
        Me.Rdo03Shunyu.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Rdo04Sishutu)
        Me.GroupBox2.Controls.Add(Me.Rdo03Shunyu)
        Me.GroupBox2.Location = New System.Drawing.Point(172, 107)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(226, 35)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Blue
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(67, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 24)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "ファイル"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFileName
        '
        Me.lblFileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblFileName.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFileName.Location = New System.Drawing.Point(171, 160)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(525, 23)
        Me.lblFileName.TabIndex = 89
        Me.lblFileName.Text = "C:\"
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSel
        '
        Me.btnSel.Location = New System.Drawing.Point(702, 159)
        Me.btnSel.Name = "btnSel"
        Me.btnSel.Size = New System.Drawing.Size(43, 24)
        Me.btnSel.TabIndex = 90
        Me.btnSel.Text = "選択"
        Me.btnSel.UseVisualStyleBackColor = True
        '
        'lblGengo
        '
        Me.lblGengo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblGengo.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGengo.Location = New System.Drawing.Point(171, 216)
        Me.lblGengo.Name = "lblGengo"
        Me.lblGengo.Size = New System.Drawing.Size(48, 23)
        Me.lblGengo.TabIndex = 91
        Me.lblGengo.Text = "平成"
        Me.lblGengo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Blue
        Me.Label6.Location = New System.Drawing.Point(202, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(473, 22)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "＊ ファイル名は、""会計管理IO.csv""で出力・取込をします。"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txt月end
        '
        Me.txt月end.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt月end.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt月end.Location = New System.Drawing.Point(377, 216)
        Me.txt月end.MaxLength = 2
        Me.txt月end.Name = "txt月end"
        Me.txt月end.Size = New System.Drawing.Size(25, 23)
        Me.txt月end.TabIndex = 8
        Me.txt月end.Text = "26"
        Me.txt月end.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt月sta
        '
        Me.txt月sta.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt月sta.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt月sta.Location = New System.Drawing.Point(280, 216)
        Me.txt月sta.MaxLength = 2
        Me.txt月sta.Name = "txt月sta"
        Me.txt月sta.Size = New System.Drawing.Size(25, 23)
        Me.txt月sta.TabIndex = 5
        Me.txt月sta.Text = "26"
        Me.txt月sta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txt年sta
        '
        Me.txt年sta.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txt年sta.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txt年sta.Location = New System.Drawing.Point(223, 216)
        Me.txt年sta.MaxLength = 2
        Me.txt年sta.Name = "txt年sta"
        Me.txt年sta.Size = New System.Drawing.Size(25, 23)
        Me.txt年sta.TabIndex = 4
        Me.txt年sta.Text = "04"
        Me.txt年sta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmCSVIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 358)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblGengo)
        Me.Controls.Add(Me.btnSel)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt月end)
        Me.Controls.Add(Me.txt月sta)
        Me.Controls.Add(Me.txt年sta)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmCSVIO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CSVファイルの入出力"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents txt月sta As Melnezo.TextBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt月end As Melnezo.TextBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Rdo02in As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo01out As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo04Sishutu As System.Windows.Forms.RadioButton
    Friend WithEvents Rdo03Shunyu As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents btnSel As System.Windows.Forms.Button
    Friend WithEvents txt年sta As Melnezo.TextBoxEx
    Friend WithEvents lblGengo As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
