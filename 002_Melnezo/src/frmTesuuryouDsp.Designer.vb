<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTesuuryouDsp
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
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTakou3More = New Melnezo.TextBoxEx
        Me.txtTakou3lessthan = New Melnezo.TextBoxEx
        Me.txtHonshiten3More = New Melnezo.TextBoxEx
        Me.txtHonshiten3lessthan = New Melnezo.TextBoxEx
        Me.txtDouitsu3More = New Melnezo.TextBoxEx
        Me.txtDouitsu3lessthan = New Melnezo.TextBoxEx
        Me.SuspendLayout()
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Azure
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(414, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 30)
        Me.Label6.TabIndex = 106
        Me.Label6.Text = "3万円以上"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Azure
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(315, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 30)
        Me.Label5.TabIndex = 107
        Me.Label5.Text = "3万円未満"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Azure
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(315, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(199, 30)
        Me.Label8.TabIndex = 108
        Me.Label8.Text = "基準金額"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Azure
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(35, 94)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(281, 30)
        Me.Label4.TabIndex = 109
        Me.Label4.Text = "お振込み先"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.PaleGreen
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(156, 151)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 28)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "当行他本支店内宛"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.PaleGreen
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(156, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 28)
        Me.Label3.TabIndex = 111
        Me.Label3.Text = "同一店内宛"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Khaki
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(35, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(281, 28)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = "他行宛"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.PaleGreen
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(35, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 55)
        Me.Label1.TabIndex = 113
        Me.Label1.Text = "当行"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTakou3More
        '
        Me.txtTakou3More.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTakou3More.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTakou3More.Location = New System.Drawing.Point(414, 179)
        Me.txtTakou3More.MaxLength = 4
        Me.txtTakou3More.Name = "txtTakou3More"
        Me.txtTakou3More.ReadOnly = True
        Me.txtTakou3More.Size = New System.Drawing.Size(100, 28)
        Me.txtTakou3More.TabIndex = 105
        Me.txtTakou3More.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTakou3lessthan
        '
        Me.txtTakou3lessthan.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTakou3lessthan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTakou3lessthan.Location = New System.Drawing.Point(315, 179)
        Me.txtTakou3lessthan.MaxLength = 3
        Me.txtTakou3lessthan.Name = "txtTakou3lessthan"
        Me.txtTakou3lessthan.ReadOnly = True
        Me.txtTakou3lessthan.Size = New System.Drawing.Size(100, 28)
        Me.txtTakou3lessthan.TabIndex = 104
        Me.txtTakou3lessthan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHonshiten3More
        '
        Me.txtHonshiten3More.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHonshiten3More.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHonshiten3More.Location = New System.Drawing.Point(414, 151)
        Me.txtHonshiten3More.MaxLength = 4
        Me.txtHonshiten3More.Name = "txtHonshiten3More"
        Me.txtHonshiten3More.ReadOnly = True
        Me.txtHonshiten3More.Size = New System.Drawing.Size(100, 28)
        Me.txtHonshiten3More.TabIndex = 103
        Me.txtHonshiten3More.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHonshiten3lessthan
        '
        Me.txtHonshiten3lessthan.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtHonshiten3lessthan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtHonshiten3lessthan.Location = New System.Drawing.Point(315, 151)
        Me.txtHonshiten3lessthan.MaxLength = 3
        Me.txtHonshiten3lessthan.Name = "txtHonshiten3lessthan"
        Me.txtHonshiten3lessthan.ReadOnly = True
        Me.txtHonshiten3lessthan.Size = New System.Drawing.Size(100, 28)
        Me.txtHonshiten3lessthan.TabIndex = 102
        Me.txtHonshiten3lessthan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDouitsu3More
        '
        Me.txtDouitsu3More.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDouitsu3More.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDouitsu3More.Location = New System.Drawing.Point(414, 124)
        Me.txtDouitsu3More.MaxLength = 4
        Me.txtDouitsu3More.Name = "txtDouitsu3More"
        Me.txtDouitsu3More.ReadOnly = True
        Me.txtDouitsu3More.Size = New System.Drawing.Size(100, 28)
        Me.txtDouitsu3More.TabIndex = 101
        Me.txtDouitsu3More.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDouitsu3lessthan
        '
        Me.txtDouitsu3lessthan.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtDouitsu3lessthan.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDouitsu3lessthan.Location = New System.Drawing.Point(315, 124)
        Me.txtDouitsu3lessthan.MaxLength = 3
        Me.txtDouitsu3lessthan.Name = "txtDouitsu3lessthan"
        Me.txtDouitsu3lessthan.ReadOnly = True
        Me.txtDouitsu3lessthan.Size = New System.Drawing.Size(100, 28)
        Me.txtDouitsu3lessthan.TabIndex = 100
        Me.txtDouitsu3lessthan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmTesuuryouDsp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 250)
        Me.Controls.Add(Me.txtTakou3More)
        Me.Controls.Add(Me.txtTakou3lessthan)
        Me.Controls.Add(Me.txtHonshiten3More)
        Me.Controls.Add(Me.txtHonshiten3lessthan)
        Me.Controls.Add(Me.txtDouitsu3More)
        Me.Controls.Add(Me.txtDouitsu3lessthan)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTesuuryouDsp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "振込手数料参照"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtTakou3More As Melnezo.TextBoxEx
    Friend WithEvents txtTakou3lessthan As Melnezo.TextBoxEx
    Friend WithEvents txtHonshiten3More As Melnezo.TextBoxEx
    Friend WithEvents txtHonshiten3lessthan As Melnezo.TextBoxEx
    Friend WithEvents txtDouitsu3More As Melnezo.TextBoxEx
    Friend WithEvents txtDouitsu3lessthan As Melnezo.TextBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
