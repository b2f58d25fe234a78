<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TLfrmRirekiChk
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim gSEQStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim g年度Style As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DgvEx1 = New Melnezo.DgvEx()
        Me.gSEQ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g処理名 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g内容 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g日付 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g時刻 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g年度 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gユーザー = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(7, 624)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 40)
        Me.Button1.TabIndex = 40
        Me.Button1.TabStop = False
        Me.Button1.Text = "終　了(F1)"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(29, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 30)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "処理履歴確認画面"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(230, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = ""
        '
        'DgvEx1
        '
        Me.DgvEx1.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvEx1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEx1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gSEQ, Me.g処理名, Me.g内容, Me.g日付, Me.g時刻, Me.g年度, Me.gユーザー})
        Me.DgvEx1.AllowUserToAddRows = False
        Me.DgvEx1.AllowUserToDeleteRows = False
        Me.DgvEx1.ReadOnly = True
        Me.DgvEx1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DgvEx1.Location = New System.Drawing.Point(29, 52)
        Me.DgvEx1.MultiSelect = False
        Me.DgvEx1.Name = "DgvEx1"
        Me.DgvEx1.RowHeadersWidth = 30
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DgvEx1.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvEx1.RowTemplate.Height = 21
        Me.DgvEx1.Size = New System.Drawing.Size(951, 523)
        Me.DgvEx1.TabIndex = 0
        '
        'gSEQ
        '
        gSEQStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.gSEQ.DefaultCellStyle = gSEQStyle
        Me.gSEQ.HeaderText = "SEQ"
        Me.gSEQ.Name = "gSEQ"
        Me.gSEQ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.gSEQ.Width = 60
        '
        'g処理名
        '
        Me.g処理名.HeaderText = "処理名"
        Me.g処理名.Name = "g処理名"
        Me.g処理名.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g処理名.Width = 180
        '
        'g内容
        '
        Me.g内容.HeaderText = "内容"
        Me.g内容.Name = "g内容"
        Me.g内容.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g内容.Width = 330
        '
        'g日付
        '
        Me.g日付.HeaderText = "日付"
        Me.g日付.Name = "g日付"
        Me.g日付.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g日付.Width = 100
        '
        'g時刻
        '
        Me.g時刻.HeaderText = "時刻"
        Me.g時刻.Name = "g時刻"
        Me.g時刻.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g時刻.Width = 80
        '
        'g年度
        '
        g年度Style.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.g年度.DefaultCellStyle = g年度Style
        Me.g年度.HeaderText = "年度"
        Me.g年度.Name = "g年度"
        Me.g年度.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g年度.Width = 60
        '
        'gユーザー
        '
        Me.gユーザー.HeaderText = "ユーザー"
        Me.gユーザー.Name = "gユーザー"
        Me.gユーザー.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.gユーザー.Width = 100
        '
        'TLfrmRirekiChk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 666)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DgvEx1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "TLfrmRirekiChk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "履歴管理"
        CType(Me.DgvEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DgvEx1 As Melnezo.DgvEx
    Friend WithEvents gSEQ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g処理名 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g内容 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g日付 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g時刻 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g年度 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents gユーザー As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
