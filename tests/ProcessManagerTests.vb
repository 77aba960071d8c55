Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>
''' Checks the process-manager plug-in inside the host: its columns, refreshing, ending selected
''' processes and sorting by header. xUnit creates a new instance for each test, so every test loads
''' its own plug-in and starts with an empty process list and a fresh temporary folder. StartSleeper
''' runs a renamed copy of sleep so a test can find exactly its own process by name. Dispose kills
''' any of those processes still running, closes the host window and removes the folder.
''' </summary>
Public Class ProcessManagerTests
    Implements IDisposable

    Private ReadOnly plugin As New Plugin("ProcessManager.dll")
    Private ReadOnly list As ListView = CType(plugin.Item("lvProcess"), ListView)
    Private ReadOnly started As New List(Of Process)
    ''' <summary>
    ''' Random suffix, so parallel or repeated runs never share a folder; it is created only when a
    ''' sleeper is first started.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "pm-" & Guid.NewGuid().ToString("N"))

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p As Process In started
            ' A test may already have ended a process, so only live ones are killed.
            If Not p.HasExited Then p.Kill()
        Next
        plugin.Dispose()
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
    End Sub

    ''' <summary>Starts a copy of sleep under a name of its own and returns that name.</summary>
    Private Function StartSleeper() As String
        ' The process name comes from the executable's file name, so a random eight-character name
        ' lets GetProcessesByName and Row match this one process only.
        Dim name As String = "slp" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Directory.CreateDirectory(folder)
        File.Copy("/bin/sleep", Path.Combine(folder, name))
        Process.Start("chmod", "+x " & Path.Combine(folder, name)).WaitForExit()
        ' Sixty seconds outlasts any test here; Dispose ends it sooner.
        started.Add(Process.Start(Path.Combine(folder, name), "60"))
        ' Waits up to 5 s until the process is visible to the system; the plug-in's list is not
        ' refreshed by this.
        Assert.True(Plugin.Pump(Function() Process.GetProcessesByName(name).Length = 1, 5000))
        Return name
    End Function

    Private Function Row(ByVal name As String) As ListViewItem
        ' Column 1 shows the process name with ".exe" appended, so "slp1a2b3c4d" is found as
        ' "slp1a2b3c4d.exe".
        Return list.Items.Cast(Of ListViewItem).FirstOrDefault(Function(r) r.SubItems(1).Text = name & ".exe")
    End Function

    Private Sub ClickHeader(ByVal column As Integer)
        ' OnColumnClick is protected, so it is called by reflection; this raises ColumnClick as a
        ' real header click would.
        GetType(ListView).GetMethod("OnColumnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(list, {New ColumnClickEventArgs(column)})
    End Sub

    Private Function Column(ByVal index As Integer) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(index).Text).ToArray()
    End Function

    <Fact>
    Public Sub OpensInTheHostListingTheRunningProcesses()
        Assert.Same(plugin.Window, plugin.Form.Parent)
        Assert.Equal({"程序名称", "进程", "PID", "内存", "状态"}, list.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text).ToArray())
        Dim self As Process = Process.GetCurrentProcess()
        Dim mine As ListViewItem = list.Items.Cast(Of ListViewItem).Single(Function(r) r.SubItems(2).Text = self.Id.ToString())
        Assert.Equal(self.ProcessName & ".exe", mine.SubItems(1).Text)
        Assert.EndsWith(" KB", mine.SubItems(3).Text)
    End Sub

    <Fact>
    Public Sub RefreshListsStartedAndDropsEndedProcesses()
        Dim name As String = StartSleeper()
        ' The list is not updated by itself: a process started after loading appears only once
        ' Refresh is clicked.
        Assert.Null(Row(name))

        plugin.Item("btnRefresh").PerformClick()
        Assert.Equal(started(0).Id.ToString(), Row(name).SubItems(2).Text)

        started(0).Kill()
        started(0).WaitForExit()
        plugin.Item("btnRefresh").PerformClick()
        Assert.Null(Row(name))
    End Sub

    <Fact>
    Public Sub EndsEveryAdjacentSelectedProcess()
        Dim first As String = StartSleeper()
        Dim second As String = StartSleeper()
        plugin.Item("btnRefresh").PerformClick()
        ' Both rows must be next to each other before selecting them; the test checks this rather
        ' than assuming it.
        Assert.Equal(list.Items.IndexOf(Row(first)) + 1, list.Items.IndexOf(Row(second)))
        Row(first).Selected = True
        Row(second).Selected = True

        plugin.Item("btnEndProcess").PerformClick()

        ' WaitForExit(5000) on each started process proves the plug-in ended both.
        Assert.True(started.All(Function(p) p.WaitForExit(5000)))
        Assert.Null(Row(first))
        Assert.Null(Row(second))
    End Sub

    <Fact>
    Public Sub HeaderClicksSortNumericallyBothWaysAndMoveTheMarker()
        ClickHeader(2)
        Dim ids As Integer() = Column(2).Select(Function(t) CInt(t)).ToArray()
        Assert.Equal(ids.OrderBy(Function(i) i), ids)
        ' The first click sorts ascending and prefixes the header with "> "; a second click on the
        ' same column reverses to "< ".
        Assert.Equal("> PID", list.Columns(2).Text)

        ClickHeader(2)
        ids = Column(2).Select(Function(t) CInt(t)).ToArray()
        Assert.Equal(ids.OrderByDescending(Function(i) i), ids)
        Assert.Equal("< PID", list.Columns(2).Text)

        ClickHeader(1)
        ' Clicking another column removes the marker from the old header.
        Assert.Equal("PID", list.Columns(2).Text)
        Assert.Equal("> 进程", list.Columns(1).Text)
        Assert.Equal(Column(1).OrderBy(Function(t) t, StringComparer.CurrentCulture), Column(1))
    End Sub

    <Fact>
    Public Sub SorterComparesDatesAsDatesAndElseAsText()
        Dim sorterType As Type = plugin.Form.GetType().GetNestedType("clsListviewSorter")
        Dim ascending As IComparer = CType(Activator.CreateInstance(sorterType, 0, SortOrder.Ascending), IComparer)
        Dim descending As IComparer = CType(Activator.CreateInstance(sorterType, 0, SortOrder.Descending), IComparer)
        ' As text, "10 January 2021" sorts before "9 March 2020", so these two only order
        ' correctly when compared as dates.
        Dim earlier As New ListViewItem("9 March 2020"), later As New ListViewItem("10 January 2021")
        Dim a As New ListViewItem("apple"), b As New ListViewItem("banana")

        Assert.True(ascending.Compare(earlier, later) < 0)
        Assert.True(descending.Compare(earlier, later) > 0)
        Assert.True(ascending.Compare(a, b) < 0)
        Assert.True(descending.Compare(a, b) > 0)
    End Sub
End Class
