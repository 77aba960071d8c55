Imports System.IO
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' Runs the system-analysis plug-in against a fixed set of device data instead of the real machine.
''' Before each plug-in is created, the constructor writes a text file of WMI-style sections, points
''' WMI_REPOSITORY at it, and stores a DigitalProductId value in the registry. Every device value
''' has the form "cpu1-Name" or "disk0-Size", so a row shows which instance and property it came
''' from. Tab contents load in background workers while the host's progress bar is visible, so tests
''' wait for both the row count and the bar to hide. Dispose undoes the registry value, the variable
''' and the file.
''' </summary>
Public Class SystemAnalysisTests
    Implements IDisposable

    Private Const VersionKey As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion"
    Private ReadOnly repository As String = Path.GetTempFileName()
    Private plugin As Plugin

    ''' <summary>Two instances of each device class, every value naming its instance and WMI property.</summary>
    Public Sub New()
        Dim text As New Text.StringBuilder
        ' Instances are written interleaved: cpu0, disk0, cpu1, disk1. The tests then expect only
        ' cpu0 on the processor tab and the chosen disk on the drive tab.
        For i As Integer = 0 To 1
            text.AppendLine("[Win32_Processor]")
            ' 22 properties, matching the 22 rows the processor test waits for.
            For Each prop As String In ("DeviceID Name Status Manufacturer Caption Architecture NumberOfCores ProcessorType AddressWidth Availability CurrentClockSpeed " &
                                        "MaxClockSpeed CurrentVoltage DataWidth ExtClock L2CacheSize L2CacheSpeed L3CacheSize L3CacheSpeed PowerManagementSupported SocketDesignation VoltageCaps").Split(" "c)
                text.AppendLine(prop & "=cpu" & i & "-" & prop)
            Next
            text.AppendLine("[Win32_DiskDrive]")
            ' 17 properties are written but the drive tab is expected to show 16 rows.
            For Each prop As String In ("DeviceID Caption Model BytesPerSector FirmwareRevision InterfaceType MediaType Partitions PNPDeviceID SectorsPerTrack " &
                                        "SerialNumber TotalCylinders TotalHeads TotalSectors TotalTracks TracksPerCylinder Size").Split(" "c)
                text.AppendLine(prop & "=disk" & i & "-" & prop)
            Next
        Next
        ' DriveType 3 is expected to show as "Local Disk" and 2 as "Removable Disk" in the
        ' logical-disk box and rows.
        text.AppendLine("[Win32_LogicalDisk]" & vbLf & "DeviceID=C:" & vbLf & "Caption=C:" & vbLf & "Description=Local Fixed Disk" & vbLf & "DriveType=3" & vbLf &
                        "FileSystem=NTFS" & vbLf & "VolumeSerialNumber=1234ABCD" & vbLf & "Size=500107862016" & vbLf & "FreeSpace=104857600000")
        text.AppendLine("[Win32_LogicalDisk]" & vbLf & "DeviceID=D:" & vbLf & "Caption=D:" & vbLf & "DriveType=2" & vbLf & "Size=1048576" & vbLf & "FreeSpace=0")
        text.AppendLine("[Win32_BaseBoard]" & vbLf & "Product=P8Z77" & vbLf & "Manufacturer=ASUS" & vbLf & "SerialNumber=MB-42" & vbLf & "Version=Rev 1.0")
        ' BIOSCharacteristics appears twice, so the BIOS tab must show one row for each
        ' occurrence.
        text.AppendLine("[Win32_BIOS]" & vbLf & "Manufacturer=AMI" & vbLf & "Caption=BIOS Date: 01/02/12" & vbLf & "CurrentLanguage=en|US" & vbLf & "ReleaseDate=20120102" & vbLf &
                        "SMBIOSBIOSVersion=0906" & vbLf & "SMBIOSMajorVersion=2" & vbLf & "SMBIOSMinorVersion=7" & vbLf & "BIOSCharacteristics=7" & vbLf & "BIOSCharacteristics=11")
        File.WriteAllText(repository, text.ToString())
        ' Set before the plug-in is constructed at the end of this method; the tab tests expect
        ' their rows to come from the sections above.
        Environment.SetEnvironmentVariable("WMI_REPOSITORY", repository)
        Dim productId(163) As Byte
        Dim number As Byte() = {255, 143, 180, 217, 254, 35, 72, 109, 146, 183, 220, 1, 38, 75, 112, 3, 255}
        number.CopyTo(productId, 51)
        ' A 164-byte value, with the bytes copied in starting at index 51; the operating-system
        ' test expects it to show as the serial key row.
        Registry.LocalMachine.CreateSubKey(VersionKey).SetValue("DigitalProductId", productId, RegistryValueKind.Binary)
        plugin = New Plugin("SystemAnalysis.dll")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        plugin.Dispose()
        ' False stops the call from throwing when a test has already deleted the value.
        Registry.LocalMachine.CreateSubKey(VersionKey).DeleteValue("DigitalProductId", False)
        Environment.SetEnvironmentVariable("WMI_REPOSITORY", Nothing)
        File.Delete(repository)
    End Sub

    Private Sub ChooseTab(ByVal name As String)
        ' Item returns Object, so this assignment is late-bound; setting SelectedTab is what
        ' starts that tab's loading.
        plugin.Item("tabAnalysis").SelectedTab = plugin.Item(name)
    End Sub

    Private Function List(ByVal name As String) As ListView
        Return CType(plugin.Item(name), ListView)
    End Function

    Private Function Rows(ByVal name As String) As String()
        Return List(name).Items.Cast(Of ListViewItem).Select(Function(r) r.SubItems(0).Text & "=" & r.SubItems(1).Text).ToArray()
    End Function

    ''' <summary>Waits for the list's rows and for the host's marquee to be hidden again.</summary>
    Private Function WaitForRows(ByVal name As String, ByVal count As Integer) As String()
        ' Pump waits up to its default 10 s. The row count alone is not enough, since the marquee
        ' is hidden only after the worker finishes.
        Assert.True(Plugin.Pump(Function() List(name).Items.Count = count AndAlso Not plugin.Host("progress").Visible))
        ' Pumps a further 200 ms so that any late additions would appear before the rows are read.
        Plugin.Pump(Function() False, 200)
        Return Rows(name)
    End Function

    Private Function Texts(ByVal items As IEnumerable) As String()
        Return items.Cast(Of Object).Select(Function(i) CStr(i.Text)).ToArray()
    End Function

    <Fact>
    Public Sub OpensInTheHostWithTheOperatingSystemRows()
        Assert.Same(plugin.Window, plugin.Form.Parent)
        Dim strip As ToolStrip = CType(plugin.Item("tabAnalysis"), Control).Controls.OfType(Of ToolStrip).Single()
        Assert.Equal({"Operating System", "Hard Drives", "Processor", "Logical Disks", "Motherboard", "BIOS"}, Texts(strip.Items))
        Dim shown As String() = Rows("lbWindows")
        ' The first rows come straight from Environment, so they are compared with the same calls;
        ' uptime varies and is only matched by its form.
        Assert.Equal({"Windows Version=" & Environment.OSVersion.ToString(), "Machine Name=" & Environment.MachineName}, shown.Take(2).ToArray())
        Assert.Matches("^System Uptime \(minutes\)=\d+$", shown(2))
        Assert.Equal({"CLR Version=" & Environment.Version.ToString(), "Current User Name=" & Environment.UserName,
                      "System Directory Path=" & Environment.SystemDirectory, "Windows Serial Key=VPJ4K-92VB7-QKGJ6-6DY2Q-9Q3BX"}, shown.Skip(3).ToArray())
    End Sub

    <Fact>
    Public Sub AbsentProductIdGivesAnEmptySerialRow()
        ' The serial row is built when the plug-in loads, so the value is removed between closing
        ' and reopening it.
        plugin.Dispose()
        Registry.LocalMachine.CreateSubKey(VersionKey).DeleteValue("DigitalProductId", False)
        plugin = New Plugin("SystemAnalysis.dll")
        Assert.Equal("Windows Serial Key=", Rows("lbWindows").Last())
    End Sub

    <Fact>
    Public Sub ProcessorTabShowsTheFirstProcessorWithTheMarquee()
        ChooseTab("tabProcessor")
        ' The marquee must show as soon as the tab is chosen, before any rows arrive.
        Assert.True(plugin.Host("progress").Visible)
        Dim shown As String() = WaitForRows("lbProcessor", 22)
        Assert.All(shown, Sub(r) Assert.Contains("=cpu0-", r))
        Assert.Equal("Name=cpu0-Name", shown(0))
        Assert.Contains("Number of cores=cpu0-NumberOfCores", shown)
        Assert.Contains("External Clock Frequency=cpu0-ExtClock", shown)
        Assert.Contains("Socket=cpu0-SocketDesignation", shown)
        Assert.Equal("Voltage Cap=cpu0-VoltageCaps", shown.Last())
    End Sub

    <Fact>
    Public Sub HardDrivesTabListsEachDriveAndTheChosenOnesRows()
        ChooseTab("tabHDD")
        Dim box As ComboBox = CType(plugin.Item("boxHDD"), ComboBox)
        ' A prompt comes first, then one Caption for each Win32_DiskDrive section.
        Assert.Equal({"Please select a hard drive:", "disk0-Caption", "disk1-Caption"}, box.Items.Cast(Of String).ToArray())
        ' Index 2 skips the prompt and the first drive, so every row must come from disk1.
        box.SelectedIndex = 2
        Dim shown As String() = WaitForRows("lbHDD", 16)
        Assert.All(shown, Sub(r) Assert.Contains("=disk1-", r))
        Assert.Equal("Name=disk1-Caption", shown(0))
        Assert.Equal("Total Size In Bytes=disk1-Size", shown.Last())
    End Sub

    <Fact>
    Public Sub LogicalDisksTabComputesSizesOfTheChosenDisk()
        ChooseTab("tabLogical")
        Dim box As ComboBox = CType(plugin.Item("boxLogical"), ComboBox)
        Assert.Equal({"Please select a disk drive:", "Local Disk (C:)", "Removable Disk (D:)"}, box.Items.Cast(Of String).ToArray())
        box.SelectedIndex = 1
        ' Expected sizes: 500107862016 / 1048576 ≈ 476940.02 gives 476940MB, and / 1073741824 ≈
        ' 465.76 gives 465GB, so fractions are dropped, not rounded. Free space 104857600000 is
        ' exactly 100000MB and about 97.66GB. 104857600000 / 500107862016 ≈ 0.209670 gives 20.97%.
        Assert.Equal({"Local Disk:=(C:)", "Description:=Local Fixed Disk", "Drive Type:=Local Disk", "File System:=NTFS", "Serial Number:=1234ABCD",
                      "Total size in Bytes:=500107862016B", "Total Size in Megabytes:=476940MB", "Total Size in Gigabytes:=465GB",
                      "Free Space in Bytes:=104857600000B", "Free Space in Megabytes:=100000MB", "Free Space in Gigabytes:=97GB",
                      "Space Remaining:=20.97%"}, WaitForRows("lbLogical", 12))
    End Sub

    <Fact>
    Public Sub ComingBackToADriveTabAddsNoEntriesAndThePromptStartsNoWorker()
        ' Each drive tab is chosen twice; its box must still hold only the prompt and two entries.
        For Each tab As String In {"tabHDD", "tabLogical", "tabOS", "tabHDD", "tabLogical"}
            ChooseTab(tab)
        Next
        Assert.Equal(3, CType(plugin.Item("boxHDD"), ComboBox).Items.Count)
        Assert.Equal(3, CType(plugin.Item("boxLogical"), ComboBox).Items.Count)

        CType(plugin.Item("boxLogical"), ComboBox).SelectedIndex = 2
        WaitForRows("lbLogical", 12)
        ' Choosing the prompt must leave the worker idle and the 12 rows of D: in place.
        CType(plugin.Item("boxLogical"), ComboBox).SelectedIndex = 0
        Assert.False(plugin.Item("ThreadLogicalDisks").IsBusy)
        Assert.Equal(12, List("lbLogical").Items.Count)
    End Sub

    <Fact>
    Public Sub AnotherTabFinishingKeepsTheBusyDriveBoxDisabled()
        Dim release As New Threading.ManualResetEventSlim()
        ' An extra DoWork handler holds the logical-disk worker busy until release is set, or for
        ' at most 10 s.
        AddHandler CType(plugin.Item("ThreadLogicalDisks"), ComponentModel.BackgroundWorker).DoWork, Sub() release.Wait(10000)
        ChooseTab("tabLogical")
        CType(plugin.Item("boxLogical"), ComboBox).SelectedIndex = 1
        ChooseTab("tabBIOS")
        WaitForRows("lbBIOS", 9)
        ' The BIOS worker finishing must not enable the logical-disk box while its own worker is
        ' still running.
        Assert.False(plugin.Item("boxLogical").Enabled)

        release.Set()
        Assert.True(Plugin.Pump(Function() plugin.Item("boxLogical").Enabled))
        Assert.Equal(12, List("lbLogical").Items.Count)
    End Sub

    <Fact>
    Public Sub MotherboardTabShowsItsFourRows()
        ChooseTab("tabMotherboard")
        Assert.Equal({"Product:=P8Z77", "Manufacturer:=ASUS", "Serial Number:=MB-42", "Version:=Rev 1.0"}, WaitForRows("lbMother", 4))
    End Sub

    <Fact>
    Public Sub BiosTabShowsOneRowPerCharacteristic()
        ChooseTab("tabBIOS")
        Assert.Equal({"BIOS Manufacturer=AMI", "BIOS Caption=BIOS Date: 01/02/12", "Current Language=en|US", "Release Date=20120102",
                      "Version=0906", "Major Version=2", "Minor Version=7", "BIOS Information=7", "BIOS Information=11"}, WaitForRows("lbBIOS", 9))
    End Sub

    <Fact>
    Public Sub MenuIsDisabledOnAnEmptyListAndCopiesTheSelectedValue()
        Dim menu As ContextMenuStrip = CType(plugin.Item("mnuWindowsInfo"), ContextMenuStrip)
        ChooseTab("tabHDD")
        ' The drive list is empty before a drive is chosen, so the menu shows disabled.
        menu.Show(List("lbHDD"), New Point(5, 5))
        Assert.False(menu.Enabled)
        menu.Close()

        ChooseTab("tabOS")
        ' Row 1 is Machine Name; the copied text is its value column only.
        List("lbWindows").Items(1).Selected = True
        menu.Show(List("lbWindows"), New Point(5, 5))
        Assert.True(menu.Enabled)
        CType(plugin.Item("CopyToClipboardToolStripMenuItem"), ToolStripMenuItem).PerformClick()
        menu.Close()

        Assert.Equal(Environment.MachineName, Clipboard.GetText())
        Assert.Equal("The selected text was added to the clipboard", plugin.Host("status").Text)
    End Sub

    <Fact>
    Public Sub SaveWritesTheListOverAnOlderLogFile()
        Dim log As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".log")
        File.WriteAllText(log, "older contents" & Environment.NewLine)
        Try
            ' Types the log path into the save dialog, clicks Save, then OK on the next dialog,
            ' since the file already exists.
            Plugin.AnswerDialogs(log, "Save", "OK")
            CType(plugin.Item("SaveListToTextFileToolStripMenuItem"), ToolStripMenuItem).PerformClick()

            ' Each row is written as name, two spaces and the value in braces, and the file must
            ' hold only these lines, so the older contents were replaced rather than appended to.
            Assert.Equal(Rows("lbWindows").Select(Function(r) r.Replace("=", "  {") & "}"), File.ReadAllLines(log))
            Assert.Equal("Log file saved!", plugin.Host("status").Text)
        Finally
            File.Delete(log)
        End Try
    End Sub
End Class
