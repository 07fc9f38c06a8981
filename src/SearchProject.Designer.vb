<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchProject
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchProject))
        Me.group1 = New System.Windows.Forms.GroupBox()
        Me.StatusList1 = New System.Windows.Forms.ComboBox()
        Me.OwnerList1 = New System.Windows.Forms.ComboBox()
        Me.Keyword1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.End1 = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.CreateButton = New System.Windows.Forms.Button()
        Me.RefreshButton = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.コピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.保存ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.編集ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.選択ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.コピーToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.削除ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ganttcheck = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.group1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'group1
        '
        Me.group1.Controls.Add(Me.StatusList1)
        Me.group1.Controls.Add(Me.OwnerList1)
        Me.group1.Controls.Add(Me.Keyword1)
        Me.group1.Controls.Add(Me.TextBox2)
        Me.group1.Controls.Add(Me.End1)
        Me.group1.Controls.Add(Me.Label5)
        Me.group1.Controls.Add(Me.Label4)
        Me.group1.Controls.Add(Me.Label3)
        Me.group1.Controls.Add(Me.Label2)
        Me.group1.Controls.Add(Me.Label1)
        Me.group1.Location = New System.Drawing.Point(18, 32)
        Me.group1.Name = "group1"
        Me.group1.Size = New System.Drawing.Size(748, 133)
        Me.group1.TabIndex = 0
        Me.group1.TabStop = False
        Me.group1.Text = "検索"
        '
        'StatusList1
        '
        Me.StatusList1.FormattingEnabled = True
        Me.StatusList1.Location = New System.Drawing.Point(94, 71)
        Me.StatusList1.Name = "StatusList1"
        Me.StatusList1.Size = New System.Drawing.Size(121, 20)
        Me.StatusList1.TabIndex = 11
        '
        'OwnerList1
        '
        Me.OwnerList1.FormattingEnabled = True
        Me.OwnerList1.Location = New System.Drawing.Point(316, 71)
        Me.OwnerList1.Name = "OwnerList1"
        Me.OwnerList1.Size = New System.Drawing.Size(121, 20)
        Me.OwnerList1.TabIndex = 10
        '
        'Keyword1
        '
        Me.Keyword1.Location = New System.Drawing.Point(316, 33)
        Me.Keyword1.Name = "Keyword1"
        Me.Keyword1.Size = New System.Drawing.Size(279, 19)
        Me.Keyword1.TabIndex = 9
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(94, 37)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(59, 19)
        Me.TextBox2.TabIndex = 7
        '
        'End1
        '
        Me.End1.Location = New System.Drawing.Point(547, 72)
        Me.End1.Name = "End1"
        Me.End1.Size = New System.Drawing.Size(161, 19)
        Me.End1.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(461, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "完了予定日"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(240, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "オーナー"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "進捗"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(240, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "キーワード"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "レコード数"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(863, 175)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "表示形式"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(997, 171)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton2.TabIndex = 38
        Me.RadioButton2.Text = "月"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(937, 171)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(35, 16)
        Me.RadioButton1.TabIndex = 37
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "日"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'CreateButton
        '
        Me.CreateButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.CreateButton.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CreateButton.ForeColor = System.Drawing.SystemColors.Window
        Me.CreateButton.Location = New System.Drawing.Point(772, 32)
        Me.CreateButton.Name = "CreateButton"
        Me.CreateButton.Size = New System.Drawing.Size(264, 62)
        Me.CreateButton.TabIndex = 1
        Me.CreateButton.Text = "案件作成"
        Me.CreateButton.UseVisualStyleBackColor = False
        '
        'RefreshButton
        '
        Me.RefreshButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.RefreshButton.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RefreshButton.ForeColor = System.Drawing.SystemColors.Window
        Me.RefreshButton.Location = New System.Drawing.Point(772, 103)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(264, 62)
        Me.RefreshButton.TabIndex = 2
        Me.RefreshButton.Text = "再表示"
        Me.RefreshButton.UseVisualStyleBackColor = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column6, Me.Column10, Me.Column11, Me.Column13, Me.Column5, Me.Column9, Me.Column3})
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(18, 193)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.Size = New System.Drawing.Size(1018, 405)
        Me.DataGridView1.TabIndex = 3
        '
        'Column1
        '
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = "ID"
        Me.Column1.MinimumWidth = 2
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column1.Visible = False
        Me.Column1.Width = 2
        '
        'Column2
        '
        Me.Column2.Frozen = True
        Me.Column2.HeaderText = "分類"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 35
        '
        'Column6
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Column6.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column6.Frozen = True
        Me.Column6.HeaderText = "タイトル"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column6.Width = 200
        '
        'Column10
        '
        Me.Column10.Frozen = True
        Me.Column10.HeaderText = "進捗"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 55
        '
        'Column11
        '
        Me.Column11.Frozen = True
        Me.Column11.HeaderText = "オーナー"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column13
        '
        Me.Column13.Frozen = True
        Me.Column13.HeaderText = "開始日"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.Frozen = True
        Me.Column5.HeaderText = "完了日"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.Frozen = True
        Me.Column9.HeaderText = "詳細"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 200
        '
        'Column3
        '
        Me.Column3.Frozen = True
        Me.Column3.HeaderText = "添付"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 35
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.選択ToolStripMenuItem, Me.コピーToolStripMenuItem, Me.削除ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(137, 92)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.edit
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem2.Text = "変更"
        '
        '選択ToolStripMenuItem
        '
        Me.選択ToolStripMenuItem.Image = My.Resources.Resources.popup
        Me.選択ToolStripMenuItem.Name = "選択ToolStripMenuItem"
        Me.選択ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.選択ToolStripMenuItem.Text = "展開"
        '
        'コピーToolStripMenuItem
        '
        Me.コピーToolStripMenuItem.Image = My.Resources.Resources.copy2
        Me.コピーToolStripMenuItem.Name = "コピーToolStripMenuItem"
        Me.コピーToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.コピーToolStripMenuItem.Text = "コピー"
        '
        '削除ToolStripMenuItem
        '
        Me.削除ToolStripMenuItem.Image = My.Resources.Resources.trash
        Me.削除ToolStripMenuItem.Name = "削除ToolStripMenuItem"
        Me.削除ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.削除ToolStripMenuItem.Text = "ゴミ箱へ移動"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.編集ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1056, 24)
        Me.MenuStrip1.TabIndex = 31
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.保存ToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.ファイルToolStripMenuItem.Text = "ファイル"
        '
        '保存ToolStripMenuItem
        '
        Me.保存ToolStripMenuItem.Image = My.Resources.Resources.save
        Me.保存ToolStripMenuItem.Name = "保存ToolStripMenuItem"
        Me.保存ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.保存ToolStripMenuItem.Text = "データ出力"
        '
        '編集ToolStripMenuItem
        '
        Me.編集ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.選択ToolStripMenuItem1, Me.コピーToolStripMenuItem1, Me.削除ToolStripMenuItem1})
        Me.編集ToolStripMenuItem.Name = "編集ToolStripMenuItem"
        Me.編集ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.編集ToolStripMenuItem.Text = "編集"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.edit
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem1.Text = "変更"
        '
        '選択ToolStripMenuItem1
        '
        Me.選択ToolStripMenuItem1.Image = My.Resources.Resources.popup
        Me.選択ToolStripMenuItem1.Name = "選択ToolStripMenuItem1"
        Me.選択ToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.選択ToolStripMenuItem1.Text = "展開"
        '
        'コピーToolStripMenuItem1
        '
        Me.コピーToolStripMenuItem1.Image = My.Resources.Resources.copy2
        Me.コピーToolStripMenuItem1.Name = "コピーToolStripMenuItem1"
        Me.コピーToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.コピーToolStripMenuItem1.Text = "コピー"
        '
        '削除ToolStripMenuItem1
        '
        Me.削除ToolStripMenuItem1.Image = My.Resources.Resources.trash
        Me.削除ToolStripMenuItem1.Name = "削除ToolStripMenuItem1"
        Me.削除ToolStripMenuItem1.Size = New System.Drawing.Size(136, 22)
        Me.削除ToolStripMenuItem1.Text = "ゴミ箱へ移動"
        '
        'ganttcheck
        '
        Me.ganttcheck.AutoSize = True
        Me.ganttcheck.Location = New System.Drawing.Point(725, 174)
        Me.ganttcheck.Name = "ganttcheck"
        Me.ganttcheck.Size = New System.Drawing.Size(110, 16)
        Me.ganttcheck.TabIndex = 40
        Me.ganttcheck.Text = "ガントチャート表示"
        Me.ganttcheck.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.PictureBox1.Image = My.Resources.Resources.newproject
        Me.PictureBox1.Location = New System.Drawing.Point(791, 46)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.PictureBox2.Image = My.Resources.Resources.reload
        Me.PictureBox2.Location = New System.Drawing.Point(791, 116)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 30
        Me.PictureBox2.TabStop = False
        '
        'SearchProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1056, 610)
        Me.Controls.Add(Me.ganttcheck)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.CreateButton)
        Me.Controls.Add(Me.group1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "SearchProject"
        Me.Text = "案件検索"
        Me.group1.ResumeLayout(False)
        Me.group1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents group1 As GroupBox
    Friend WithEvents StatusList1 As ComboBox
    Friend WithEvents OwnerList1 As ComboBox
    Friend WithEvents Keyword1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents End1 As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents CreateButton As Button
    Friend WithEvents RefreshButton As Button
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 選択ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents コピーToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 削除ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ファイルToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 編集ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 選択ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents コピーToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents 削除ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents Label6 As Label
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents 保存ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column10 As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column13 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents ganttcheck As CheckBox
End Class
