<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.フォルダを開くToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.optionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.closeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョンToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.フォルダ名を最新の情報に更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.always_ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Button_save = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox_drive = New System.Windows.Forms.TextBox()
        Me.TextBox_dir = New System.Windows.Forms.TextBox()
        Me.Button_minimum = New System.Windows.Forms.Button()
        Me.TextBox_appPath = New System.Windows.Forms.TextBox()
        Me.CheckBox_x3 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox_time = New System.Windows.Forms.TextBox()
        Me.Label_time = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_edit = New System.Windows.Forms.Button()
        Me.Button_cancel01 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TreeView1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TreeView1.Location = New System.Drawing.Point(12, 50)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(214, 564)
        Me.TreeView1.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.HelpToolStripMenuItem, Me.表示ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1181, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.フォルダを開くToolStripMenuItem, Me.optionToolStripMenuItem, Me.closeToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.ファイルToolStripMenuItem.Text = "ファイル"
        '
        'フォルダを開くToolStripMenuItem
        '
        Me.フォルダを開くToolStripMenuItem.Name = "フォルダを開くToolStripMenuItem"
        Me.フォルダを開くToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.フォルダを開くToolStripMenuItem.Text = "エクスプローラでフォルダを開く"
        '
        'optionToolStripMenuItem
        '
        Me.optionToolStripMenuItem.Name = "optionToolStripMenuItem"
        Me.optionToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.optionToolStripMenuItem.Text = "オプション"
        '
        'closeToolStripMenuItem
        '
        Me.closeToolStripMenuItem.Name = "closeToolStripMenuItem"
        Me.closeToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.closeToolStripMenuItem.Text = "終了"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バージョンToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.HelpToolStripMenuItem.Text = "ヘルプ"
        '
        'バージョンToolStripMenuItem
        '
        Me.バージョンToolStripMenuItem.Name = "バージョンToolStripMenuItem"
        Me.バージョンToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.バージョンToolStripMenuItem.Text = "バージョン"
        '
        '表示ToolStripMenuItem
        '
        Me.表示ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.フォルダ名を最新の情報に更新ToolStripMenuItem, Me.always_ToolStripMenuItem})
        Me.表示ToolStripMenuItem.Name = "表示ToolStripMenuItem"
        Me.表示ToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.表示ToolStripMenuItem.Text = "表示"
        '
        'フォルダ名を最新の情報に更新ToolStripMenuItem
        '
        Me.フォルダ名を最新の情報に更新ToolStripMenuItem.Name = "フォルダ名を最新の情報に更新ToolStripMenuItem"
        Me.フォルダ名を最新の情報に更新ToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.フォルダ名を最新の情報に更新ToolStripMenuItem.Text = "フォルダ名を最新の情報に更新"
        '
        'always_ToolStripMenuItem
        '
        Me.always_ToolStripMenuItem.CheckOnClick = True
        Me.always_ToolStripMenuItem.Name = "always_ToolStripMenuItem"
        Me.always_ToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.always_ToolStripMenuItem.Text = "常に最前面に表示"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ListView1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(232, 50)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(251, 564)
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.List
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.RichTextBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(489, 50)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(680, 564)
        Me.RichTextBox1.TabIndex = 5
        Me.RichTextBox1.Text = ""
        '
        'Button_save
        '
        Me.Button_save.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button_save.Location = New System.Drawing.Point(21, 13)
        Me.Button_save.Name = "Button_save"
        Me.Button_save.Size = New System.Drawing.Size(99, 35)
        Me.Button_save.TabIndex = 6
        Me.Button_save.Text = "保存"
        Me.Button_save.UseVisualStyleBackColor = True
        Me.Button_save.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1070, 698)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(98, 29)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "終了"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.Silver
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(12, 32)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(214, 19)
        Me.TextBox1.TabIndex = 10
        Me.TextBox1.Text = "　フォルダ名"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.Silver
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(232, 33)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(251, 19)
        Me.TextBox2.TabIndex = 11
        Me.TextBox2.Text = "　ファイル名"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.Silver
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(489, 33)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(680, 19)
        Me.TextBox3.TabIndex = 12
        Me.TextBox3.Text = "　内容"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(6, 18)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(214, 23)
        Me.TextBox4.TabIndex = 13
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(226, 18)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(251, 23)
        Me.TextBox5.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 568)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 12)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "文字コード："
        Me.Label1.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(85, 565)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(384, 19)
        Me.TextBox6.TabIndex = 17
        Me.TextBox6.Visible = False
        '
        'TextBox_drive
        '
        Me.TextBox_drive.Location = New System.Drawing.Point(22, 453)
        Me.TextBox_drive.Name = "TextBox_drive"
        Me.TextBox_drive.Size = New System.Drawing.Size(224, 19)
        Me.TextBox_drive.TabIndex = 19
        Me.TextBox_drive.Visible = False
        '
        'TextBox_dir
        '
        Me.TextBox_dir.Location = New System.Drawing.Point(23, 491)
        Me.TextBox_dir.Name = "TextBox_dir"
        Me.TextBox_dir.Size = New System.Drawing.Size(223, 19)
        Me.TextBox_dir.TabIndex = 20
        Me.TextBox_dir.Visible = False
        '
        'Button_minimum
        '
        Me.Button_minimum.Location = New System.Drawing.Point(964, 697)
        Me.Button_minimum.Name = "Button_minimum"
        Me.Button_minimum.Size = New System.Drawing.Size(98, 30)
        Me.Button_minimum.TabIndex = 22
        Me.Button_minimum.Text = "最小化"
        Me.Button_minimum.UseVisualStyleBackColor = True
        '
        'TextBox_appPath
        '
        Me.TextBox_appPath.Location = New System.Drawing.Point(22, 530)
        Me.TextBox_appPath.Name = "TextBox_appPath"
        Me.TextBox_appPath.Size = New System.Drawing.Size(613, 19)
        Me.TextBox_appPath.TabIndex = 26
        Me.TextBox_appPath.Visible = False
        '
        'CheckBox_x3
        '
        Me.CheckBox_x3.AutoSize = True
        Me.CheckBox_x3.Location = New System.Drawing.Point(1154, 622)
        Me.CheckBox_x3.Name = "CheckBox_x3"
        Me.CheckBox_x3.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox_x3.TabIndex = 29
        Me.CheckBox_x3.UseVisualStyleBackColor = True
        Me.CheckBox_x3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(22, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(289, 78)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "表示の更新は、時間がかかります。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "しばらくお待ちください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "更新中！"
        Me.Label2.Visible = False
        '
        'TextBox_time
        '
        Me.TextBox_time.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox_time.Location = New System.Drawing.Point(902, 640)
        Me.TextBox_time.Name = "TextBox_time"
        Me.TextBox_time.Size = New System.Drawing.Size(160, 23)
        Me.TextBox_time.TabIndex = 34
        '
        'Label_time
        '
        Me.Label_time.AutoSize = True
        Me.Label_time.Location = New System.Drawing.Point(799, 647)
        Me.Label_time.Name = "Label_time"
        Me.Label_time.Size = New System.Drawing.Size(97, 12)
        Me.Label_time.TabIndex = 35
        Me.Label_time.Text = "ファイルの更新日時"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 623)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(488, 58)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "選択中"
        '
        'Button_edit
        '
        Me.Button_edit.Location = New System.Drawing.Point(74, 14)
        Me.Button_edit.Name = "Button_edit"
        Me.Button_edit.Size = New System.Drawing.Size(98, 34)
        Me.Button_edit.TabIndex = 37
        Me.Button_edit.Text = "テキスト編集"
        Me.Button_edit.UseVisualStyleBackColor = True
        '
        'Button_cancel01
        '
        Me.Button_cancel01.Location = New System.Drawing.Point(126, 13)
        Me.Button_cancel01.Name = "Button_cancel01"
        Me.Button_cancel01.Size = New System.Drawing.Size(99, 35)
        Me.Button_cancel01.TabIndex = 38
        Me.Button_cancel01.Text = "キャンセル"
        Me.Button_cancel01.UseVisualStyleBackColor = True
        Me.Button_cancel01.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button_cancel01)
        Me.GroupBox2.Controls.Add(Me.Button_edit)
        Me.GroupBox2.Controls.Add(Me.Button_save)
        Me.GroupBox2.Location = New System.Drawing.Point(514, 623)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(249, 58)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "内容の編集"
        Me.GroupBox2.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1181, 739)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label_time)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_time)
        Me.Controls.Add(Me.CheckBox_x3)
        Me.Controls.Add(Me.TextBox_appPath)
        Me.Controls.Add(Me.Button_minimum)
        Me.Controls.Add(Me.TextBox_dir)
        Me.Controls.Add(Me.TextBox_drive)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Text File Viewer"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents closeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button_save As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents optionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox_drive As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_dir As System.Windows.Forms.TextBox
    Friend WithEvents Button_minimum As System.Windows.Forms.Button
    Friend WithEvents TextBox_appPath As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_x3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents フォルダ名を最新の情報に更新ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBox_time As System.Windows.Forms.TextBox
    Friend WithEvents Label_time As System.Windows.Forms.Label
    Friend WithEvents always_ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents フォルダを開くToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョンToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button_edit As System.Windows.Forms.Button
    Friend WithEvents Button_cancel01 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

End Class
