<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGantt
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGantt))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StatusList1 = New System.Windows.Forms.ComboBox()
        Me.OwnerList1 = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.search = New System.Windows.Forms.Button()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ログ表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.レポート作成ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.編集ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.変更TopMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.新規TopMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.コピーTopMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.削除TopMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.変更MouseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.新規MouseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.コピーMouseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.削除MouseMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Keyword1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.End1 = New System.Windows.Forms.DateTimePicker()
        Me.ModifyBox = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ganttcheck = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column6, Me.Column7, Me.Column9, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column8, Me.Column10})
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(8, 159)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridView1.Size = New System.Drawing.Size(960, 501)
        Me.DataGridView1.TabIndex = 0
        '
        'Column6
        '
        Me.Column6.Frozen = True
        Me.Column6.HeaderText = "ID"
        Me.Column6.MinimumWidth = 2
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column6.Visible = False
        Me.Column6.Width = 80
        '
        'Column7
        '
        Me.Column7.Frozen = True
        Me.Column7.HeaderText = "上位ID"
        Me.Column7.MinimumWidth = 2
        Me.Column7.Name = "Column7"
        Me.Column7.Visible = False
        Me.Column7.Width = 80
        '
        'Column9
        '
        Me.Column9.Frozen = True
        Me.Column9.HeaderText = "分類"
        Me.Column9.Name = "Column9"
        Me.Column9.Width = 35
        '
        'Column1
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = "タイトル"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.Width = 250
        '
        'Column2
        '
        Me.Column2.Frozen = True
        Me.Column2.HeaderText = "進捗"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 55
        '
        'Column3
        '
        Me.Column3.Frozen = True
        Me.Column3.HeaderText = "オーナー"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.Frozen = True
        Me.Column4.HeaderText = "開始日"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.Frozen = True
        Me.Column5.HeaderText = "完了日"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.Frozen = True
        Me.Column8.HeaderText = "詳細"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 200
        '
        'Column10
        '
        Me.Column10.Frozen = True
        Me.Column10.HeaderText = "添付"
        Me.Column10.Name = "Column10"
        Me.Column10.Width = 35
        '
        'StatusList1
        '
        Me.StatusList1.FormattingEnabled = True
        Me.StatusList1.Location = New System.Drawing.Point(79, 69)
        Me.StatusList1.Name = "StatusList1"
        Me.StatusList1.Size = New System.Drawing.Size(121, 20)
        Me.StatusList1.TabIndex = 15
        '
        'OwnerList1
        '
        Me.OwnerList1.FormattingEnabled = True
        Me.OwnerList1.Location = New System.Drawing.Point(275, 69)
        Me.OwnerList1.Name = "OwnerList1"
        Me.OwnerList1.Size = New System.Drawing.Size(121, 20)
        Me.OwnerList1.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(225, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 12)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "オーナー"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "進捗"
        '
        'search
        '
        Me.search.BackColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.search.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.search.ForeColor = System.Drawing.SystemColors.Window
        Me.search.Location = New System.Drawing.Point(709, 33)
        Me.search.Name = "search"
        Me.search.Size = New System.Drawing.Size(264, 62)
        Me.search.TabIndex = 28
        Me.search.Text = "再表示"
        Me.search.UseVisualStyleBackColor = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(873, 135)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton1.TabIndex = 31
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "日"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(933, 135)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton2.TabIndex = 32
        Me.RadioButton2.Text = "月"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(799, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "表示形式"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.編集ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(991, 24)
        Me.MenuStrip1.TabIndex = 36
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.保存ToolStripMenuItem, Me.ToolStripSeparator1, Me.ログ表示ToolStripMenuItem, Me.レポート作成ToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.FileToolStripMenuItem.Text = "ファイル"
        '
        '保存ToolStripMenuItem
        '
        Me.保存ToolStripMenuItem.Image = My.Resources.Resources.save
        Me.保存ToolStripMenuItem.Name = "保存ToolStripMenuItem"
        Me.保存ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.保存ToolStripMenuItem.Text = "データ出力"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'ログ表示ToolStripMenuItem
        '
        Me.ログ表示ToolStripMenuItem.Image = My.Resources.Resources.log
        Me.ログ表示ToolStripMenuItem.Name = "ログ表示ToolStripMenuItem"
        Me.ログ表示ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ログ表示ToolStripMenuItem.Text = "ログ表示"
        '
        'レポート作成ToolStripMenuItem
        '
        Me.レポート作成ToolStripMenuItem.Image = My.Resources.Resources.report2
        Me.レポート作成ToolStripMenuItem.Name = "レポート作成ToolStripMenuItem"
        Me.レポート作成ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.レポート作成ToolStripMenuItem.Text = "レポート作成"
        '
        '編集ToolStripMenuItem
        '
        Me.編集ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.変更TopMenu, Me.新規TopMenu, Me.コピーTopMenu, Me.削除TopMenu})
        Me.編集ToolStripMenuItem.Name = "編集ToolStripMenuItem"
        Me.編集ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.編集ToolStripMenuItem.Text = "編集"
        '
        '変更TopMenu
        '
        Me.変更TopMenu.Image = My.Resources.Resources.edit
        Me.変更TopMenu.Name = "変更TopMenu"
        Me.変更TopMenu.Size = New System.Drawing.Size(153, 22)
        Me.変更TopMenu.Text = "変更"
        '
        '新規TopMenu
        '
        Me.新規TopMenu.Image = My.Resources.Resources.newproject
        Me.新規TopMenu.Name = "新規TopMenu"
        Me.新規TopMenu.Size = New System.Drawing.Size(153, 22)
        Me.新規TopMenu.Text = "下の階層を作成"
        '
        'コピーTopMenu
        '
        Me.コピーTopMenu.Image = My.Resources.Resources.copy2
        Me.コピーTopMenu.Name = "コピーTopMenu"
        Me.コピーTopMenu.Size = New System.Drawing.Size(153, 22)
        Me.コピーTopMenu.Text = "コピー"
        '
        '削除TopMenu
        '
        Me.削除TopMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.削除TopMenu.Image = My.Resources.Resources.trash
        Me.削除TopMenu.Name = "削除TopMenu"
        Me.削除TopMenu.Size = New System.Drawing.Size(153, 22)
        Me.削除TopMenu.Text = "ゴミ箱へ移動"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.変更MouseMenu, Me.新規MouseMenu, Me.コピーMouseMenu, Me.削除MouseMenu})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(154, 92)
        '
        '変更MouseMenu
        '
        Me.変更MouseMenu.Image = My.Resources.Resources.edit
        Me.変更MouseMenu.Name = "変更MouseMenu"
        Me.変更MouseMenu.Size = New System.Drawing.Size(153, 22)
        Me.変更MouseMenu.Text = "変更"
        '
        '新規MouseMenu
        '
        Me.新規MouseMenu.Image = My.Resources.Resources.newproject
        Me.新規MouseMenu.Name = "新規MouseMenu"
        Me.新規MouseMenu.Size = New System.Drawing.Size(153, 22)
        Me.新規MouseMenu.Text = "下の階層を作成"
        '
        'コピーMouseMenu
        '
        Me.コピーMouseMenu.Image = My.Resources.Resources.copy2
        Me.コピーMouseMenu.Name = "コピーMouseMenu"
        Me.コピーMouseMenu.Size = New System.Drawing.Size(153, 22)
        Me.コピーMouseMenu.Text = "コピー"
        '
        '削除MouseMenu
        '
        Me.削除MouseMenu.Image = My.Resources.Resources.trash
        Me.削除MouseMenu.Name = "削除MouseMenu"
        Me.削除MouseMenu.Size = New System.Drawing.Size(153, 22)
        Me.削除MouseMenu.Text = "ゴミ箱へ移動"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(428, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "完了予定日"
        '
        'Keyword1
        '
        Me.Keyword1.Location = New System.Drawing.Point(275, 26)
        Me.Keyword1.Name = "Keyword1"
        Me.Keyword1.Size = New System.Drawing.Size(279, 19)
        Me.Keyword1.TabIndex = 42
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(79, 26)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(59, 19)
        Me.TextBox2.TabIndex = 41
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "キーワード"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "レコード数"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.End1)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Keyword1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.StatusList1)
        Me.GroupBox1.Controls.Add(Me.OwnerList1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(690, 102)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索"
        '
        'End1
        '
        Me.End1.Location = New System.Drawing.Point(515, 70)
        Me.End1.Name = "End1"
        Me.End1.Size = New System.Drawing.Size(155, 19)
        Me.End1.TabIndex = 43
        '
        'ModifyBox
        '
        Me.ModifyBox.ForeColor = System.Drawing.Color.Red
        Me.ModifyBox.FormattingEnabled = True
        Me.ModifyBox.Location = New System.Drawing.Point(863, 102)
        Me.ModifyBox.Name = "ModifyBox"
        Me.ModifyBox.Size = New System.Drawing.Size(65, 20)
        Me.ModifyBox.TabIndex = 45
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(828, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 12)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "更新"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(934, 107)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "以内"
        '
        'ganttcheck
        '
        Me.ganttcheck.AutoSize = True
        Me.ganttcheck.Location = New System.Drawing.Point(650, 137)
        Me.ganttcheck.Name = "ganttcheck"
        Me.ganttcheck.Size = New System.Drawing.Size(110, 16)
        Me.ganttcheck.TabIndex = 44
        Me.ganttcheck.Text = "ガントチャート表示"
        Me.ganttcheck.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.PictureBox1.Image = My.Resources.Resources.reload
        Me.PictureBox1.Location = New System.Drawing.Point(728, 45)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 29
        Me.PictureBox1.TabStop = False
        '
        'FormGantt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(991, 670)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ganttcheck)
        Me.Controls.Add(Me.ModifyBox)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.search)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormGantt"
        Me.Text = "案件詳細"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents StatusList1 As System.Windows.Forms.ComboBox
    Friend WithEvents OwnerList1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents search As System.Windows.Forms.Button
    Friend WithEvents BindingSource1 As BindingSource
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 編集ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 変更TopMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新規TopMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コピーTopMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除TopMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 変更MouseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新規MouseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コピーMouseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除MouseMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Keyword1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents End1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ログ表示ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents レポート作成ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ModifyBox As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents ganttcheck As CheckBox
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
End Class
