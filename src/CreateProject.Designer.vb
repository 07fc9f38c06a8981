<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CreateProject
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CreateProject))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.StartDate = New System.Windows.Forms.DateTimePicker()
        Me.EndDate = New System.Windows.Forms.DateTimePicker()
        Me.detail = New System.Windows.Forms.TextBox()
        Me.directory = New System.Windows.Forms.Label()
        Me.StatusList = New System.Windows.Forms.ComboBox()
        Me.OwnerList = New System.Windows.Forms.ComboBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.MailButton = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CurrentFolder = New System.Windows.Forms.TextBox()
        Me.CurrentFile = New System.Windows.Forms.TextBox()
        Me.ProjectText = New System.Windows.Forms.TextBox()
        Me.ProjectLabel = New System.Windows.Forms.Label()
        Me.TaskText = New System.Windows.Forms.TextBox()
        Me.TaskLabel = New System.Windows.Forms.Label()
        Me.ActionText = New System.Windows.Forms.TextBox()
        Me.ActionLabel = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(52, 156)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "進捗"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(284, 156)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(44, 12)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "オーナー"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(52, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "開始日"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(284, 193)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 12)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "完了日"
        '
        'StartDate
        '
        Me.StartDate.Location = New System.Drawing.Point(112, 186)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.Size = New System.Drawing.Size(120, 19)
        Me.StartDate.TabIndex = 10
        '
        'EndDate
        '
        Me.EndDate.Location = New System.Drawing.Point(343, 188)
        Me.EndDate.Name = "EndDate"
        Me.EndDate.Size = New System.Drawing.Size(120, 19)
        Me.EndDate.TabIndex = 11
        '
        'detail
        '
        Me.detail.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.detail.Location = New System.Drawing.Point(6, 6)
        Me.detail.Multiline = True
        Me.detail.Name = "detail"
        Me.detail.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.detail.Size = New System.Drawing.Size(797, 248)
        Me.detail.TabIndex = 13
        Me.detail.WordWrap = False
        '
        'directory
        '
        Me.directory.AutoSize = True
        Me.directory.Location = New System.Drawing.Point(21, 12)
        Me.directory.Name = "directory"
        Me.directory.Size = New System.Drawing.Size(78, 12)
        Me.directory.TabIndex = 14
        Me.directory.Text = "データフォルダー"
        '
        'StatusList
        '
        Me.StatusList.FormattingEnabled = True
        Me.StatusList.Location = New System.Drawing.Point(112, 148)
        Me.StatusList.Name = "StatusList"
        Me.StatusList.Size = New System.Drawing.Size(121, 20)
        Me.StatusList.TabIndex = 15
        '
        'OwnerList
        '
        Me.OwnerList.FormattingEnabled = True
        Me.OwnerList.Location = New System.Drawing.Point(342, 148)
        Me.OwnerList.Name = "OwnerList"
        Me.OwnerList.Size = New System.Drawing.Size(121, 20)
        Me.OwnerList.TabIndex = 16
        '
        'SaveButton
        '
        Me.SaveButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.SaveButton.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SaveButton.ForeColor = System.Drawing.Color.White
        Me.SaveButton.Location = New System.Drawing.Point(554, 12)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(264, 56)
        Me.SaveButton.TabIndex = 17
        Me.SaveButton.Text = "保存"
        Me.SaveButton.UseVisualStyleBackColor = False
        '
        'MailButton
        '
        Me.MailButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.MailButton.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MailButton.ForeColor = System.Drawing.Color.White
        Me.MailButton.Location = New System.Drawing.Point(554, 136)
        Me.MailButton.Name = "MailButton"
        Me.MailButton.Size = New System.Drawing.Size(264, 54)
        Me.MailButton.TabIndex = 18
        Me.MailButton.Text = "メール"
        Me.MailButton.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 235)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 12)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "編集中ファイル"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(554, 75)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(264, 56)
        Me.Button1.TabIndex = 25
        Me.Button1.Text = "添付ファイル"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(12, 255)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(817, 286)
        Me.TabControl1.TabIndex = 27
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.detail)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(809, 260)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "詳細"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(554, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "作成日"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(554, 239)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "更新日"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(622, 205)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(11, 12)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "..."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(622, 238)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(11, 12)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "..."
        '
        'CurrentFolder
        '
        Me.CurrentFolder.Location = New System.Drawing.Point(112, 9)
        Me.CurrentFolder.Name = "CurrentFolder"
        Me.CurrentFolder.ReadOnly = True
        Me.CurrentFolder.Size = New System.Drawing.Size(414, 19)
        Me.CurrentFolder.TabIndex = 32
        '
        'CurrentFile
        '
        Me.CurrentFile.Location = New System.Drawing.Point(103, 232)
        Me.CurrentFile.Name = "CurrentFile"
        Me.CurrentFile.ReadOnly = True
        Me.CurrentFile.Size = New System.Drawing.Size(423, 19)
        Me.CurrentFile.TabIndex = 33
        '
        'ProjectText
        '
        Me.ProjectText.Location = New System.Drawing.Point(112, 40)
        Me.ProjectText.Name = "ProjectText"
        Me.ProjectText.ReadOnly = True
        Me.ProjectText.Size = New System.Drawing.Size(414, 19)
        Me.ProjectText.TabIndex = 35
        '
        'ProjectLabel
        '
        Me.ProjectLabel.AutoSize = True
        Me.ProjectLabel.Location = New System.Drawing.Point(53, 43)
        Me.ProjectLabel.Name = "ProjectLabel"
        Me.ProjectLabel.Size = New System.Drawing.Size(41, 12)
        Me.ProjectLabel.TabIndex = 34
        Me.ProjectLabel.Text = "大分類"
        '
        'TaskText
        '
        Me.TaskText.Location = New System.Drawing.Point(112, 75)
        Me.TaskText.Name = "TaskText"
        Me.TaskText.ReadOnly = True
        Me.TaskText.Size = New System.Drawing.Size(414, 19)
        Me.TaskText.TabIndex = 37
        '
        'TaskLabel
        '
        Me.TaskLabel.AutoSize = True
        Me.TaskLabel.Location = New System.Drawing.Point(52, 82)
        Me.TaskLabel.Name = "TaskLabel"
        Me.TaskLabel.Size = New System.Drawing.Size(41, 12)
        Me.TaskLabel.TabIndex = 36
        Me.TaskLabel.Text = "中分類"
        '
        'ActionText
        '
        Me.ActionText.Location = New System.Drawing.Point(112, 112)
        Me.ActionText.Name = "ActionText"
        Me.ActionText.ReadOnly = True
        Me.ActionText.Size = New System.Drawing.Size(414, 19)
        Me.ActionText.TabIndex = 39
        '
        'ActionLabel
        '
        Me.ActionLabel.AutoSize = True
        Me.ActionLabel.Location = New System.Drawing.Point(52, 118)
        Me.ActionLabel.Name = "ActionLabel"
        Me.ActionLabel.Size = New System.Drawing.Size(41, 12)
        Me.ActionLabel.TabIndex = 38
        Me.ActionLabel.Text = "小分類"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.PictureBox3.Image = My.Resources.Resources.clip
        Me.PictureBox3.Location = New System.Drawing.Point(565, 83)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 26
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(94, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(186, Byte), Integer))
        Me.PictureBox2.Image = My.Resources.Resources.mail
        Me.PictureBox2.Location = New System.Drawing.Point(566, 144)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 24
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.PictureBox1.Image = My.Resources.Resources.save
        Me.PictureBox1.Location = New System.Drawing.Point(566, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(169, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(775, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 24)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "0"
        '
        'CreateProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(841, 553)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ActionText)
        Me.Controls.Add(Me.ActionLabel)
        Me.Controls.Add(Me.TaskText)
        Me.Controls.Add(Me.TaskLabel)
        Me.Controls.Add(Me.ProjectText)
        Me.Controls.Add(Me.ProjectLabel)
        Me.Controls.Add(Me.CurrentFile)
        Me.Controls.Add(Me.CurrentFolder)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.MailButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.OwnerList)
        Me.Controls.Add(Me.StatusList)
        Me.Controls.Add(Me.directory)
        Me.Controls.Add(Me.EndDate)
        Me.Controls.Add(Me.StartDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CreateProject"
        Me.Text = "新規プロジェクト"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents StartDate As DateTimePicker
    Friend WithEvents EndDate As DateTimePicker
    Friend WithEvents detail As TextBox
    Friend WithEvents directory As Label
    Friend WithEvents StatusList As ComboBox
    Friend WithEvents OwnerList As ComboBox
    Friend WithEvents SaveButton As Button
    Friend WithEvents MailButton As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Button1 As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Label2 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents CurrentFolder As TextBox
    Friend WithEvents CurrentFile As TextBox
    Friend WithEvents ProjectText As TextBox
    Friend WithEvents ProjectLabel As Label
    Friend WithEvents TaskText As TextBox
    Friend WithEvents TaskLabel As Label
    Friend WithEvents ActionText As TextBox
    Friend WithEvents ActionLabel As Label
    Friend WithEvents Label1 As Label
End Class
