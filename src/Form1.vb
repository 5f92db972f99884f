' Browses a folder tree of text files and shows, and on request edits, one file at a time.
' initProcess reads a three-line config file (folder, close-confirm flag, edit flag) and builds
' the tree with AddNode, which stores each node's folder path in its Tag. Selecting a node lists
' that folder's .txt names. Selecting a name reads the file's bytes, lets GetCode guess their
' encoding and shows the decoded text. The guessed encoding is kept in fileEncoding, which
' Button_save_Click uses to write edits back, and every Close call passes through Form1_Closing's
' optional confirmation.
Imports System.Text
Imports System.IO
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class Form1
    Private subFolderName As String
    Private eNodeFullPath As String
    Private sFolder As String
    ''' <summary>
    ''' Holds the base names of the current folder's .txt files; AfterSelect enlarges it with ReDim
    ''' when a folder has more than 201 files, and entries past the current count keep names from an
    ''' earlier folder.
    ''' </summary>
    Private fileName(200) As String
    ''' <summary>
    ''' Set to 0 in Form1_Load; only a non-zero value lets Form1_Closing skip its confirmation.
    ''' </summary>
    Private kyouseiCloseFlag As Integer
    Private appPath As String
    ''' <summary>
    ''' A relative path, so it is resolved against the process's current directory, not appPath.
    ''' </summary>
    Private iniFile As String = System.IO.Path.Combine("ini", "textFV.cfg")
    Private defsFolder As String = "folder"
    ''' <summary>
    ''' Defaults used when a new config file is written; the file's second and third lines then
    ''' overwrite both, and 1 means "ask before closing" and "show GroupBox2".
    ''' </summary>
    Private option_closeConfirm As Integer = 1
    Private option_kanni_hensyuu As Integer = 0
    Private fileEncoding As System.Text.Encoding

Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    appPath = Application.StartupPath
    TextBox_appPath.Text = appPath
    kyouseiCloseFlag = 0

    initProcess()
End Sub

Public Function initProcess() As Integer
    Dim ret As Integer = 0

    ' A missing config is first created with the three values in the same order they are read back
    ' below, so the reads that follow find a complete file.
    If (Not File.Exists(iniFile)) Then
        Dim sw As New System.IO.StreamWriter(iniFile)
        sw.WriteLine(defsFolder)
        sw.WriteLine(option_closeConfirm)
        sw.WriteLine(option_kanni_hensyuu)
        sw.Close()
    End If
    Using sr As New System.IO.StreamReader(iniFile)

        TextBox_dir.Text = sr.ReadLine()
        ' CInt throws if the line is missing or not numeric; Using still closes the file.
        option_closeConfirm = CInt(sr.ReadLine())
        option_kanni_hensyuu = CInt(sr.ReadLine())
    End Using

    If (option_kanni_hensyuu = 1) Then
        GroupBox2.Visible = True
    Else
        GroupBox2.Visible = False
    End If

    ' sFolder keeps the root folder for the refresh and open-folder menu items, which do not
    ' reread the config.
    sFolder = TextBox_dir.Text
    If (System.IO.Directory.Exists(sFolder)) Then
        TreeView1.ShowNodeToolTips = True '各ノードにToolTipテキストを表示する
        ' BeginUpdate and EndUpdate stop the control from redrawing for each node while the whole
        ' tree is added in one pass.
        TreeView1.BeginUpdate()
        TreeView1.Nodes.Clear()

        AddNode(TreeView1.Nodes, sFolder)

        TreeView1.EndUpdate()
        RichTextBox1.BackColor = Color.LightGray

        ' ret is never changed, so 0 is returned on both paths.
        Return ret
    Else
        MsgBox("フォルダがありません。")
        ' Close passes through Form1_Closing, so with confirmation on, answering No leaves the
        ' window open with an empty tree.
        Me.Close()
        Return ret
    End If
End Function

Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
    If (ListView1.SelectedIndices.Count > 0) Then
        ' The list shows names without their extension, so the path is rebuilt from the folder
        ' that AfterSelect stored plus ".txt".
        Dim selectedFile As String = subFolderName & "\" & ListView1.SelectedItems.Item(0).Text & ".txt"
        TextBox4.Text = eNodeFullPath
        TextBox5.Text = ListView1.SelectedItems.Item(0).Text
        Dim dt As DateTime = File.GetLastWriteTime(selectedFile)
        TextBox_time.Text = dt.ToString()
        ' The bytes are read once and used for both detection and decoding, so the decoder sees
        ' exactly the bytes that were tested.
        Dim bytes As Byte() = File.ReadAllBytes(selectedFile)
        Dim enc As System.Text.Encoding = GetCode(bytes)
        ' GetCode gives Nothing when it cannot tell; the text is then shown in the system's encoding.
        If enc Is Nothing Then enc = System.Text.Encoding.Default
        ' Remembered so Button_save_Click writes the file back in the encoding it was read with.
        fileEncoding = enc
        RichTextBox1.Text = enc.GetString(bytes)
        RichTextBox1.BackColor = Color.White
        TextBox6.Text = enc.ToString()
    End If
End Sub

Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
    ' Tag is the absolute folder path stored by AddNode; e.Node.FullPath, used below only for
    ' display, is the chain of node texts starting from the root folder's name.
    subFolderName = e.Node.Tag

    ListView1.Items.Clear()
    RichTextBox1.BackColor = Color.LightGray

    Dim files As String() = Directory.GetFiles(subFolderName, "*.txt")
    ' ReDim without Preserve discards the old names, which is harmless because every slot up to
    ' files.Length is refilled right after.
    If files.Length > fileName.Length Then
        ReDim fileName(files.Length - 1)
    End If
    For i As Integer = 0 To files.Length - 1
        fileName(i) = Path.GetFileNameWithoutExtension(files(i))
        ListView1.Items.Add(fileName(i))
    Next
    eNodeFullPath = e.Node.FullPath
End Sub

''' <summary>
''' Adds a node for sFolder, with the folder's path as its Tag, and recursively for every
''' subfolder. A folder that cannot be listed stays in the tree as a red node with the error text
''' as its tooltip and no children.
''' </summary>
Public Sub AddNode(ByVal Nodes As TreeNodeCollection, ByVal sFolder As String)
    'ルートノードの取得（ここで表示する）
    Dim thisNode As TreeNode = Nodes.Add(System.IO.Path.GetFileName(sFolder))
    thisNode.Tag = sFolder

    Try
        'サブ（子）ノードの追加
        For Each sSubFolder As String In My.Computer.FileSystem.GetDirectories(sFolder)
            AddNode(thisNode.Nodes, sSubFolder)
        Next
    Catch ex As System.UnauthorizedAccessException
        'ノードのToolTipTextにアクセスできない旨を表示し赤文字にする
        thisNode.ToolTipText = ex.Message
        ' The red node keeps its place in the tree but has no children, since GetDirectories
        ' failed before any were added.
        thisNode.ForeColor = Color.Red
    End Try

    'ノードが見えるように縮小しない
    thisNode.EnsureVisible()
