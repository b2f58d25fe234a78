<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDbNetworkSettei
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmdClose = New System.Windows.Forms.Button()
        Me.CmdReg = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CmdRef = New System.Windows.Forms.Button()
        Me.fbd = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RdoNetwork = New System.Windows.Forms.RadioButton()
        Me.RdoLocal = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtDbFolderPath = New Melnezo.TextBoxEx()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Blue
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(108, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(353, 30)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "データベースネットワーク設定"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(93, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(441, 68)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "スクールプロ会計のインストールフォルダー(例:C:\MelneZo2026)フォルダよりデータベースフォルダ(dataSP2015)をコピーします。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(33, 222)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "手順4."
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(93, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(454, 44)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "任意のファイルサーバーにコピーしたデータベースフォルダ(dataSP2015)を貼り付けます。"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(91, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(454, 30)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "参照ボタンよりdataSP2015フォルダより1つ上の階層のフォルダを指定します。"
        '
        'CmdClose
        '
        Me.CmdClose.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdClose.Location = New System.Drawing.Point(465, 294)
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.Size = New System.Drawing.Size(100, 40)
        Me.CmdClose.TabIndex = 7
        Me.CmdClose.Text = "終　了"
        Me.CmdClose.UseVisualStyleBackColor = True
        '
        'CmdReg
        '
        Me.CmdReg.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CmdReg.Location = New System.Drawing.Point(348, 294)
        Me.CmdReg.Name = "CmdReg"
        Me.CmdReg.Size = New System.Drawing.Size(100, 40)
        Me.CmdReg.TabIndex = 6
        Me.CmdReg.Text = "登　録"
        Me.CmdReg.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(34, 253)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 15)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "フォルダパス"
        '
        'CmdRef
        '
        Me.CmdRef.Location = New System.Drawing.Point(498, 250)
        Me.CmdRef.Name = "CmdRef"
        Me.CmdRef.Size = New System.Drawing.Size(75, 23)
        Me.CmdRef.TabIndex = 9
        Me.CmdRef.Text = "参 照"
        Me.CmdRef.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RdoNetwork)
        Me.GroupBox1.Controls.Add(Me.RdoLocal)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 305)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(309, 42)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "データベースの場所"
        Me.GroupBox1.Visible = False
        '
        'RdoNetwork
        '
        Me.RdoNetwork.AutoSize = True
        Me.RdoNetwork.Location = New System.Drawing.Point(140, 20)
        Me.RdoNetwork.Name = "RdoNetwork"
        Me.RdoNetwork.Size = New System.Drawing.Size(130, 16)
        Me.RdoNetwork.TabIndex = 0
        Me.RdoNetwork.TabStop = True
        Me.RdoNetwork.Text = "ファイルサーバーを使用"
        Me.RdoNetwork.UseVisualStyleBackColor = True
        '
        'RdoLocal
        '
        Me.RdoLocal.AutoSize = True
        Me.RdoLocal.Location = New System.Drawing.Point(22, 20)
        Me.RdoLocal.Name = "RdoLocal"
        Me.RdoLocal.Size = New System.Drawing.Size(89, 16)
        Me.RdoLocal.TabIndex = 0
        Me.RdoLocal.TabStop = True
        Me.RdoLocal.Text = "このPCを使用"
        Me.RdoLocal.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(31, 77)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 15)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "手順１."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(33, 153)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 15)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "手順2."
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(91, 222)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(454, 30)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "登録ボタンをクリックします。"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(33, 192)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "手順3."
        '
        'TxtDbFolderPath
        '
        Me.TxtDbFolderPath.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtDbFolderPath.Location = New System.Drawing.Point(109, 252)
        Me.TxtDbFolderPath.Name = "TxtDbFolderPath"
        Me.TxtDbFolderPath.Size = New System.Drawing.Size(383, 22)
        Me.TxtDbFolderPath.TabIndex = 8
        '
        'frmDbNetworkSettei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 365)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CmdRef)
        Me.Controls.Add(Me.TxtDbFolderPath)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdReg)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDbNetworkSettei"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "データベースネットワーク設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents CmdReg As System.Windows.Forms.Button
    Friend WithEvents TxtDbFolderPath As TextBoxEx
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CmdRef As System.Windows.Forms.Button
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RdoNetwork As RadioButton
    Friend WithEvents RdoLocal As RadioButton
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label6 As Label
End Class
