''' <summary>
''' Options dialog that reads three lines from a config file under the "ini" folder (a folder path,
''' then two "1"/"0" flags) and writes them back on Button1. TextBox1 and TextBox2 carry the flag
''' strings between the file and the two check boxes. Button2 closes without saving, and the folder
''' button changes only the path text box.
''' </summary>
Public Class Form2
    'オプション画面
    'iniファイル名
    Dim iniFile As String = System.IO.Path.Combine("ini", "textFV.cfg")


    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Centers on the owner, so the form must be shown with an owner set; e.g. owner X=100,
        ' width 800, own width 400 gives X=300.
        Me.Location = New Point(Me.Owner.Location.X + (Me.Owner.Width - Me.Width) \ 2, _
                                Me.Owner.Location.Y + (Me.Owner.Height - Me.Height) \ 2)

        ' The relative path resolves against the current directory, and the file must already
        ' exist.
        Dim sr As New System.IO.StreamReader(iniFile)
        TextBox_dir.Text = sr.ReadLine
        TextBox1.Text = sr.ReadLine
        TextBox2.Text = sr.ReadLine
        sr.Close()

        ' Any value but "1", including an empty or missing line, leaves the box unchecked.
        If TextBox1.Text = "1" Then
            CheckBox_closeKakunin.Checked = True
        Else
            CheckBox_closeKakunin.Checked = False
        End If
        If TextBox2.Text = "1" Then
            CheckBox_hensyuu.Checked = True
        Else
            CheckBox_hensyuu.Checked = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If CheckBox_closeKakunin.Checked Then
            TextBox1.Text = "1"
        Else
            TextBox1.Text = "0"
        End If
        If CheckBox_hensyuu.Checked Then
            TextBox2.Text = "1"
        Else
            TextBox2.Text = "0"
        End If

        ' Overwrites the whole file, keeping the line order that Load reads.
        Dim sw As New System.IO.StreamWriter(iniFile)

        sw.WriteLine(TextBox_dir.Text)
        sw.WriteLine(TextBox1.Text)
        sw.WriteLine(TextBox2.Text)
        sw.Close()

        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button_folderSelect_Click(sender As Object, e As EventArgs) Handles Button_folderSelect.Click
        '初期フォルダを指定する
        FolderBrowserDialog1.SelectedPath = TextBox_dir.Text
        'ダイアログを表示する
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            '選択されたフォルダを表示する
            TextBox_dir.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

End Class
