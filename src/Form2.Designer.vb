<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox_dir = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox_closeKakunin = New System.Windows.Forms.CheckBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Button_folderSelect = New System.Windows.Forms.Button()
        Me.TextBox_select_folder = New System.Windows.Forms.TextBox()
        Me.CheckBox_hensyuu = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(21, 137)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 29)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(119, 137)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 29)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Cancel"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox_dir
        '
        Me.TextBox_dir.Location = New System.Drawing.Point(21, 90)
        Me.TextBox_dir.Name = "TextBox_dir"
        Me.TextBox_dir.Size = New System.Drawing.Size(99, 19)
        Me.TextBox_dir.TabIndex = 4
        Me.TextBox_dir.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(101, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "ファイルを置くフォルダ"
        Me.Label2.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(167, 56)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(50, 19)
        Me.TextBox2.TabIndex = 7
        Me.TextBox2.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(166, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(51, 19)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.Visible = False
        '
        'CheckBox_closeKakunin
        '
        Me.CheckBox_closeKakunin.AutoSize = True
        Me.CheckBox_closeKakunin.Checked = True
        Me.CheckBox_closeKakunin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_closeKakunin.Location = New System.Drawing.Point(21, 22)
        Me.CheckBox_closeKakunin.Name = "CheckBox_closeKakunin"
        Me.CheckBox_closeKakunin.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox_closeKakunin.TabIndex = 10
        Me.CheckBox_closeKakunin.Text = "終了時に確認する。"
        Me.CheckBox_closeKakunin.UseVisualStyleBackColor = True
        '
        'Button_folderSelect
        '
        Me.Button_folderSelect.Location = New System.Drawing.Point(119, 86)
        Me.Button_folderSelect.Name = "Button_folderSelect"
        Me.Button_folderSelect.Size = New System.Drawing.Size(92, 27)
        Me.Button_folderSelect.TabIndex = 11
        Me.Button_folderSelect.Text = "フォルダの選択"
        Me.Button_folderSelect.UseVisualStyleBackColor = True
        Me.Button_folderSelect.Visible = False
        '
        'TextBox_select_folder
        '
        Me.TextBox_select_folder.Location = New System.Drawing.Point(21, 115)
        Me.TextBox_select_folder.Name = "TextBox_select_folder"
        Me.TextBox_select_folder.Size = New System.Drawing.Size(99, 19)
        Me.TextBox_select_folder.TabIndex = 12
        Me.TextBox_select_folder.Visible = False
        '
        'CheckBox_hensyuu
        '
        Me.CheckBox_hensyuu.AutoSize = True
        Me.CheckBox_hensyuu.Location = New System.Drawing.Point(21, 56)
        Me.CheckBox_hensyuu.Name = "CheckBox_hensyuu"
        Me.CheckBox_hensyuu.Size = New System.Drawing.Size(132, 16)
        Me.CheckBox_hensyuu.TabIndex = 13
        Me.CheckBox_hensyuu.Text = "簡易編集を使用する。"
        Me.CheckBox_hensyuu.UseVisualStyleBackColor = True
        Me.CheckBox_hensyuu.Visible = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(232, 178)
        Me.Controls.Add(Me.CheckBox_hensyuu)
        Me.Controls.Add(Me.TextBox_dir)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox_select_folder)
        Me.Controls.Add(Me.Button_folderSelect)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.CheckBox_closeKakunin)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form2"
        Me.Text = "オプション"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox_dir As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_closeKakunin As System.Windows.Forms.CheckBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button_folderSelect As System.Windows.Forms.Button
    Friend WithEvents TextBox_select_folder As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox_hensyuu As System.Windows.Forms.CheckBox
End Class
