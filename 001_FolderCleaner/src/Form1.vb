' Scans a chosen folder tree on a background worker for junk items, lists them with size and type,
' and deletes the listed ones on request. A click on Scan starts AnalysisWorker, whose DoWork
' calls the recursive ScanFiles. ScanFiles never touches the list directly: it posts AddItems,
' AddFolder and AddAll to the UI thread through BeginInvoke, and DoWork finally posts
' CallCompletedSub. The fields that hold totals are reset in btnScan_Click before each run and are
' only written from the UI-thread handlers. btnClear_Click later deletes what the list holds,
' telling folders from files by a trailing backslash that AddFolder appends.
Imports System.IO
Imports System.Ninja
Imports System_Ninja.UI

Public Class Form1

    Private util As New System.Ninja.Utilities.UtilFunctions
    ''' <summary>
    ''' Counts every file enumerated during the whole walk, matched or not. It is never reset by
    ''' recursion, so each AddAll post shows the running total so far.
    ''' </summary>
    Private total_found_files As Double
    ''' <summary>
    ''' One reused row buffer whose indexes 0, 1 and 2 match the Path, Size and Type columns built
    ''' in Form1_Load.
    ''' </summary>
    Private str(2) As String
    ''' <summary>
    ''' Running sum of listed sizes in the unit shown as KB; it drives the Junk Size label.
    ''' </summary>
    Private cumulative_file_size As Double

    Dim folder_to_scan As String
    Dim files_found As Integer
    ''' <summary>
    ''' Set on the UI thread before the worker starts and read by AddAll to prefix the scanned
    ''' count.
    ''' </summary>
    Public string_files_scanned As String

    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        'Initialise the column headers.
        lb.Columns.Clear()

        ' Column order must match the str indexes filled by AddFolder and AddItems.
        lb.Columns.Add(plugin_call_string("Path"), 245, HorizontalAlignment.Left)
        lb.Columns.Add(plugin_call_string("Size"), 50, HorizontalAlignment.Left)
        lb.Columns.Add(plugin_call_string("Type"), 70, HorizontalAlignment.Left)

    End Sub

    Private Sub btnScan_Click(sender As System.Object, e As System.EventArgs) Handles btnScan.Click

        ' The button text doubles as the scan state, so this branch starts a scan and the one
        ' below cancels it.
        If btnScan.Text = plugin_call_string("Scan Folder") Then

            If Me.txtPath.Text = "" Then
                ' If the dialog is cancelled the path stays empty, DirectoryExists fails below and
                ' only the tooltip appears.
                btnBrowse.PerformClick()
            End If

            folder_to_scan = Me.txtPath.Text

            If My.Computer.FileSystem.DirectoryExists(folder_to_scan) = False Then
                Me.ToolTip1.Show(plugin_call_string("The specified folder does not exist."), Me, 2000)
                Exit Sub
            Else
                Me.txtPath.Enabled = False
                Me.Cursor = Cursors.WaitCursor
                ' Counters and the list are reset here rather than in the worker, because the
                ' worker's posted handlers add to them.
                files_found = 0

                Me.lbJunkLabel.Text = plugin_call_string("Junk Size:")
                Me.lbDisp.Text = plugin_call_string("Files Found:")

                cumulative_file_size = 0
                total_found_files = 0
                settings.Enabled = False
                lb.Items.Clear()
                Me.btnScan.Text = plugin_call_string("Cancel")
                Me.string_files_scanned = plugin_call_string("Files Scanned:")

                ' Progress reporting is off because results reach the UI through BeginInvoke
                ' posts, not ReportProgress.
                AnalysisWorker.WorkerReportsProgress = False
                AnalysisWorker.WorkerSupportsCancellation = True
                AnalysisWorker.RunWorkerAsync()
            End If

        ElseIf btnScan.Text = plugin_call_string("Cancel") Then
            ' The worker still posts CallCompletedSub when DoWork returns, so scan_completed can
            ' run again after this call. Scan stays disabled until the worker has stopped, so no
            ' new scan starts while it is busy.
            AnalysisWorker.CancelAsync()
            Me.AnalysisWorker.Dispose()
            scan_completed()
            btnScan.Enabled = False
        End If
    End Sub

    Private Sub AnalysisWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles AnalysisWorker.RunWorkerCompleted
        ' Runs after every worker run; it matters after a cancel, which left the button disabled
        ' until the worker had stopped.
        btnScan.Enabled = True
    End Sub

    Private Sub CallCompletedSub(ByVal single_script As Boolean)
        scan_completed()
    End Sub

    ''' <summary>
    ''' Restores the idle UI. Clear is enabled only when rows exist, and the tooltip picks its
    ''' message by the row count.
    ''' </summary>
    Private Sub scan_completed()
        settings.Enabled = True
        Me.btnScan.Text = plugin_call_string("Scan Folder")
        Me.txtPath.Enabled = True

        If lb.Items.Count <> 0 Then
            btnClear.Enabled = True
        Else
            btnClear.Enabled = False
        End If

        If lb.Items.Count = 0 Then
            ToolTip1.Show(plugin_call_string("We couldn't find any junk files."), Me.lbJunkLabel, 4000)
        Else
            ToolTip1.Show(plugin_call_string("Scanning Completed."), Me.lbJunkLabel, 4000)
        End If

        GC.Collect()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub AnalysisWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles AnalysisWorker.DoWork


        ' With none of the six file-type boxes nor Empty Folders checked, nothing is walked. The
        ' completion post below still runs.
        If boxDumps.Checked = False And boxFolderConfig.Checked = False And boxMac.Checked = False And boxThumbs.Checked = False And boxTemp.Checked = False And boxTorrent.Checked = False And boxFolders.Checked = False Then

        Else
            ScanFiles(folder_to_scan, "*.*")
        End If

        ' Posted after all of ScanFiles's own posts, so on the UI thread the completion step runs
        ' after every queued row and count update.
        Me.lb.BeginInvoke(New EndRoutine(AddressOf CallCompletedSub), New Object() {False})
    End Sub

    ''' <summary>
    ''' These delegate signatures match CallCompletedSub, AddAll, AddItems and AddFolder so those
    ''' can be posted with BeginInvoke and an argument array.
    ''' </summary>
    Delegate Sub EndRoutine(ByVal single_script As Boolean)
    Delegate Sub AddFile(ByVal num As Double)
    Delegate Sub AddValue(ByVal item As String, ByVal type As String)
    Delegate Sub AddDirectory(ByVal item As String, ByVal type As String)


    ''' <summary>
    ''' Depth first: every subfolder is checked for folder-level junk and recursed into before this
    ''' folder's files are tested. Each file name is compared against each enabled category in turn.
    ''' </summary>
    Public Sub ScanFiles(ByVal rootFolder As String, ByVal fileExtension As String)
        Dim Dir() As String
        Dim di As String

        Try
            Dir = Directory.GetDirectories(rootFolder)

            For Each d As String In Dir
                If boxMac.Checked = True Then
                    ' The separator is prefixed so only a folder named exactly __MACOSX matches,
                    ' not one that merely ends in those letters.
                    If d.EndsWith(Path.DirectorySeparatorChar & "__MACOSX") Then
                        ' The trailing backslash marks the row as a folder for AddFolder's size
                        ' lookup and for btnClear_Click.
                        lb.BeginInvoke(New AddDirectory(AddressOf AddFolder), New Object() {d + "\", "Mac Archive Metadata"})
                    End If
                End If

                If boxFolders.Checked = True Then
                    Try
                        ' Only this subfolder's direct files and folders are counted, so a folder
                        ' holding just empty folders is not itself listed. Errors here skip only
                        ' that folder.
                        If util.FileCount(d, False) = 0 And util.FolderCount(d, False) = 0 Then
                            lb.BeginInvoke(New AddDirectory(AddressOf AddFolder), New Object() {d + "\", "Empty Folder"})
                        End If
                    Catch ex As Exception

                    End Try
                End If

                ScanFiles(d, fileExtension)
                ' Cancellation is checked after each subfolder's full walk, so a cancel takes
                ' effect once the current branch returns; this exit posts no AddAll.
                If AnalysisWorker.CancellationPending Then
                    AnalysisWorker.Dispose()
                    Exit Sub
                End If
            Next

            ' The pattern from DoWork is "*.*", so every file here is counted and then tested.
            For Each di In Directory.GetFiles(rootFolder, fileExtension) 'Process files in this folder that match the extension    
                total_found_files += 1

                ' Each category below lists a file only when util.FileInUse returns False for it.
                If boxTemp.Checked = True Then
                    If Path.GetExtension(di) = ".tmp" Then
                        If util.FileInUse(di) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {di, "Temporary File"})
                        End If
                    End If
                End If

                If boxTorrent.Checked = True Then
                    ' Exact file-name matches; each one found is tagged the same way.
                    If Path.GetFileName(di) = "Torrent downloaded from Demonoid.com.txt" Then
                        If util.FileInUse(di) = False Then
                            Me.lb.BeginInvoke(New AddValue(AddressOf Me.AddItems), New Object() {di, "Torrent Tag"})
                        End If
                    End If

                    If Path.GetFileName(di) = "crude.nfo" Then
                        If util.FileInUse(di) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {di, "Torrent Tag"})
                        End If
                    End If

                    If Path.GetFileName(di) = "Torrent downloaded from Rarbg.com.txt" Then
                        If util.FileInUse(di) = False Then
                            Me.lb.BeginInvoke(New AddValue(AddressOf Me.AddItems), New Object() {di, "Torrent Tag"})
                        End If
                    End If

                    If Path.GetFileName(di) = "www.torrentkit.com.txt" Then
                        If util.FileInUse(di) = False Then
                            Me.lb.BeginInvoke(New AddValue(AddressOf Me.AddItems), New Object() {di, "Torrent Tag"})
                        End If
                    End If

                    If Path.GetFileName(di) = "tracked_by_h33t_com.txt" Then
                        If util.FileInUse(di) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {di, "Torrent Tag"})
                        End If
                    End If

                    If Path.GetFileName(di) = "Torrent verified and recommended by vertor.com.txt" Then
                        If util.FileInUse(di) = False Then
                            Me.lb.BeginInvoke(New AddValue(AddressOf Me.AddItems), New Object() {di, "Torrent Tag"})
                        End If
                    End If

                    If Path.GetFileName(di) = "file_id.diz" Then
                        If util.FileInUse(di) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {di, "Torrent Tag"})
                        End If
                    End If

                    If Path.GetFileName(di) = "Torrent downloaded from extratorrent.com.txt" Then
                        If util.FileInUse(di) = False Then
                            Me.lb.BeginInvoke(New AddValue(AddressOf Me.AddItems), New Object() {di, "Torrent Tag"})
                        End If
                    End If

                    If Path.GetFileName(di) = "www.Torrentday.com.txt" Then
                        If util.FileInUse(di) = False Then
                            Me.lb.BeginInvoke(New AddValue(AddressOf Me.AddItems), New Object() {di, "Torrent Tag"})
                        End If
                    End If
                End If

                If boxMac.Checked = True Then
                    ' Path.GetExtension returns the text from the last dot, so a file named just
                    ' .DS_Store yields ".DS_Store" and matches.
                    If Path.GetExtension(di) = ".DS_Store" Then
                        If util.FileInUse(di) = False Then
                            Me.lb.BeginInvoke(New AddValue(AddressOf Me.AddItems), New Object() {di, "Mac File Cache"})
                        End If
                    End If

                    If Path.GetExtension(di) = ".icns" Then
                        If util.FileInUse(di) = False Then
                            Me.lb.BeginInvoke(New AddValue(AddressOf Me.AddItems), New Object() {di, "Incompatible Icon"})
                        End If
                    End If
                End If

                If boxThumbs.Checked = True Then
                    If Path.GetFileName(di) = "Thumbs.db" Then
                        If util.FileInUse(di) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {di, "Thumbnail Cache"})
                        End If
                    End If
                End If

                If boxFolderConfig.Checked = True Then
                    If Path.GetFileName(di) = "Desktop.ini" Then
                        If util.FileInUse(di) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {di, "Folder Config File"})
                        End If
                    End If
                End If

                If boxDumps.Checked = True Then
                    If Path.GetExtension(di) = ".dmp" Then
                        If util.FileInUse(di) = False Then
                            lb.BeginInvoke(New AddValue(AddressOf AddItems), New Object() {di, "Memory Dump"})
                        End If
                    End If
                End If

            Next
        Catch ex1 As Exception 'Catch the exception when the access is denied.

            ' An exception from GetDirectories or GetFiles skips the rest of this folder, files
            ' included. Unless a cancel is pending, the count below is still posted.
            If AnalysisWorker.CancellationPending Then
                AnalysisWorker.Dispose()
                Exit Sub
            End If
        End Try

        ' check only end of scan, coz too many things to check
        lbEach.BeginInvoke(New AddFile(AddressOf AddAll), New Object() {total_found_files})
    End Sub

    ''' <summary>
    ''' Runs on the UI thread; nums is the running file total at the moment the post was made.
    ''' </summary>
    Public Sub AddAll(ByVal nums As Double)
        Try
            Me.lbTotalScanned.Text = string_files_scanned & " " & nums
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds a folder row. Its size comes from util.GetContentsSize as a string, and files_found
    ''' also grows by the folder's file count, though lbDisp is not refreshed here.
    ''' </summary>
    Public Sub AddFolder(ByVal items As String, ByVal types As String)
        Dim file_size As String
        Dim file_size_formatted As Double

        file_size = util.GetContentsSize(items, True)
        cumulative_file_size = cumulative_file_size + CDbl(file_size)
        ' FormatNumber returns a rounded string, converted back to Double here. With a total of
        ' 1536, 1536 > 1024, so the label shows 1536 / 1024 = 1.5 as "1.5MB".
        file_size_formatted = FormatNumber(cumulative_file_size, 2)

        If file_size_formatted > 1024 Then
            Dim show_size As Double
            show_size = (cumulative_file_size / 1024)
            show_size = FormatNumber(show_size, 2)
            lbJunkLabel.Text = plugin_call_string("Junk Size:") & "  " & show_size & "MB"
        Else
            lbJunkLabel.Text = plugin_call_string("Junk Size:") & "  " & file_size_formatted & "KB"
        End If

        ' Formatting happens after the size was added, so the running sum keeps full precision.
        file_size = FormatNumber(file_size, 2)

        str(0) = items
        str(1) = file_size + "KB"
        str(2) = types
        lb.Items.Add(New ListViewItem(str))
        files_found = files_found + 1
        files_found = files_found + CInt(util.FileCount(items, True))
    End Sub

    ''' <summary>
    ''' Adds a file row and refreshes both labels. Any failure, such as the file vanishing before
    ''' its size is read, drops the row silently and leaves the totals unchanged.
    ''' </summary>
    Public Sub AddItems(ByVal items As String, ByVal types As String)
        Dim show_size, total_files_size As Double
        Try
            show_size = util.GetSizeKB(items)
            cumulative_file_size = cumulative_file_size + show_size 'Add the size of the current file to the total file size

            total_files_size = FormatNumber(cumulative_file_size, 2)

            ' Here the MB figure is concatenated straight from FormatNumber, so 1536 shows as
            ' "1.50MB", unlike AddFolder's "1.5MB".
            If total_files_size > 1024 Then
                lbJunkLabel.Text = plugin_call_string("Junk Size:") + "  " + FormatNumber(cumulative_file_size / 1024, 2) + "MB"
            Else
                lbJunkLabel.Text = plugin_call_string("Junk Size:") & "  " & total_files_size & "KB"
            End If

            str(0) = items
            str(1) = FormatNumber(show_size, 2) + "KB"
            ' The type label goes through plugin_call_string, while AddFolder stores its type text
            ' unchanged.
            str(2) = plugin_call_string(types)
            lb.Items.Add(New ListViewItem(str))
            files_found = files_found + 1
            lbDisp.Text = plugin_call_string("Files Found:") & " " & files_found
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click
        Dim fd As FolderBrowserDialog = New FolderBrowserDialog

        ' Only existing folders can be picked, since the path is scanned, not created.
        fd.ShowNewFolderButton = False

        If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtPath.Text = fd.SelectedPath
        End If

    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        Dim delCount As Integer
        Me.Cursor = Cursors.WaitCursor

        delCount = 0
        ' With no row selected, every row is processed; otherwise only the selected ones.
        Dim nothingSelected As Boolean = lb.SelectedItems.Count = 0

        ' Iterating a copied array allows lit.Remove inside the loop without disturbing
        ' enumeration.
        For Each lit As ListViewItem In lb.Items.Cast(Of ListViewItem).ToArray()
            Dim listName As String

            listName = lit.SubItems(0).Text

            If lit.Selected = True Or nothingSelected Then

                delCount = delCount + 1

                ' Rows ending in a backslash came from AddFolder and are deleted with their
                ' contents.
                If listName.EndsWith("\") Then
                    If My.Computer.FileSystem.DirectoryExists(listName) Then

                        Try
                            My.Computer.FileSystem.DeleteDirectory(listName, FileIO.DeleteDirectoryOption.DeleteAllContents)
                        Catch ex As Exception
                            ' The row stays, so the failure shows in the list.
                            Continue For
                        End Try

                    End If

                Else

                    If My.Computer.FileSystem.FileExists(listName) Then
                        Try
                            My.Computer.FileSystem.DeleteFile(listName)
                        Catch ex As Exception
                            ' As with folders, a failed delete keeps the row.
                            Continue For
                        End Try

                    End If

                End If

                ' The row is removed when the item was deleted or the path no longer existed.
                lit.Remove()

                ' delCount counts processed rows, failures included, so messages are pumped after
                ' every 101 rows to keep the window responsive.
                If delCount > 100 Then
                    Application.DoEvents()
                    delCount = 0
                End If

            End If

        Next

        ' The success tooltip appears only when every row is gone, so a partial failure shows no
        ' message.
        If lb.Items.Count = 0 Then
            ToolTip1.Show(plugin_call_string("All files deleted successfully!"), Me.btnClear, 2000)
            btnClear.Enabled = False
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub boxFolders_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles boxFolders.CheckedChanged
        If boxFolders.Checked = True Then

            Dim msg As DialogResult

            ' Shown only when the box becomes checked. Unchecking raises this handler again with
            ' Checked False, so no prompt appears.
            msg = DevComponents.DotNetBar.MessageBoxEx.Show(plugin_call_string("Warning. This option will prompt you to delete all empty folders within the specified location.") + Environment.NewLine + _
            plugin_call_string("Use with caution, as running this tool on system drives could have severe consequences.") + Environment.NewLine + _
             Environment.NewLine + _
            plugin_call_string("You may need to run this tool multiple times, as folders containing empty nested folders") + Environment.NewLine + _
            plugin_call_string("are not detected."), _
            plugin_call_string("Caution!"), MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation)

            If msg = Windows.Forms.DialogResult.Cancel Then
                ' Cancel reverts the checkbox, so the empty-folder scan stays off.
                boxFolders.Checked = False
            End If
        End If
    End Sub
End Class
