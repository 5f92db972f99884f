Imports System.IO
Imports System.Text
Imports Xunit

''' <summary>
''' Each test works in a folder of its own directly under the startup folder, as the program does:
''' the folder is the working folder (its ini\textFV.cfg) and the root folder of the tree. Dialogs
''' are answered from a timer, as a person would answer them.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Naming the folder with a GUID keeps runs from sharing files; it sits under the startup
    ''' folder because the program resolves paths against it, and Dispose deletes it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Application.StartupPath, "t" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The settings file holds three lines in this order: the root folder, the close-confirm flag
    ''' and the edit flag, as WriteSettings writes them.
    ''' </summary>
    Private ReadOnly settingsFile As String = Path.Combine(dir, "ini", "textFV.cfg")
    ''' <summary>
    ''' Field initialisers run before the constructor body, so this captures the working folder
    ''' before the constructor replaces it, and Dispose can restore it.
    ''' </summary>
    Private ReadOnly oldDir As String = Environment.CurrentDirectory
    ''' <summary>
    ''' Answers are used first in, first out, one for each new modal dialog in the order the watcher
    ''' finds them.
    ''' </summary>
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    ''' <summary>
    ''' Every modal form the watcher has handled is kept here, so that tests can count the dialogs
    ''' shown and a dialog that is still closing is not answered twice.
    ''' </summary>
    Private ReadOnly dialogs As New List(Of Form)
    ''' <summary>
    ''' The Tick event keeps firing inside a modal dialog's own message loop, so a PerformClick that
    ''' opens a dialog can return once the watcher answers or closes it.
    ''' </summary>
    Private WithEvents watcher As New Timer With {.Interval = 50}
    Private form As Form1

    ''' <summary>
    ''' In the fixture, a holds a deep subfolder, a plain text file, a file written in code page 932
    ''' and a .log file; b stays empty.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(dir, "ini"))
        Directory.CreateDirectory(Path.Combine(dir, "a", "deep"))
        Directory.CreateDirectory(Path.Combine(dir, "b"))
        File.WriteAllText(Path.Combine(dir, "a", "note.txt"), "hello")
        File.WriteAllBytes(Path.Combine(dir, "a", "sjis.txt"), Encoding.GetEncoding(932).GetBytes("日本語のテキスト"))
        File.WriteAllText(Path.Combine(dir, "a", "skip.log"), "not listed")
        ' The working folder must be set before any Form1 is created, because the form reads
        ' ini\textFV.cfg relative to it.
        Environment.CurrentDirectory = dir
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        watcher.Dispose()
        If form IsNot Nothing Then form.Dispose()
        Environment.CurrentDirectory = oldDir
        ' The folder may already be gone, because MissingRootFolderShowsAMessageAndCloses deletes
        ' it.
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
    End Sub

    Private Sub WriteSettings(root As String, closeConfirm As Integer, edit As Integer)
        File.WriteAllLines(settingsFile, {root, closeConfirm.ToString(), edit.ToString()})
    End Sub

    Private Function Settings() As String()
        Return File.ReadAllLines(settingsFile)
    End Function

    Private Sub Open(Optional closeConfirm As Integer = 0, Optional edit As Integer = 0)
        WriteSettings(dir, closeConfirm, edit)
        Show()
    End Sub

    ''' <summary>
    ''' The timer starts before the form is constructed, because a dialog raised during start-up
    ''' would otherwise wait with nothing to answer it; DoEvents then lets the pending load messages
    ''' run.
    ''' </summary>
    Private Sub Show()
        watcher.Start()
        form = New Form1()
        form.Show()
        Application.DoEvents()
    End Sub

    Private Sub Watch(sender As Object, e As EventArgs) Handles watcher.Tick
        ' ToList takes a snapshot, because answering or closing a dialog changes
        ' Application.OpenForms while the loop runs.
        For Each dlg As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso Not dialogs.Contains(f)).ToList()
            dialogs.Add(dlg)
            ' A dialog with no queued answer is closed, so an unexpected dialog cannot hang the
            ' test but still counts in dialogs.
            If answers.Count > 0 Then answers.Dequeue()(dlg) Else dlg.Close()
        Next
    End Sub

    Private Sub Answer(buttonText As String)
        ' The button is matched by its exact Text; First throws if the dialog has no such button.
        answers.Enqueue(Sub(dlg) dlg.Controls.OfType(Of Button)().First(Function(b) b.Text = buttonText).PerformClick())
    End Sub

    ''' <summary>
    ''' The walk starts from the single root node and goes one level down per name, so Node("a",
    ''' "deep") finds a\deep and Node() returns the root.
    ''' </summary>
    Private Function Node(ParamArray names As String()) As TreeNode
        Dim found As TreeNode = form.TreeView1.Nodes(0)
        For Each name As String In names
            found = found.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = name)
        Next
        Return found
    End Function

    Private Sub SelectFile(folder As String, name As String)
        form.TreeView1.SelectedNode = Node(folder)
        ' Selecting the folder node fills the list first; items carry the file name without its
        ' extension. DoEvents lets the selection handlers finish before the asserts.
        form.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name).Selected = True
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub StartBuildsTheFolderTreeFromTheSettings()
        Open()
        Assert.Equal(Path.GetFileName(dir), form.TreeView1.Nodes(0).Text)
        ' Sorting makes the check independent of the order in which the folders were read.
        Assert.Equal({"a", "b", "ini"}, form.TreeView1.Nodes(0).Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).OrderBy(Function(t) t))
        Assert.Equal("deep", Node("a").Nodes(0).Text)
        Assert.False(form.GroupBox2.Visible)
        Assert.Empty(dialogs)
    End Sub

    <Fact>
    Public Sub StartWritesTheDefaultSettingsWhenNoneExist()
        ' The default root is "folder" in the working folder, and the tree reads it beside the exe.
        Dim besideExe As String = Path.Combine(Application.StartupPath, "folder")
        ' The relative default root must exist both in the working folder and beside the exe,
        ' because each is read from a different place.
        Directory.CreateDirectory(Path.Combine(dir, "folder"))
        Directory.CreateDirectory(besideExe)
        Try
            Show()
            Assert.Equal({"folder", "1", "0"}, Settings())
            Assert.Equal("folder", form.TreeView1.Nodes(0).Text)
        Finally
            ' This folder lies outside dir, so Dispose would not remove it.
            Directory.Delete(besideExe)
        End Try
    End Sub

    <Fact>
    Public Sub MissingRootFolderShowsAMessageAndCloses()
        ' Answering OK dismisses the message, and the form is then expected to close.
        WriteSettings(Path.Combine(dir, "gone"), 0, 0)
        Answer("OK")
        Show()
        Assert.Single(dialogs)
        Assert.False(form.Visible)

        Open()
        ' The whole folder, settings included, is deleted after a good start, so the refresh finds
        ' the root missing; the count of two includes the first message.
        Directory.Delete(dir, True)
        Answer("OK")
        form.フォルダ名を最新の情報に更新ToolStripMenuItem.PerformClick()
        Assert.Equal(2, dialogs.Count)
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub SelectingAFolderListsItsTextFiles()
        Open()
        form.TreeView1.SelectedNode = Node("a")
        Assert.Equal({"note", "sjis"}, form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t))
        form.TreeView1.SelectedNode = Node("b")
        Assert.Equal(0, form.ListView1.Items.Count)

        ' A root folder that does not sit directly under the startup folder.
        form.Dispose()
        ' With a as the root, only note.txt and sjis.txt are listed, because skip.log is left out.
        WriteSettings(Path.Combine(dir, "a"), 0, 0)
        Show()
        form.TreeView1.SelectedNode = form.TreeView1.Nodes(0)
        Assert.Equal(2, form.ListView1.Items.Count)
    End Sub

    <Fact>
    Public Sub SelectingAFileShowsItsDecodedTextAndDetails()
        ' The test expects GetCode to find no encoding for these bytes, so the view falls back to
        ' Encoding.Default for both the text and the name in TextBox6.
        Dim unknown As Byte() = {&H63, &H61, &H66, &HE9}
        File.WriteAllBytes(Path.Combine(dir, "b", "latin1.txt"), unknown)
        Open()
        SelectFile("b", "latin1")
        Assert.Equal(Encoding.Default.GetString(unknown), form.RichTextBox1.Text)
        Assert.Equal(Encoding.Default.ToString(), form.TextBox6.Text)

        SelectFile("a", "sjis")
        Assert.Equal("日本語のテキスト", form.RichTextBox1.Text)
        ' The folder path is shown from the root folder's name down, not as a full path.
        Assert.Equal(Path.GetFileName(dir) & "\a", form.TextBox4.Text)
        Assert.Equal("sjis", form.TextBox5.Text)
        Assert.Equal(File.GetLastWriteTime(Path.Combine(dir, "a", "sjis.txt")).ToString(), form.TextBox_time.Text)
        Assert.Equal(Encoding.GetEncoding(932).ToString(), form.TextBox6.Text)
    End Sub

    <Fact>
    Public Sub GetCodeDetectsEachEncoding()
        Dim text As String = "日本語のテキストです"
        ' Encodings that GetCode returns as shared instances are compared by reference, and the
        ' rest by CodePage; the last two inputs are expected to give Nothing.
        Assert.Equal(Encoding.Unicode, Form1.GetCode(Encoding.Unicode.GetBytes("AB")))
        Assert.Equal(Encoding.ASCII, Form1.GetCode(Encoding.ASCII.GetBytes("plain text")))
        Assert.Equal(50220, Form1.GetCode(Encoding.GetEncoding(50220).GetBytes(text)).CodePage)
        Assert.Equal(932, Form1.GetCode(Encoding.GetEncoding(932).GetBytes(text)).CodePage)
        Assert.Equal(51932, Form1.GetCode(Encoding.GetEncoding(51932).GetBytes(text)).CodePage)
        Assert.Equal(Encoding.UTF8, Form1.GetCode(Encoding.UTF8.GetBytes(text)))
        Assert.Null(Form1.GetCode(New Byte() {&H41, &H1, &H42}))
        Assert.Null(Form1.GetCode(New Byte() {&H80}))
    End Sub

    <Fact>
    Public Sub OptionsOkWritesTheSettingsAndCancelWritesNothing()
        ' Both flags start at 1; OK with the box cleared writes 0 for close-confirm and keeps the
        ' root and the edit flag, and Cancel writes nothing.
        Open(closeConfirm:=1, edit:=1)
        answers.Enqueue(Sub(dlg)
                            Dim options As Form2 = CType(dlg, Form2)
                            options.CheckBox_closeKakunin.Checked = False
                            options.Button1.PerformClick()
                        End Sub)
        form.optionToolStripMenuItem.PerformClick()
        Assert.IsType(Of Form2)(dialogs.Single())
        Assert.Equal({dir, "0", "1"}, Settings())
        answers.Enqueue(Sub(dlg)
                            Dim options As Form2 = CType(dlg, Form2)
                            options.CheckBox_closeKakunin.Checked = True
                            options.Button2.PerformClick()
                        End Sub)
        form.optionToolStripMenuItem.PerformClick()
        Assert.Equal({dir, "0", "1"}, Settings())
        ' With close-confirm now saved as 0, exiting asks nothing, so the count stays at the two
        ' options dialogs.
        form.Button3.PerformClick()
        Assert.False(form.Visible)
        Assert.Equal(2, dialogs.Count)
    End Sub

    <Fact>
    Public Sub EditSavesTheTextInItsEncodingAndCancelReturnsToReadOnly()
        ' With the edit flag at 1, GroupBox2 holding the edit buttons is shown.
        Open(edit:=1)
        Assert.True(form.GroupBox2.Visible)
        SelectFile("a", "sjis")
        form.Button_edit.PerformClick()
        Assert.False(form.RichTextBox1.ReadOnly)
        ' The text ends with a bare line feed, but the file is expected to hold
        ' Environment.NewLine after each line and to stay in code page 932.
        form.RichTextBox1.Text = "編集済み" & vbLf & "2行目"
        form.Button_save.PerformClick()
        Dim saved As String = Path.Combine(dir, "a", "sjis.txt")
        Assert.Equal("編集済み" & Environment.NewLine & "2行目" & Environment.NewLine, File.ReadAllText(saved, Encoding.GetEncoding(932)))
        Assert.Equal(File.GetLastWriteTime(saved).ToString(), form.TextBox_time.Text)
        Assert.True(form.RichTextBox1.ReadOnly)

        form.Button_edit.PerformClick()
        ' Cancelling an edit asks a question; Yes returns to read-only with Edit shown, and saving
        ' raised no dialog, so there is only one.
        Answer("Yes")
        form.Button_cancel01.PerformClick()
        Assert.Single(dialogs)
        Assert.True(form.RichTextBox1.ReadOnly)
        Assert.True(form.Button_edit.Visible)
    End Sub

    <Fact>
    Public Sub ExitAsksWhenCloseConfirmIsOnAndNoKeepsTheWindow()
        Open(closeConfirm:=1)
        ' No keeps the window; the second question, Yes from the menu, closes it.
        Answer("No")
        form.Button3.PerformClick()
        Assert.True(form.Visible)
        Answer("Yes")
        form.closeToolStripMenuItem.PerformClick()
        Assert.Equal(2, dialogs.Count)
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub MinimiseButtonMinimisesTheWindow()
        Open()
        form.Button_minimum.PerformClick()
        ' The window manager reports the new state a moment later.
        For i As Integer = 1 To 40
            If form.WindowState = FormWindowState.Minimized Then Exit For
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
        Assert.Equal(FormWindowState.Minimized, form.WindowState)
    End Sub

    <Fact>
    Public Sub AlwaysOnTopTogglesTopMost()
        Open()
        form.always_ToolStripMenuItem.PerformClick()
        Assert.True(form.TopMost)
        form.always_ToolStripMenuItem.PerformClick()
        Assert.False(form.TopMost)
    End Sub

    <Fact>
    Public Sub RefreshRebuildsTheTree()
        Open()
        ' A folder created after start-up appears only once the tree is rebuilt.
        Directory.CreateDirectory(Path.Combine(dir, "c"))
        form.フォルダ名を最新の情報に更新ToolStripMenuItem.PerformClick()
        Assert.Equal("c", Node("c").Text)
        Assert.False(form.Label2.Visible)
    End Sub

    <Fact>
    Public Sub HiddenCheckBoxShowsTheDiagnosticFields()
        Open()
        ' The check box alone controls whether TextBox_appPath is shown.
        form.CheckBox_x3.Checked = True
        Assert.True(form.TextBox_appPath.Visible)
        form.CheckBox_x3.Checked = False
        Assert.False(form.TextBox_appPath.Visible)
    End Sub

    <Fact>
    Public Sub VersionShowsTheVersionBox()
        Open()
        ' No answer is queued, so the watcher closes the version box.
        form.バージョンToolStripMenuItem.PerformClick()
        Assert.Single(dialogs)
    End Sub
End Class
