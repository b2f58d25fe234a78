<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class csv_read
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Lblinfo = New System.Windows.Forms.Label()
        Me.dataGridView2 = New System.Windows.Forms.DataGridView()
        Me.dataGridView1 = New System.Windows.Forms.DataGridView()
        Me.btClose = New System.Windows.Forms.Button()
        Me.toolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.toolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.btAddAll = New System.Windows.Forms.Button()
        Me.フォント設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.オプションToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.タブ区切りToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.カンマ区切りToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dataGridView3 = New System.Windows.Forms.DataGridView()
        Me.フィールド名toolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ファイルを開くOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fairuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btcsvfile = New System.Windows.Forms.Button()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.btalldelete = New System.Windows.Forms.Button()
        Me.bt_reg = New System.Windows.Forms.Button()
        Me.btdelete = New System.Windows.Forms.Button()
        Me.btadd = New System.Windows.Forms.Button()
        Me.button1 = New System.Windows.Forms.Button()
        Me.menuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.CSV読込設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbcsvfilename = New System.Windows.Forms.TextBox()
        CType(Me.dataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statusStrip1.SuspendLayout()
        CType(Me.dataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lblinfo
        '
        Me.Lblinfo.BackColor = System.Drawing.Color.White
        Me.Lblinfo.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Lblinfo.Location = New System.Drawing.Point(504, 31)
        Me.Lblinfo.Name = "Lblinfo"
        Me.Lblinfo.Size = New System.Drawing.Size(336, 19)
        Me.Lblinfo.TabIndex = 35
        Me.Lblinfo.Text = "※"
        Me.Lblinfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dataGridView2
        '
        Me.dataGridView2.AllowUserToAddRows = False
        Me.dataGridView2.AllowUserToDeleteRows = False
        Me.dataGridView2.AllowUserToResizeColumns = False
        Me.dataGridView2.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Gainsboro
        Me.dataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dataGridView2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dataGridView2.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dataGridView2.CausesValidation = False
        Me.dataGridView2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.dataGridView2.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dataGridView2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView2.ColumnHeadersVisible = False
        Me.dataGridView2.Location = New System.Drawing.Point(258, 80)
        Me.dataGridView2.MultiSelect = False
        Me.dataGridView2.Name = "dataGridView2"
        Me.dataGridView2.ReadOnly = True
        Me.dataGridView2.RowHeadersVisible = False
        Me.dataGridView2.RowTemplate.Height = 21
        Me.dataGridView2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView2.Size = New System.Drawing.Size(240, 453)
        Me.dataGridView2.StandardTab = True
        Me.dataGridView2.TabIndex = 21
        '
        'dataGridView1
        '
        Me.dataGridView1.AllowUserToAddRows = False
        Me.dataGridView1.AllowUserToDeleteRows = False
        Me.dataGridView1.AllowUserToResizeColumns = False
        Me.dataGridView1.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Gainsboro
        Me.dataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dataGridView1.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dataGridView1.CausesValidation = False
        Me.dataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.dataGridView1.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView1.ColumnHeadersVisible = False
        Me.dataGridView1.Location = New System.Drawing.Point(12, 80)
        Me.dataGridView1.MultiSelect = False
        Me.dataGridView1.Name = "dataGridView1"
        Me.dataGridView1.ReadOnly = True
        Me.dataGridView1.RowHeadersVisible = False
        Me.dataGridView1.RowTemplate.Height = 21
        Me.dataGridView1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView1.Size = New System.Drawing.Size(240, 453)
        Me.dataGridView1.StandardTab = True
        Me.dataGridView1.TabIndex = 19
        '
        'btClose
        '
        Me.btClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btClose.Location = New System.Drawing.Point(747, 540)
        Me.btClose.Name = "btClose"
        Me.btClose.Size = New System.Drawing.Size(94, 39)
        Me.btClose.TabIndex = 32
        Me.btClose.Text = "キャンセル"
        Me.btClose.UseVisualStyleBackColor = True
        '
        'toolStripStatusLabel5
        '
        Me.toolStripStatusLabel5.AutoSize = False
        Me.toolStripStatusLabel5.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.toolStripStatusLabel5.Name = "toolStripStatusLabel5"
        Me.toolStripStatusLabel5.Size = New System.Drawing.Size(200, 19)
        '
        'toolStripStatusLabel4
        '
        Me.toolStripStatusLabel4.AutoSize = False
        Me.toolStripStatusLabel4.BackColor = System.Drawing.SystemColors.ControlDark
        Me.toolStripStatusLabel4.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.toolStripStatusLabel4.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.toolStripStatusLabel4.ForeColor = System.Drawing.SystemColors.Info
        Me.toolStripStatusLabel4.Name = "toolStripStatusLabel4"
        Me.toolStripStatusLabel4.Size = New System.Drawing.Size(120, 19)
        Me.toolStripStatusLabel4.Text = "CSV情報"
        '
        'toolStripStatusLabel3
        '
        Me.toolStripStatusLabel3.AutoSize = False
        Me.toolStripStatusLabel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.toolStripStatusLabel3.Name = "toolStripStatusLabel3"
        Me.toolStripStatusLabel3.Size = New System.Drawing.Size(200, 19)
        '
        'toolStripStatusLabel2
        '
        Me.toolStripStatusLabel2.AutoSize = False
        Me.toolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.toolStripStatusLabel2.Name = "toolStripStatusLabel2"
        Me.toolStripStatusLabel2.Size = New System.Drawing.Size(150, 19)
        '
        'toolStripStatusLabel1
        '
        Me.toolStripStatusLabel1.AutoSize = False
        Me.toolStripStatusLabel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.toolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.toolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.toolStripStatusLabel1.Font = New System.Drawing.Font("Yu Gothic UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.toolStripStatusLabel1.ForeColor = System.Drawing.SystemColors.Info
        Me.toolStripStatusLabel1.Name = "toolStripStatusLabel1"
        Me.toolStripStatusLabel1.Size = New System.Drawing.Size(120, 19)
        Me.toolStripStatusLabel1.Text = "CSV読込設定"
        '
        'statusStrip1
        '
        Me.statusStrip1.Font = New System.Drawing.Font("Yu Gothic UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripStatusLabel1, Me.toolStripStatusLabel2, Me.toolStripStatusLabel3, Me.toolStripStatusLabel4, Me.toolStripStatusLabel5})
        Me.statusStrip1.Location = New System.Drawing.Point(0, 587)
        Me.statusStrip1.Name = "statusStrip1"
        Me.statusStrip1.Size = New System.Drawing.Size(852, 24)
        Me.statusStrip1.TabIndex = 33
        Me.statusStrip1.Text = "statusStrip1"
        '
        'btAddAll
        '
        Me.btAddAll.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btAddAll.Location = New System.Drawing.Point(504, 230)
        Me.btAddAll.Name = "btAddAll"
        Me.btAddAll.Size = New System.Drawing.Size(40, 68)
        Me.btAddAll.TabIndex = 24
        Me.btAddAll.Text = ">>"
        Me.btAddAll.UseVisualStyleBackColor = True
        '
        'フォント設定ToolStripMenuItem
        '
        Me.フォント設定ToolStripMenuItem.Name = "フォント設定ToolStripMenuItem"
        Me.フォント設定ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.フォント設定ToolStripMenuItem.Text = "フォント"
        '
        'オプションToolStripMenuItem
        '
        Me.オプションToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.フォント設定ToolStripMenuItem})
        Me.オプションToolStripMenuItem.Name = "オプションToolStripMenuItem"
        Me.オプションToolStripMenuItem.Size = New System.Drawing.Size(114, 21)
        Me.オプションToolStripMenuItem.Text = "リストボックス表示"
        '
        'タブ区切りToolStripMenuItem
        '
        Me.タブ区切りToolStripMenuItem.Name = "タブ区切りToolStripMenuItem"
        Me.タブ区切りToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.タブ区切りToolStripMenuItem.Text = "タブ区切り"
        '
        'カンマ区切りToolStripMenuItem
        '
        Me.カンマ区切りToolStripMenuItem.Checked = True
        Me.カンマ区切りToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.カンマ区切りToolStripMenuItem.Name = "カンマ区切りToolStripMenuItem"
        Me.カンマ区切りToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.カンマ区切りToolStripMenuItem.Text = "カンマ区切り"
        '
        'dataGridView3
        '
        Me.dataGridView3.AllowUserToAddRows = False
        Me.dataGridView3.AllowUserToDeleteRows = False
        Me.dataGridView3.AllowUserToResizeColumns = False
        Me.dataGridView3.AllowUserToResizeRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Gainsboro
        Me.dataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dataGridView3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.dataGridView3.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dataGridView3.CausesValidation = False
        Me.dataGridView3.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleVertical
        Me.dataGridView3.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dataGridView3.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dataGridView3.ColumnHeadersVisible = False
        Me.dataGridView3.Location = New System.Drawing.Point(550, 80)
        Me.dataGridView3.Name = "dataGridView3"
        Me.dataGridView3.ReadOnly = True
        Me.dataGridView3.RowHeadersVisible = False
        Me.dataGridView3.RowTemplate.Height = 21
        Me.dataGridView3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.dataGridView3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dataGridView3.Size = New System.Drawing.Size(290, 453)
        Me.dataGridView3.StandardTab = True
        Me.dataGridView3.TabIndex = 27
        '
        'フィールド名toolStripMenuItem
        '
        Me.フィールド名toolStripMenuItem.Checked = True
        Me.フィールド名toolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.フィールド名toolStripMenuItem.Name = "フィールド名toolStripMenuItem"
        Me.フィールド名toolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.フィールド名toolStripMenuItem.Text = "1行目は列名"
        '
        'toolStripMenuItem1
        '
        Me.toolStripMenuItem1.Name = "toolStripMenuItem1"
        Me.toolStripMenuItem1.Size = New System.Drawing.Size(180, 22)
        Me.toolStripMenuItem1.Text = "閉じる(&Q)"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(177, 6)
        '
        'ファイルを開くOToolStripMenuItem
        '
        Me.ファイルを開くOToolStripMenuItem.Name = "ファイルを開くOToolStripMenuItem"
        Me.ファイルを開くOToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ファイルを開くOToolStripMenuItem.Text = "ファイルを開く(&O)"
        '
        'fairuToolStripMenuItem
        '
        Me.fairuToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルを開くOToolStripMenuItem, Me.toolStripSeparator1, Me.toolStripMenuItem1})
        Me.fairuToolStripMenuItem.Font = New System.Drawing.Font("Yu Gothic UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.fairuToolStripMenuItem.Name = "fairuToolStripMenuItem"
        Me.fairuToolStripMenuItem.Size = New System.Drawing.Size(71, 21)
        Me.fairuToolStripMenuItem.Text = "ファイル(&F)"
        '
        'btcsvfile
        '
        Me.btcsvfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btcsvfile.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btcsvfile.Location = New System.Drawing.Point(337, 540)
        Me.btcsvfile.Name = "btcsvfile"
        Me.btcsvfile.Size = New System.Drawing.Size(199, 39)
        Me.btcsvfile.TabIndex = 30
        Me.btcsvfile.Text = "CSVファイルの確認"
        Me.btcsvfile.UseVisualStyleBackColor = True
        '
        'label3
        '
        Me.label3.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label3.Location = New System.Drawing.Point(550, 53)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(290, 25)
        Me.label3.TabIndex = 26
        Me.label3.Text = "テーブルCSV対応表(テーブル：CSV)"
        Me.label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label2
        '
        Me.label2.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label2.Location = New System.Drawing.Point(258, 53)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(240, 25)
        Me.label2.TabIndex = 20
        Me.label2.Text = "CSV列名"
        Me.label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.SystemColors.InactiveCaption
        Me.label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.label1.Location = New System.Drawing.Point(12, 53)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(240, 25)
        Me.label1.TabIndex = 18
        Me.label1.Text = "テーブル列名"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btalldelete
        '
        Me.btalldelete.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btalldelete.Location = New System.Drawing.Point(504, 304)
        Me.btalldelete.Name = "btalldelete"
        Me.btalldelete.Size = New System.Drawing.Size(40, 68)
        Me.btalldelete.TabIndex = 25
        Me.btalldelete.Text = "<<"
        Me.btalldelete.UseVisualStyleBackColor = True
        '
        'bt_reg
        '
        Me.bt_reg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bt_reg.Location = New System.Drawing.Point(542, 540)
        Me.bt_reg.Name = "bt_reg"
        Me.bt_reg.Size = New System.Drawing.Size(199, 39)
        Me.bt_reg.TabIndex = 31
        Me.bt_reg.Text = "登録・確認"
        Me.bt_reg.UseVisualStyleBackColor = True
        '
        'btdelete
        '
        Me.btdelete.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btdelete.Location = New System.Drawing.Point(504, 156)
        Me.btdelete.Name = "btdelete"
        Me.btdelete.Size = New System.Drawing.Size(40, 68)
        Me.btdelete.TabIndex = 23
        Me.btdelete.Text = "<"
        Me.btdelete.UseVisualStyleBackColor = True
        '
        'btadd
        '
        Me.btadd.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btadd.Location = New System.Drawing.Point(504, 82)
        Me.btadd.Name = "btadd"
        Me.btadd.Size = New System.Drawing.Size(40, 68)
        Me.btadd.TabIndex = 22
        Me.btadd.Text = ">"
        Me.btadd.UseVisualStyleBackColor = True
        '
        'button1
        '
        Me.button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.button1.Location = New System.Drawing.Point(132, 540)
        Me.button1.Name = "button1"
        Me.button1.Size = New System.Drawing.Size(199, 39)
        Me.button1.TabIndex = 29
        Me.button1.Text = "CSVファイルを開く"
        Me.button1.UseVisualStyleBackColor = True
        '
        'menuStrip1
        '
        Me.menuStrip1.Font = New System.Drawing.Font("Yu Gothic UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.fairuToolStripMenuItem, Me.CSV読込設定ToolStripMenuItem, Me.オプションToolStripMenuItem})
        Me.menuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.menuStrip1.Name = "menuStrip1"
        Me.menuStrip1.Size = New System.Drawing.Size(852, 25)
        Me.menuStrip1.TabIndex = 34
        Me.menuStrip1.Text = "menuStrip1"
        '
        'CSV読込設定ToolStripMenuItem
        '
        Me.CSV読込設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.フィールド名toolStripMenuItem, Me.カンマ区切りToolStripMenuItem, Me.タブ区切りToolStripMenuItem})
        Me.CSV読込設定ToolStripMenuItem.Name = "CSV読込設定ToolStripMenuItem"
        Me.CSV読込設定ToolStripMenuItem.Size = New System.Drawing.Size(95, 21)
        Me.CSV読込設定ToolStripMenuItem.Text = "CSV読込設定"
        '
        'tbcsvfilename
        '
        Me.tbcsvfilename.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.tbcsvfilename.Location = New System.Drawing.Point(33, 549)
        Me.tbcsvfilename.Name = "tbcsvfilename"
        Me.tbcsvfilename.Size = New System.Drawing.Size(224, 19)
        Me.tbcsvfilename.TabIndex = 28
        Me.tbcsvfilename.Visible = False
        '
        'csv_read
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(852, 611)
        Me.Controls.Add(Me.Lblinfo)
        Me.Controls.Add(Me.dataGridView2)
        Me.Controls.Add(Me.dataGridView1)
        Me.Controls.Add(Me.btClose)
        Me.Controls.Add(Me.statusStrip1)
        Me.Controls.Add(Me.btAddAll)
        Me.Controls.Add(Me.dataGridView3)
        Me.Controls.Add(Me.btcsvfile)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.btalldelete)
        Me.Controls.Add(Me.bt_reg)
        Me.Controls.Add(Me.btdelete)
        Me.Controls.Add(Me.btadd)
        Me.Controls.Add(Me.button1)
        Me.Controls.Add(Me.menuStrip1)
        Me.Controls.Add(Me.tbcsvfilename)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "csv_read"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CSVファイル読込み"
        CType(Me.dataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statusStrip1.ResumeLayout(False)
        Me.statusStrip1.PerformLayout()
        CType(Me.dataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menuStrip1.ResumeLayout(False)
        Me.menuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Lblinfo As System.Windows.Forms.Label
    Private WithEvents dataGridView2 As System.Windows.Forms.DataGridView
    Private WithEvents dataGridView1 As System.Windows.Forms.DataGridView
    Private WithEvents btClose As System.Windows.Forms.Button
    Private WithEvents toolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents toolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents toolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents toolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents toolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents statusStrip1 As System.Windows.Forms.StatusStrip
    Private WithEvents btAddAll As System.Windows.Forms.Button
    Private WithEvents フォント設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents オプションToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents タブ区切りToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents カンマ区切りToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents dataGridView3 As System.Windows.Forms.DataGridView
    Private WithEvents フィールド名toolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ファイルを開くOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents fairuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents btcsvfile As System.Windows.Forms.Button
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents btalldelete As System.Windows.Forms.Button
    Private WithEvents bt_reg As System.Windows.Forms.Button
    Private WithEvents btdelete As System.Windows.Forms.Button
    Private WithEvents btadd As System.Windows.Forms.Button
    Private WithEvents button1 As System.Windows.Forms.Button
    Private WithEvents menuStrip1 As System.Windows.Forms.MenuStrip
    Private WithEvents CSV読込設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tbcsvfilename As System.Windows.Forms.TextBox
End Class
