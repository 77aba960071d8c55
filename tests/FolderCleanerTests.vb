Imports System.IO
Imports Xunit

''' <summary>
''' xUnit creates a new instance of this class for each test and calls Dispose afterwards. Each test
''' therefore gets a fresh plug-in and its own folder, and the folder is deleted with all its
''' contents.
''' </summary>
Public Class FolderCleanerTests
    Implements IDisposable

    Private ReadOnly plugin As New Plugin("FolderCleaner.dll")
    ''' <summary>
    ''' The "N" format gives 32 hex digits with no hyphens. This keeps folder names unique, so tests
    ''' never share files.
    ''' </summary>
    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "junk-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly list As ListView = CType(plugin.Item("lb"), ListView)

    Public Sub New()
        Directory.CreateDirectory(root)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        plugin.Dispose()
        Directory.Delete(root, True)
    End Sub

    ''' <summary>
    ''' The default makes a file of exactly 1KB of zero bytes; the array bound is bytes - 1 because
    ''' VB arrays are declared by upper index. Parent folders are created first, so nested names
    ''' such as __MACOSX/._a work.
    ''' </summary>
    Private Function MakeFile(ByVal name As String, Optional ByVal bytes As Integer = 1024) As String
        Dim file As String = Path.Combine(root, name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllBytes(file, New Byte(bytes - 1) {})
        Return file
    End Function

    ''' <summary>Sets the path, presses Scan Folder and waits until the button reads Scan Folder again.</summary>
    Private Sub Scan()
        plugin.Item("txtPath").Text = root
        Dim button As Button = CType(plugin.Item("btnScan"), Button)
        button.PerformClick()
        ' Asserting Pump's result makes a scan that never settles fail at this point. The worker
        ' must also be idle, not just the button text restored.
        Assert.True(Plugin.Pump(Function() button.Text = "Scan Folder" AndAlso Not plugin.Item("AnalysisWorker").IsBusy))
        ' A condition that never holds makes Pump run to its limit of 200. This gives late updates
        ' to the list and labels time to land before they are read.
        Plugin.Pump(Function() False, 200)
    End Sub

    Private Function Rows() As String()
        ' For example, a row for root/a.tmp becomes "/a.tmp|Temporary File". Ordinal sorting makes
        ' the order independent of scan order and puts "/.DS_Store" and uppercase names before
        ' "/__MACOSX\", which comes before lowercase names.
        Return list.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(0).Text.Replace(root, "") & "|" & r.SubItems(2).Text).OrderBy(Function(t) t, StringComparer.Ordinal).ToArray()
    End Function

    Private Function Label(ByVal name As String) As String
        Return plugin.Item(name).Text
    End Function

    <Fact>
    Public Sub OpensInTheHostWithItsColumnsAndBoxes()
        Assert.False(plugin.Form.TopLevel)
        Assert.True(plugin.Form.Visible)
        Assert.Same(plugin.Window, plugin.Form.Parent)
        Assert.Equal({"Path", "Size", "Type"}, list.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text).ToArray())
        Assert.True(plugin.Item("boxTemp").Checked)
        Assert.False(plugin.Item("boxFolderConfig").Checked)
        Assert.False(plugin.Item("boxFolders").Checked)
    End Sub

    <Fact>
    Public Sub ScanListsEveryJunkKindWithSizesAndCounts()
        ' keep.txt is the only name here that belongs to no junk kind. It must not appear in the
        ' rows.
        For Each name As String In {"a.tmp", "crude.nfo", ".DS_Store", "b.icns", "Thumbs.db", "Desktop.ini", "c.dmp", "keep.txt"}
            MakeFile(name)
        Next
        MakeFile(Path.Combine("__MACOSX", "._a"), 2048)
        Directory.CreateDirectory(Path.Combine(root, "empty"))
        plugin.Item("boxFolderConfig").Checked = True
        ' Checking boxFolders raises a warning dialog. Answering OK keeps the box checked, which
        ' the next assertion confirms, while Cancel unchecks it, as a later test shows.
        Plugin.AnswerDialogs(Nothing, "OK")
        plugin.Item("boxFolders").Checked = True
        Assert.True(plugin.Item("boxFolders").Checked)

        Scan()

        ' There are nine rows: the seven junk files, plus the __MACOSX and empty folders. These
        ' two folders are listed as folders with a trailing backslash, and ._a has no row of its
        ' own.
        Assert.Equal({"/.DS_Store|Mac File Cache", "/Desktop.ini|Folder Config File", "/Thumbs.db|Thumbnail Cache",
                      "/__MACOSX\|Mac Archive Metadata", "/a.tmp|Temporary File", "/b.icns|Incompatible Icon",
                      "/c.dmp|Memory Dump", "/crude.nfo|Torrent Tag", "/empty\|Empty Folder"}, Rows())
        Assert.Equal("1.00KB", list.Items.Cast(Of ListViewItem).First(Function(r) r.Text.EndsWith("a.tmp")).SubItems(1).Text)
        ' Seven files of 1KB plus the 2KB ._a inside __MACOSX give 9KB.
        Assert.Equal("Junk Size:  9KB", Label("lbJunkLabel"))
        Assert.Equal("Files Found: 10", Label("lbDisp"))
        Assert.Equal("Files Scanned: 9", Label("lbTotalScanned"))
        Assert.Equal("Scanning Completed.", Plugin.ToolTipText(CType(plugin.Item("ToolTip1"), ToolTip)))
        Assert.True(plugin.Item("btnClear").Enabled)
    End Sub

    <Fact>
    Public Sub UncheckedBoxListsNoneOfItsKindAndLargeTotalsShowInMegabytes()
        MakeFile("a.tmp")
        ' The file is 1536 * 1024 = 1,572,864 bytes, which is 1.5MB. a.tmp is excluded because
        ' boxTemp is unchecked, so the total is exactly "1.50MB".
        MakeFile("big.dmp", 1536 * 1024)
        plugin.Item("boxTemp").Checked = False

        Scan()

        Assert.Equal({"/big.dmp|Memory Dump"}, Rows())
        Assert.Equal("Junk Size:  1.50MB", Label("lbJunkLabel"))
    End Sub

    <Fact>
    Public Sub ScanWithNothingFoundSaysSo()
        MakeFile("keep.txt")
        Scan()
        Assert.Empty(list.Items)
        Assert.Equal("We couldn't find any junk files.", Plugin.ToolTipText(CType(plugin.Item("ToolTip1"), ToolTip)))
        Assert.False(plugin.Item("btnClear").Enabled)
    End Sub

    <Fact>
    Public Sub MissingFolderIsReportedAndNotScanned()
        ' The folder is never created. The existence check happens at the click itself, so the
        ' assertions follow without pumping.
        plugin.Item("txtPath").Text = Path.Combine(root, "missing")
        plugin.Item("btnScan").PerformClick()
        Assert.Equal("The specified folder does not exist.", Plugin.ToolTipText(CType(plugin.Item("ToolTip1"), ToolTip)))
        Assert.Equal("Scan Folder", plugin.Item("btnScan").Text)
        Assert.False(plugin.Item("AnalysisWorker").IsBusy)
    End Sub

    <Fact>
    Public Sub CancelStopsTheScanAndRestoresTheForm()
        ' 300 subfolders, each holding one .tmp file, make the walk long enough that the second
        ' click lands while the scan is still running.
        For i As Integer = 1 To 300
            MakeFile(Path.Combine("d" & i, "x.tmp"))
        Next
        plugin.Item("txtPath").Text = root
        plugin.Item("btnScan").PerformClick()
        Assert.Equal("Cancel", plugin.Item("btnScan").Text)
        plugin.Item("btnScan").PerformClick()

        Assert.Equal("Scan Folder", plugin.Item("btnScan").Text)
        Assert.True(plugin.Item("settings").Enabled)
        Assert.True(plugin.Item("txtPath").Enabled)
        ' Scan again at once: it waits until the cancelled walk has stopped.
        plugin.Item("btnScan").PerformClick()
        Assert.True(Plugin.Pump(Function() plugin.Item("btnScan").Enabled))
        ' The scan restarted above may have listed only part of the tree, so any count from 0 to
        ' 299 is accepted.
        Assert.InRange(list.Items.Count, 0, 299)

        Scan()
        ' A full scan after the cancel finds all 300 files, showing that the cancelled walk left
        ' nothing behind.
        Assert.Equal(300, list.Items.Count)
    End Sub

    <Fact>
    Public Sub EmptyFoldersAloneAreFound()
        MakeFile("a.tmp")
        Directory.CreateDirectory(Path.Combine(root, "empty"))
        ' Unchecking all five kinds leaves only empty folders, since boxFolderConfig is already
        ' off by default. a.tmp's absence from the rows confirms that boxTemp is off.
        For Each box As String In {"boxTemp", "boxTorrent", "boxMac", "boxThumbs", "boxDumps"}
            plugin.Item(box).Checked = False
        Next
        Plugin.AnswerDialogs(Nothing, "OK")
        plugin.Item("boxFolders").Checked = True

        Scan()

        Assert.Equal({"/empty\|Empty Folder"}, Rows())
    End Sub

    <Fact>
    Public Sub CancellingTheEmptyFolderWarningUnchecksTheBox()
        Plugin.AnswerDialogs(Nothing, "Cancel")
        plugin.Item("boxFolders").Checked = True
        Assert.False(plugin.Item("boxFolders").Checked)
    End Sub

    <Fact>
    Public Sub DeleteWithNothingSelectedDeletesEveryListedItem()
        ' The __MACOSX entry is listed as a folder. Deleting it must remove the whole folder, not
        ' just the file x.
        Dim files As String() = {MakeFile("a.tmp"), MakeFile("b.tmp"), MakeFile("c.dmp"), MakeFile(Path.Combine("__MACOSX", "x"))}
        Dim kept As String = MakeFile("keep.txt")
        Scan()
        Assert.Equal(4, list.Items.Count)

        plugin.Item("btnClear").PerformClick()

        Assert.Empty(list.Items)
        Assert.All(files, Sub(f) Assert.False(IO.File.Exists(f)))
        Assert.False(Directory.Exists(Path.Combine(root, "__MACOSX")))
        Assert.True(IO.File.Exists(kept))
        Assert.Equal("All files deleted successfully!", Plugin.ToolTipText(CType(plugin.Item("ToolTip1"), ToolTip)))
    End Sub

    <Fact>
    Public Sub DeleteRemovesOnlyTheSelectedRow()
        Dim files As String() = {MakeFile("a.tmp"), MakeFile("b.tmp"), MakeFile("c.tmp")}
        Scan()
        ' The row's Text is the full path that MakeFile returned, so it can be compared directly
        ' with the entries in files.
        Dim chosen As String = list.Items(0).Text
        list.Items(0).Selected = True

        plugin.Item("btnClear").PerformClick()

        ' Both sequences keep the order of files, so Assert.Equal checks that exactly the two
        ' unchosen paths still exist.
        Assert.Equal(files.Where(Function(f) f <> chosen), files.Where(Function(f) IO.File.Exists(f)))
        Assert.Equal(2, list.Items.Count)
    End Sub
End Class
