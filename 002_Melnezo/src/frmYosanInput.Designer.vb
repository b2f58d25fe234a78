<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYosanInput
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Me.lbl画面タイトル = New System.Windows.Forms.Label()
        Me.lbl会計年度 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lbl予算額計 = New System.Windows.Forms.Label()
        Me.lbl前年予算額計 = New System.Windows.Forms.Label()
        Me.lbl比較増減 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl収入計msg = New System.Windows.Forms.Label()
        Me.lbl収入計比較 = New System.Windows.Forms.Label()
        Me.lbl収入計前予 = New System.Windows.Forms.Label()
        Me.lbl収入計予算 = New System.Windows.Forms.Label()
        Me.lbl収入計タイトル = New System.Windows.Forms.Label()
        Me.DgvEx1 = New Melnezo.DgvEx()
        Me.gCD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g節 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g予算額 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g前年度予算額 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g比較増減 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.g備考 = New System.Windows.Forms.DataGridViewTextBoxColumn()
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
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(86, 624)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 40)
        Me.Button2.TabIndex = 41
        Me.Button2.TabStop = False
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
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
        Me.Button4.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(244, 624)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 40)
        Me.Button4.TabIndex = 43
        Me.Button4.TabStop = False
        Me.Button4.Text = "重複削除"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Enabled = False
        Me.Button5.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.Location = New System.Drawing.Point(347, 624)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 40)
        Me.Button5.TabIndex = 44
        Me.Button5.TabStop = False
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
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
        Me.Button7.Enabled = False
        Me.Button7.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button7.Location = New System.Drawing.Point(505, 624)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 40)
        Me.Button7.TabIndex = 46
        Me.Button7.TabStop = False
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button8.Location = New System.Drawing.Point(584, 624)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 40)
        Me.Button8.TabIndex = 47
        Me.Button8.TabStop = False
        Me.Button8.Text = "前年備考コピ-(F8)"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Enabled = False
        Me.Button9.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button9.Location = New System.Drawing.Point(684, 624)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(80, 40)
        Me.Button9.TabIndex = 48
        Me.Button9.TabStop = False
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button10.Location = New System.Drawing.Point(763, 624)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 40)
        Me.Button10.TabIndex = 49
        Me.Button10.TabStop = False
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Enabled = False
        Me.Button11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button11.Location = New System.Drawing.Point(842, 624)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(80, 40)
        Me.Button11.TabIndex = 50
        Me.Button11.TabStop = False
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button12.Location = New System.Drawing.Point(921, 624)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(80, 40)
        Me.Button12.TabIndex = 51
        Me.Button12.TabStop = False
        Me.Button12.Text = "登　録(F12)"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'lbl画面タイトル
        '
        Me.lbl画面タイトル.BackColor = System.Drawing.Color.Blue
        Me.lbl画面タイトル.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl画面タイトル.ForeColor = System.Drawing.Color.White
        Me.lbl画面タイトル.Location = New System.Drawing.Point(26, 9)
        Me.lbl画面タイトル.Name = "lbl画面タイトル"
        Me.lbl画面タイトル.Size = New System.Drawing.Size(286, 30)
        Me.lbl画面タイトル.TabIndex = 83
        Me.lbl画面タイトル.Text = "予算データ入力画面"
        Me.lbl画面タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl会計年度
        '
        Me.lbl会計年度.BackColor = System.Drawing.Color.Red
        Me.lbl会計年度.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl会計年度.ForeColor = System.Drawing.Color.White
        Me.lbl会計年度.Location = New System.Drawing.Point(720, 9)
        Me.lbl会計年度.Name = "lbl会計年度"
        Me.lbl会計年度.Size = New System.Drawing.Size(260, 30)
        Me.lbl会計年度.TabIndex = 84
        Me.lbl会計年度.Text = "予算データ入力画面"
        Me.lbl会計年度.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(30, 537)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 22)
        Me.Label1.TabIndex = 85
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Blue
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(29, 537)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(229, 22)
        Me.Label2.TabIndex = 86
        Me.Label2.Text = "　　　合　　計"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl予算額計
        '
        Me.lbl予算額計.BackColor = System.Drawing.Color.Blue
        Me.lbl予算額計.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl予算額計.ForeColor = System.Drawing.Color.White
        Me.lbl予算額計.Location = New System.Drawing.Point(259, 537)
        Me.lbl予算額計.Name = "lbl予算額計"
        Me.lbl予算額計.Size = New System.Drawing.Size(129, 22)
        Me.lbl予算額計.TabIndex = 87
        Me.lbl予算額計.Text = "0"
        Me.lbl予算額計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl前年予算額計
        '
        Me.lbl前年予算額計.BackColor = System.Drawing.Color.Blue
        Me.lbl前年予算額計.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl前年予算額計.ForeColor = System.Drawing.Color.White
        Me.lbl前年予算額計.Location = New System.Drawing.Point(389, 537)
        Me.lbl前年予算額計.Name = "lbl前年予算額計"
        Me.lbl前年予算額計.Size = New System.Drawing.Size(129, 22)
        Me.lbl前年予算額計.TabIndex = 88
        Me.lbl前年予算額計.Text = "0"
        Me.lbl前年予算額計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl比較増減
        '
        Me.lbl比較増減.BackColor = System.Drawing.Color.Blue
        Me.lbl比較増減.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl比較増減.ForeColor = System.Drawing.Color.White
        Me.lbl比較増減.Location = New System.Drawing.Point(519, 537)
        Me.lbl比較増減.Name = "lbl比較増減"
        Me.lbl比較増減.Size = New System.Drawing.Size(129, 22)
        Me.lbl比較増減.TabIndex = 89
        Me.lbl比較増減.Text = "0"
        Me.lbl比較増減.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(649, 537)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(332, 22)
        Me.Label3.TabIndex = 90
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("ＭＳ 明朝", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(564, 605)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(416, 16)
        Me.Label4.TabIndex = 91
        Me.Label4.Text = "データ修正は、登録（Ｆ１２）を、押してください。"
        '
        'lbl収入計msg
        '
        Me.lbl収入計msg.BackColor = System.Drawing.Color.Red
        Me.lbl収入計msg.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl収入計msg.ForeColor = System.Drawing.Color.White
        Me.lbl収入計msg.Location = New System.Drawing.Point(649, 570)
        Me.lbl収入計msg.Name = "lbl収入計msg"
        Me.lbl収入計msg.Size = New System.Drawing.Size(332, 22)
        Me.lbl収入計msg.TabIndex = 97
        Me.lbl収入計msg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl収入計比較
        '
        Me.lbl収入計比較.BackColor = System.Drawing.Color.Red
        Me.lbl収入計比較.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl収入計比較.ForeColor = System.Drawing.Color.White
        Me.lbl収入計比較.Location = New System.Drawing.Point(519, 570)
        Me.lbl収入計比較.Name = "lbl収入計比較"
        Me.lbl収入計比較.Size = New System.Drawing.Size(129, 22)
        Me.lbl収入計比較.TabIndex = 96
        Me.lbl収入計比較.Text = "0"
        Me.lbl収入計比較.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl収入計前予
        '
        Me.lbl収入計前予.BackColor = System.Drawing.Color.Red
        Me.lbl収入計前予.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl収入計前予.ForeColor = System.Drawing.Color.White
        Me.lbl収入計前予.Location = New System.Drawing.Point(389, 570)
        Me.lbl収入計前予.Name = "lbl収入計前予"
        Me.lbl収入計前予.Size = New System.Drawing.Size(129, 22)
        Me.lbl収入計前予.TabIndex = 95
        Me.lbl収入計前予.Text = "0"
        Me.lbl収入計前予.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl収入計予算
        '
        Me.lbl収入計予算.BackColor = System.Drawing.Color.Red
        Me.lbl収入計予算.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl収入計予算.ForeColor = System.Drawing.Color.White
        Me.lbl収入計予算.Location = New System.Drawing.Point(259, 570)
        Me.lbl収入計予算.Name = "lbl収入計予算"
        Me.lbl収入計予算.Size = New System.Drawing.Size(129, 22)
        Me.lbl収入計予算.TabIndex = 94
        Me.lbl収入計予算.Text = "0"
        Me.lbl収入計予算.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl収入計タイトル
        '
        Me.lbl収入計タイトル.BackColor = System.Drawing.Color.Red
        Me.lbl収入計タイトル.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbl収入計タイトル.ForeColor = System.Drawing.Color.White
        Me.lbl収入計タイトル.Location = New System.Drawing.Point(29, 570)
        Me.lbl収入計タイトル.Name = "lbl収入計タイトル"
        Me.lbl収入計タイトル.Size = New System.Drawing.Size(229, 22)
        Me.lbl収入計タイトル.TabIndex = 93
        Me.lbl収入計タイトル.Text = "　　　（収入合計）"
        Me.lbl収入計タイトル.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DgvEx1
        '
        Me.DgvEx1.AllowUserToAddRows = False
        Me.DgvEx1.AllowUserToDeleteRows = False
        Me.DgvEx1.AllowUserToResizeColumns = False
        Me.DgvEx1.AllowUserToResizeRows = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DgvEx1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvEx1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gCD, Me.g節, Me.g予算額, Me.g前年度予算額, Me.g比較増減, Me.g備考})
        Me.DgvEx1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DgvEx1.Location = New System.Drawing.Point(29, 52)
        Me.DgvEx1.MultiSelect = False
        Me.DgvEx1.Name = "DgvEx1"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvEx1.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.DgvEx1.RowHeadersVisible = False
        DataGridViewCellStyle9.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DgvEx1.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DgvEx1.RowTemplate.Height = 21
        Me.DgvEx1.Size = New System.Drawing.Size(951, 482)
        Me.DgvEx1.TabIndex = 0
        '
        'gCD
        '
        Me.gCD.HeaderText = "CD"
        Me.gCD.MaxInputLength = 6
        Me.gCD.Name = "gCD"
        Me.gCD.ReadOnly = True
        Me.gCD.Width = 60
        '
        'g節
        '
        Me.g節.HeaderText = "費目名(節)"
        Me.g節.MaxInputLength = 16
        Me.g節.Name = "g節"
        Me.g節.ReadOnly = True
        Me.g節.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.g節.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g節.Width = 170
        '
        'g予算額
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N0"
        DataGridViewCellStyle10.NullValue = "0"
        Me.g予算額.DefaultCellStyle = DataGridViewCellStyle10
        Me.g予算額.HeaderText = "予算額"
        Me.g予算額.MaxInputLength = 12
        Me.g予算額.Name = "g予算額"
        Me.g予算額.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g予算額.Width = 130
        '
        'g前年度予算額
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = "0"
        Me.g前年度予算額.DefaultCellStyle = DataGridViewCellStyle11
        Me.g前年度予算額.HeaderText = "前年度予算額"
        Me.g前年度予算額.MaxInputLength = 12
        Me.g前年度予算額.Name = "g前年度予算額"
        Me.g前年度予算額.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g前年度予算額.Width = 130
        '
        'g比較増減
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        DataGridViewCellStyle12.NullValue = "0"
        Me.g比較増減.DefaultCellStyle = DataGridViewCellStyle12
        Me.g比較増減.HeaderText = "比較増減"
        Me.g比較増減.MaxInputLength = 12
        Me.g比較増減.Name = "g比較増減"
        Me.g比較増減.ReadOnly = True
        Me.g比較増減.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g比較増減.Width = 130
        '
        'g備考
        '
        Me.g備考.HeaderText = "備考"
        Me.g備考.MaxInputLength = 30
        Me.g備考.Name = "g備考"
        Me.g備考.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.g備考.Width = 300
        '
        'frmYosanInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 666)
        Me.Controls.Add(Me.lbl収入計msg)
        Me.Controls.Add(Me.lbl収入計比較)
        Me.Controls.Add(Me.lbl収入計前予)
        Me.Controls.Add(Me.lbl収入計予算)
        Me.Controls.Add(Me.lbl収入計タイトル)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl比較増減)
        Me.Controls.Add(Me.lbl前年予算額計)
        Me.Controls.Add(Me.lbl予算額計)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbl会計年度)
        Me.Controls.Add(Me.lbl画面タイトル)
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
        Me.MaximizeBox = False
        Me.Name = "frmYosanInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "予算入力"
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
    Friend WithEvents lbl画面タイトル As System.Windows.Forms.Label
    Friend WithEvents lbl会計年度 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lbl予算額計 As System.Windows.Forms.Label
    Friend WithEvents lbl前年予算額計 As System.Windows.Forms.Label
    Friend WithEvents lbl比較増減 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl収入計msg As System.Windows.Forms.Label
    Friend WithEvents lbl収入計比較 As System.Windows.Forms.Label
    Friend WithEvents lbl収入計前予 As System.Windows.Forms.Label
    Friend WithEvents lbl収入計予算 As System.Windows.Forms.Label
    Friend WithEvents lbl収入計タイトル As System.Windows.Forms.Label
    Friend WithEvents gCD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g節 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g予算額 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g前年度予算額 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g比較増減 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents g備考 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