End Sub

Private Sub Form1_Closing(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    ' With option_closeConfirm 0, or kyouseiCloseFlag non-zero, the window closes without asking.
    If (option_closeConfirm = 1 AndAlso kyouseiCloseFlag = 0) Then
        'ウィンドウを閉じようとしているか調べ、
        '閉じようとしている場合はキャンセルする
        If System.Windows.Forms.MessageBox.Show("終了してもいいですか？", "確認", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            e.Cancel = True
        End If
    End If
End Sub

Private Sub closeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles closeToolStripMenuItem.Click
    Me.Close()
End Sub

    Private Sub フォルダを開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles フォルダを開くToolStripMenuItem.Click
        ' End stops the whole program right after Explorer is started, so the viewer does not stay
        ' open.
        System.Diagnostics.Process.Start("EXPLORER.EXE", sFolder)
        End
    End Sub

    Private Sub バージョンToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles バージョンToolStripMenuItem.Click
        MsgBox("Text File Viewer" & vbCrLf & vbCrLf & "Version 2.0" & vbCrLf & "2020年4月25日" & vbCrLf & "by Beldaria")
    End Sub

Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    Me.Close()
End Sub

''' <summary>
''' Guesses an encoding in stages and returns at the first one that decides: control bytes (UTF-16
''' or binary), pure 7-bit text (ASCII), ISO-2022-JP escape sequences (code page 50220), then a
''' count of plausible multibyte characters for Shift_JIS, EUC-JP and UTF-8. Nothing means no guess.
''' It is Shared and reads only its argument.
''' </summary>
Public Shared Function GetCode(ByVal bytes As Byte()) As System.Text.Encoding
    Dim len As Integer = bytes.Length
    Dim c1 As Byte
    Dim isb1 As Boolean = False
    For i As Integer = 0 To len - 1
        c1 = bytes(i)
        ' Bytes 0 to 6, 127 and 255 mark binary data, unless a zero byte is followed by a byte of
        ' at most 127. For example, 41 00 42 00 hits the zero at i = 1, then sees 42 and returns
        ' UTF-16.
        If c1 <= 6 OrElse c1 = 127 OrElse c1 = 255 Then
            isb1 = True
            If c1 = 0 AndAlso i < len - 1 AndAlso bytes(i + 1) <= 127 Then
                Return System.Text.Encoding.Unicode
            End If
        End If
    Next

    'バイナリファイルであればnullを返す
    If isb1 Then
        ' A control byte with no zero-plus-7-bit pair after it ends the guess here, and the caller
        ' falls back to Encoding.Default.
        Return Nothing
    End If

    'ISO-2022-JPset
    Dim isAscii As Boolean = True
    ' An empty array passes both loops untouched and is reported as ASCII.
    For i As Integer = 0 To len - 1
        c1 = bytes(i)
        If c1 = 27 OrElse 128 <= c1 Then
            isAscii = False
            Exit For
        End If
    Next
    If isAscii Then
        Return System.Text.Encoding.ASCII
    End If


    Dim c2 As Byte
    Dim c3 As Byte
    Dim c4 As Byte
    ' Every escape sequence checked here leads to the same code page 50220; the loop stops two
    ' bytes early so c2 and c3 stay in range.
    For i As Integer = 0 To len - 3
        c1 = bytes(i)
        c2 = bytes(i + 1)
        c3 = bytes(i + 2)

        'JISX0208 1978
        'JISX0208 1983
        If c1 = 27 AndAlso c2 = 36 AndAlso c3 = 64 Then
            Return System.Text.Encoding.GetEncoding(50220)
        End If
        'JISX0208 1990
        If c1 = 27 AndAlso c2 = 36 AndAlso c3 = 66 Then
            Return System.Text.Encoding.GetEncoding(50220)
        End If

        'ASCII
        If c1 = 27 AndAlso c2 = 40 Then
            If c3 = 66 OrElse c3 = 74 Then
                Return System.Text.Encoding.GetEncoding(50220)
            End If

        End If
        'JISC 6220-1976-Ro
        'JISX0201-1976-Katakana
        If c1 = 27 AndAlso c2 = 40 AndAlso c3 = 73 Then
            Return System.Text.Encoding.GetEncoding(50220)
        End If

        ' A fourth byte is read only when one exists, and the six-byte sequence below also checks
        ' its own length first.
        If i < len - 3 Then
            c4 = bytes(i + 3)
            'JISX0212-1990
            If c1 = 27 AndAlso c2 = 36 AndAlso c3 = 40 AndAlso c4 = 68 Then
                Return System.Text.Encoding.GetEncoding(50220)
            End If

            If i < len - 5 AndAlso c1 = 27 AndAlso c2 = 38 AndAlso c3 = 64 AndAlso c4 = 27 AndAlso bytes(i + 4) = 36 AndAlso bytes(i + 5) = 66 Then
                Return System.Text.Encoding.GetEncoding(50220)
            End If
        End If
    Next

    'MSDN http://msdn.microsoft.com/ja-jp/library/cc194913.aspx
    'SJISの1Byte目: 0x81-0x9F, 0xE0-0xFC
    'SJISの2Byte目: 0x40-0x7E 0x80-0xFC
    Dim cntSJIS As Integer = 0
    Dim cntEUC As Integer = 0
    Dim cntUTF8 As Integer = 0
    ' Each loop counts the bytes that form valid two- or three-byte characters under one encoding.
    ' Advancing i past a matched trail byte counts each character once. For example, 82 A0 gives
    ' cntSJIS = 2, while cntEUC and cntUTF8 stay 0, so code page 932 wins.
    For i As Integer = 0 To len - 2
        c1 = bytes(i)
        c2 = bytes(i + 1)
        If (&H81 <= c1 AndAlso c1 <= &H9F) OrElse (&HE0 <= c1 AndAlso c1 <= &HFC) Then
            '2Byte文字
            If (&H40 <= c2 AndAlso c2 <= &H7E) OrElse (&H80 <= c2 AndAlso c2 <= &HFC) Then
                cntSJIS += 2
                i += 1
            End If
        End If
    Next

    'EUCの1Byte目: 0xA1-0xFE, 0x8E, 0x8F
    'EUCの2Byte目: 0xA1-0xFE
    'EUCの3Byte目: 0xA1-0xFE
    For i As Integer = 0 To len - 2
        c1 = bytes(i)
        c2 = bytes(i + 1)
        If ((&HA1 <= c1 AndAlso c1 <= &HFE) AndAlso _
            (&HA1 <= c2 AndAlso c2 <= &HFE)) OrElse _
           (c1 = &H8E AndAlso (&HA1 <= c2 AndAlso c2 <= &HDF)) Then
            '2Byte文字
            cntEUC += 2
            i += 1
        ElseIf i < len - 2 Then
            c3 = bytes(i + 2)
            If c1 = &H8F AndAlso _
                    (&HA1 <= c2 AndAlso c2 <= &HFE) AndAlso _
                    (&HA1 <= c3 AndAlso c3 <= &HFE) Then
                '3Byte文字
                cntEUC += 3
                i += 2
            End If
        End If
    Next

    'UTF8の1Byte目: 0xC0-0xDF
    'UTF8の2Byte目: 0x80-0xBF
    'UTF8の3Byte目: 0x80-0xBF
    For i As Integer = 0 To len - 2
        c1 = bytes(i)
        c2 = bytes(i + 1)
        If (&HC0 <= c1 AndAlso c1 <= &HDF) AndAlso _
           (&H80 <= c2 AndAlso c2 <= &HBF) Then
            '2Byte文字
            cntUTF8 += 2
            i += 1
        ElseIf i < len - 2 Then
            c3 = bytes(i + 2)
            If (&HE0 <= c1 AndAlso c1 <= &HEF) AndAlso _
               (&H80 <= c2 AndAlso c2 <= &HBF) AndAlso _
               (&H80 <= c3 AndAlso c3 <= &HBF) Then
                '3Byte文字
                cntUTF8 += 3
                i += 2
            End If
        End If
    Next

    'EUC
    'SJIS
    'UTF-8 BOM無し
    If cntEUC > cntSJIS AndAlso _
       cntEUC > cntUTF8 Then
        Return System.Text.Encoding.GetEncoding(51932)
    End If
    If cntSJIS > cntEUC AndAlso _
       cntSJIS > cntUTF8 Then
        Return System.Text.Encoding.GetEncoding(932)
    End If
    If cntUTF8 > cntEUC AndAlso _
       cntUTF8 > cntSJIS Then
        Return System.Text.Encoding.UTF8
    End If

    ' Reached when the top count is shared, for example when all three counts are 0 because only
    ' byte 27 made the text non-ASCII.
    Return Nothing
End Function

Private Sub optionToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles optionToolStripMenuItem.Click
    ' The dialog is modal and disposed before initProcess runs again, so the tree and GroupBox2
    ' follow the config file as it stands after the dialog closes.
    Dim frm2 As Form2 = New Form2
    frm2.ShowDialog(Me)
    frm2.Dispose()
    initProcess()
End Sub

Private Sub Button_minimum_Click(sender As System.Object, e As System.EventArgs) Handles Button_minimum.Click
    Me.WindowState = FormWindowState.Minimized
End Sub

Private Sub CheckBox_x3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox_x3.CheckedChanged
    If CheckBox_x3.Checked Then
        TextBox_dir.Visible = True
        TextBox_drive.Visible = True
        TextBox_appPath.Visible = True
        Label1.Visible = True
        TextBox6.Visible = True
    Else
        TextBox_dir.Visible = False
        TextBox_drive.Visible = False
        TextBox_appPath.Visible = False
        Label1.Visible = False
        TextBox6.Visible = False
    End If
End Sub

Private Sub フォルダ名を最新の情報に更新ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles フォルダ名を最新の情報に更新ToolStripMenuItem.Click
    ' Rebuilds the tree from the sFolder already held, so a folder changed in the config takes
    ' effect only through initProcess; Label2 is visible only while the rebuild runs.
    If (System.IO.Directory.Exists(sFolder)) Then
        Label2.Visible = True
        TreeView1.ShowNodeToolTips = True '各ノードにToolTipテキストを表示する
        TreeView1.BeginUpdate()
        TreeView1.Nodes.Clear()

        AddNode(TreeView1.Nodes, sFolder)

        TreeView1.EndUpdate()
        RichTextBox1.BackColor = Color.LightGray
        Label2.Visible = False
    Else
        MsgBox("フォルダがありません。")
        Me.Close()
    End If
End Sub

Private Sub always_ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles always_ToolStripMenuItem.Click
    If (always_ToolStripMenuItem.Checked) Then
        Me.TopMost = True
    Else
        Me.TopMost = False
    End If
End Sub

Private Sub Button_edit_Click(sender As System.Object, e As System.EventArgs) Handles Button_edit.Click
    RichTextBox1.ReadOnly = False
    Button_edit.Visible = False
    Button_save.Visible = True
    Button_cancel01.Visible = True
    RichTextBox1.BackColor = Color.LightGreen
End Sub

Private Sub Button_cancel01_Click(sender As System.Object, e As System.EventArgs) Handles Button_cancel01.Click
    ' On Yes, only edit mode ends; the changed text stays in the box until the file is selected
    ' again and reloaded from disk.
    If System.Windows.Forms.MessageBox.Show("保存していません。" & vbCrLf & "終了してもいいですか？", "確認", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
        RichTextBox1.ReadOnly = True
        Button_edit.Visible = True
        Button_save.Visible = False
        Button_cancel01.Visible = False
        RichTextBox1.BackColor = Color.White
    End If
End Sub

Private Sub Button_save_Click(sender As System.Object, e As System.EventArgs) Handles Button_save.Click
    ' With nothing selected, the method returns and the form stays in edit mode.
    If ListView1.SelectedItems.Count = 0 Then
        Return
    End If
    Dim selectedFile As String = subFolderName & "\" & ListView1.SelectedItems.Item(0).Text & ".txt"
    ' A file read as Shift_JIS, EUC-JP, JIS or UTF-16 is written back in that encoding, with no BOM
    ' added (one read from the file is still in the text); the rest are written as UTF-8 without a
    ' BOM. WriteLine also puts a line break after the last line.
    Dim sw As System.IO.StreamWriter
    ' fileEncoding comes from the file selected last. ASCII, UTF-8 and Encoding.Default fall to
    ' Case Else.
    Select Case fileEncoding.CodePage
        Case 932, 51932, 50220
            sw = New System.IO.StreamWriter(selectedFile, False, fileEncoding)
        Case 1200
            sw = New System.IO.StreamWriter(selectedFile, False, New System.Text.UnicodeEncoding(False, False))
        Case Else
            sw = New System.IO.StreamWriter(selectedFile)
    End Select
    Dim loopLine As String
    For Each loopLine In RichTextBox1.Lines
        sw.WriteLine(loopLine)
    Next
    sw.Close()
    ' The displayed time is reread from disk, so it shows the save just made.
    Dim dt As DateTime = File.GetLastWriteTime(selectedFile)
    TextBox_time.Text = dt.ToString()
    RichTextBox1.ReadOnly = True
    Button_edit.Visible = True
    Button_save.Visible = False
    Button_cancel01.Visible = False
    RichTextBox1.BackColor = Color.White
End Sub
End Class
