' Shows operating-system and hardware details, each as label/value rows in a two-column ListView
' on its own tab. Load formats every list and fills the OS list directly; the processor,
' motherboard and BIOS tabs each start a BackgroundWorker the first time their list is empty. The
' hard-drive and logical-disk tabs first fill a drop-down with drive captions. Choosing an entry
' stores the caption in a field, disables the box and starts a worker that fills rows for the
' matching drive. Every worker posts rows through BeginInvoke to AddHardwareItem, and one shared
' completion handler hides the marquee and re-enables idle boxes. The context menu copies or saves
' rows from whichever list belongs to the selected tab.
Imports HardWareInfo 'Custom HardWareInfo class library
Imports System_Ninja.UI 'User interface tasks
Imports System.Ninja.Utilities

Public Class Form1
    ''' <summary>
    ''' Shared helper instance, used in Load to read the serial value from the registry path and in
    ''' save_log to clear the target file before rows are appended.
    ''' </summary>
    Dim util As New UtilFunctions
    ''' <summary>
    ''' Written on the UI thread just before ThreadHardDrive starts and only read by that worker, so
    ''' the worker never reads the combo box from its own thread.
    ''' </summary>
    Private hard_drive_selected As String 'Track the currently selected option in the boxHD dropdown box
    Private disk_drive_selected As String 'Track the currently selected option in the boxLogical dropdown box

    ''' <summary>
    ''' Matches AddHardwareItem's signature so rows can be marshalled with BeginInvoke; the value
    ''' comes first and the label second, which every caller in this form follows.
    ''' </summary>
    Public Delegate Sub AddHardwareValue(ByVal item As String, ByVal type As String, ByVal lv_ctrl As ListView)
    ''' <summary>
    ''' Builds the two-column layout for each list, then fills the OS list at once without a worker,
    ''' since every value here comes from Environment or a single registry read.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Some ugly, manual design changes are made below. It's crude but effective.
        tabCDDrive.Visible = False
        tabMemory.Visible = False
        'Format properties in LBProcesor ListBox
        lbProcessor.Columns.Clear()
        ' Each list gets the same Property/Details pair of columns; AddHardwareItem writes the
        ' label into column 0 and the value into column 1, and the copy and save handlers read
        ' those two columns back by index.
        lbProcessor.Columns.Add("Property", 155, HorizontalAlignment.Left)
        lbProcessor.Columns.Add("Details", 260, HorizontalAlignment.Left)
        'Quick hack: Re-do the HDD Listbox
        lbHDD.Columns.Clear()
        lbHDD.Columns.Add("Property", 156, HorizontalAlignment.Left)
        lbHDD.Columns.Add("Details", 260, HorizontalAlignment.Left)
        'Again, redo the listbox
        lbLogical.Columns.Clear()
        lbLogical.Columns.Add("Property", 155, HorizontalAlignment.Left)
        lbLogical.Columns.Add("Details", 260, HorizontalAlignment.Left)
        'Same here, for the motherboard listbox
        lbMother.Columns.Clear()
        lbMother.Columns.Add("Property", 155, HorizontalAlignment.Left)
        lbMother.Columns.Add("Details", 260, HorizontalAlignment.Left)

        'Quick hack to expand the BIOS listview
        lbBIOS.Columns.Clear()
        lbBIOS.Columns.Add("Property", 155, HorizontalAlignment.Left)
        lbBIOS.Columns.Add("Details", 260, HorizontalAlignment.Left)

        'Quick hack to set the OS column widths correctly
        lbWindows.Columns.Clear()
        lbWindows.Columns.Add("Property", 155, HorizontalAlignment.Left)
        lbWindows.Columns.Add("Details", 260, HorizontalAlignment.Left)

        ' Clearing the list here means a second Load does not leave duplicate OS rows.
        lbWindows.Items.Clear()
        'Get Windows OS information
        Dim version As String = Environment.OSVersion.ToString
        ' Only a version string containing "6.1.76" is changed, and every "NT" in it becomes "7
        ' -"; any other version string is shown exactly as Environment returns it.
        If version.Contains("6.1.76") Then
            version = version.Replace("NT", "7 -")
        End If

        ' On the UI thread BeginInvoke does not run the delegate inline; each call is queued and
        ' runs after Load returns, in the order posted, so the rows appear in this order.
        lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), version, plugin_call_string("Windows Version"), lbWindows)
        lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), Environment.MachineName, plugin_call_string("Machine Name"), lbWindows)
        ' TickCount is milliseconds since start; the integer divisions truncate to whole minutes,
        ' so 7,384,000 becomes 7,384 seconds and then 123 minutes.
        Dim uptime As Double = Environment.TickCount
        uptime = uptime \ 1000 \ 60
        lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), uptime.ToString, plugin_call_string("System Uptime (minutes)"), lbWindows)
        lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), Environment.Version.ToString, plugin_call_string("CLR Version"), lbWindows)
        lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), Environment.UserName, plugin_call_string("Current User Name"), lbWindows)
        lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), Environment.SystemDirectory, plugin_call_string("System Directory Path"), lbWindows)
        lbWindows.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), util.GetWindowsSerial("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion\", "DigitalProductId"), plugin_call_string("Windows Serial Key"), lbWindows)
    End Sub

    ''' <summary>
    ''' Loads each tab's data lazily; a list that already has rows is treated as cached and the
    ''' worker is not restarted.
    ''' </summary>
    Private Sub tabAnalysis_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles tabAnalysis.SelectedTabChanged
        'Execute functions as soon as overview boxes are clicked, but only if not already cached.
        If tabProcessor.IsSelected Then
            ' Once the processor worker has posted its rows the count is non-zero, so later visits
            ' to this tab skip the worker and the marquee.
            If lbProcessor.Items.Count = 0 Then
                lbProcessor.Items.Clear()
                ThreadProcessor.RunWorkerAsync()
                display_progress_marquee(True)
            End If
        ElseIf tabHDD.IsSelected Then
            boxHDD.Text = plugin_call_string("Please select a hard drive:")
            ' The drive list is added only while the box holds exactly one item; after the first
            ' fill the count is larger, so returning to the tab does not add the captions again.
            If boxHDD.Items.Count = 1 Then
                ' Item(0) is read before the loop, so DrivesList must hold at least one entry; the
                ' single instance is then repointed with setDeviceID for each drive and its
                ' Caption read after each switch.
                Dim hddInfo As New Hdd(Hdd.DrivesList.Item(0))
                For Each hardDrive As String In Hdd.DrivesList
                    hddInfo.setDeviceID(hardDrive)
                    boxHDD.Items.Add(hddInfo.Caption)
                Next
            End If
        ElseIf tabOS.IsSelected Then

        ElseIf tabLogical.IsSelected Then
            boxLogical.Text = plugin_call_string("Please select a disk drive:")
            If boxLogical.Items.Count = 1 Then
                Dim lg As New LogicalDisk(LogicalDisk.LogicalDiskList.Item(0))
                For Each diskID As String In LogicalDisk.LogicalDiskList
                    lg.setDeviceID(diskID)
                    ' Entries have the form "DriveType (Caption)", and an entry that is already
                    ' present is not added twice; boxLogical_SelectedIndexChanged later cuts the
                    ' caption back out of the parentheses.
                    If Not boxLogical.Items.Contains(lg.DriveType & " " & "(" & lg.Caption & ")") Then
                        'Append the drive caption, in parentheses
                        boxLogical.Items.Add(lg.DriveType & " " & "(" & lg.Caption & ")")
                    End If
                Next
            End If
        ElseIf tabCDDrive.IsSelected Then
            boxCD.Text = plugin_call_string("Please select a disk drive:")
            If boxCD.Items.Count = 1 Then
                ' CD entries are the raw strings from CDromDriveList, added without any duplicate
                ' check.
                For Each cd As String In CdromDrive.CDromDriveList
                    boxCD.Items.Add(cd)
                Next
            End If
        ElseIf tabMotherboard.IsSelected Then
            If lbMother.Items.Count = 0 Then
                lbMother.Items.Clear()
                ThreadMotherboard.RunWorkerAsync()
                display_progress_marquee(True)

            End If
        ElseIf tabBIOS.IsSelected Then
            If lbBIOS.Items.Count = 0 Then
                lbBIOS.Items.Clear()
                ThreadBios.RunWorkerAsync()
                display_progress_marquee(True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on a worker thread; each property getter runs here, and only the finished value is
    ''' marshalled to the UI thread for AddHardwareItem.
    ''' </summary>
    Private Sub ThreadBios_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ThreadBios.DoWork
        Dim biosInfo As New Bios
        Dim characteristics As String
        Try
            ' If any getter throws, the empty Catch ends the method, so the rows before it stay in
            ' the list and the rows after it are never posted.
            lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), biosInfo.Manufacturer, plugin_call_string("BIOS Manufacturer"), lbBIOS)
            lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), biosInfo.Caption, plugin_call_string("BIOS Caption"), lbBIOS)
            lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), biosInfo.CurrentLanguage, plugin_call_string("Current Language"), lbBIOS)
            lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), biosInfo.ReleaseDate, plugin_call_string("Release Date"), lbBIOS)
            lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), biosInfo.SMBIOSBIOSVersion, plugin_call_string("Version"), lbBIOS)
            lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), biosInfo.SMBIOSMajorVersion, plugin_call_string("Major Version"), lbBIOS)
            lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), biosInfo.SMBIOSMinorVersion, plugin_call_string("Minor Version"), lbBIOS)
            ' Each entry in BIOSCharacteristics becomes its own row, and every one of them carries
            ' the same "BIOS Information" label.
            For Each characteristics In biosInfo.BIOSCharacteristics
                lbBIOS.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), characteristics, plugin_call_string("BIOS Information"), lbBIOS)
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ThreadProcessor_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ThreadProcessor.DoWork

        ' Only the first entry of CpusList is read, so a machine that reports several processors
        ' still shows a single set of rows.
        Dim cpuInfo As New Cpu(Cpu.CpusList.Item(0))
        Try
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.Name, plugin_call_string("Name"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.Status, plugin_call_string("Status"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.Manufacturer, plugin_call_string("Manufacturer"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.Caption, plugin_call_string("Caption"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.Architecture, plugin_call_string("Architecture"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.NumberofCores, plugin_call_string("Number of cores"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.ProcessorType, plugin_call_string("Type"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.AddressWidth, plugin_call_string("Address Width"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.Availability, plugin_call_string("Availability"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.CurrentClockSpeed, plugin_call_string("Current Clock Speed"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.MaxClockSpeed, plugin_call_string("Maximum Clock Speed"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.CurrentVoltage, plugin_call_string("Current Voltage"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.DataWidth, plugin_call_string("Data Width"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.DeviceID, plugin_call_string("Device ID"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.ExternalClockFreq, plugin_call_string("External Clock Frequency"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.L2CacheSize, plugin_call_string("L2 Cache Size"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.L2CacheSpeed, plugin_call_string("L2 Cache Speed"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.L3CacheSize, plugin_call_string("L3 Cache Size"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.L3CacheSpeed, plugin_call_string("L3 Cache Speed"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.PowerManagementSupported, plugin_call_string("Power Management Supported"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.Socket, plugin_call_string("Socket"), lbProcessor)
            lbProcessor.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cpuInfo.VoltageCap, plugin_call_string("Voltage Cap"), lbProcessor)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Scans every logical disk and posts rows only for the one whose Caption equals
    ''' disk_drive_selected, which the selection handler sets before starting this worker.
    ''' </summary>
    Private Sub ThreadLogicalDisks_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ThreadLogicalDisks.DoWork
        Dim lg As New LogicalDisk(LogicalDisk.LogicalDiskList.Item(0))
        Dim driveSizeMegabytes As Double
        Dim driveSizeFreeMegabytes As Double
        Dim driveSpaceFreePercent As Double
        For Each diskID As String In LogicalDisk.LogicalDiskList
            lg.setDeviceID(diskID)
            ' The comparison is exact, so the stored caption must match lg.Caption character for
            ' character; the parsing in boxLogical_SelectedIndexChanged produces that form.
            If disk_drive_selected = lg.Caption Then
                Try
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), "(" & lg.Caption & ")", plugin_call_string("Local Disk:"), lbLogical)
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), lg.Description, plugin_call_string("Description:"), lbLogical)
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), lg.DriveType, plugin_call_string("Drive Type:"), lbLogical)
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), lg.FileSystem, plugin_call_string("File System:"), lbLogical)
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), lg.VolumeSerialNumber, plugin_call_string("Serial Number:"), lbLogical)
                    ' Integer division truncates at each step, so 500,107,862,016 bytes gives
                    ' 488,386,584 and then 476,940 MB.
                    driveSizeMegabytes = CLng(lg.TotalSize) \ 1024 \ 1024
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), lg.TotalSize & "B", plugin_call_string("Total size in Bytes:"), lbLogical)
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), (driveSizeMegabytes & "MB"), plugin_call_string("Total Size in Megabytes:"), lbLogical)
                    ' The GB figure is again truncated, so 476,940 MB is shown as 465 GB, since
                    ' 465 × 1024 = 476,160.
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), (driveSizeMegabytes \ 1024 & "GB"), plugin_call_string("Total Size in Gigabytes:"), lbLogical)

                    driveSizeFreeMegabytes = CLng(lg.FreeSpace) \ 1024 \ 1024
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), lg.FreeSpace & "B", plugin_call_string("Free Space in Bytes:"), lbLogical)
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), (driveSizeFreeMegabytes & "MB"), plugin_call_string("Free Space in Megabytes:"), lbLogical)
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), (driveSizeFreeMegabytes \ 1024 & "GB"), plugin_call_string("Free Space in Gigabytes:"), lbLogical)
                    ' Uses floating division on the two truncated MB figures, then rounds to two
                    ' places; 119,235 MB free of 476,940 MB gives exactly 25. A drive whose total
                    ' rounds down to 0 MB gives a Double result here, not an exception.
                    driveSpaceFreePercent = Math.Round((driveSizeFreeMegabytes / driveSizeMegabytes) * 100, 2)
                    'Additional drive specifications
                    lbLogical.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), (driveSpaceFreePercent & "%"), plugin_call_string("Space Remaining:"), lbLogical)

                Catch ex As Exception

                End Try
            End If
        Next
    End Sub


    ''' <summary>
    ''' Starts the logical-disk worker for the chosen entry, unless the box only shows its prompt
    ''' text.
    ''' </summary>
    Private Sub boxLogical_SelectedIndexChanged(sender As Object, e As EventArgs) Handles boxLogical.SelectedIndexChanged
        ' Setting the prompt text in the tab handler can raise this event too, so the prompt is
        ' compared first and ignored.
        If boxLogical.Text <> plugin_call_string("Please select a disk drive:") Then
            lbLogical.Items.Clear()
            ' The box stays disabled until AnalysisWorkersCompleted finds ThreadLogicalDisks idle,
            ' so a second selection cannot start the worker while it is still running.
            boxLogical.Enabled = False
            display_progress_marquee(True)
            'Set the currently selected drive to the boxLogical selected item (minors any risk that the selected text will change before the thread finishes accessing the function
            disk_drive_selected = boxLogical.Text.Remove(0, boxLogical.Text.IndexOf("(") + 1).TrimEnd(")"c)
            ThreadLogicalDisks.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Reads a single Motherboard instance and posts its four fields; as in the other workers, a
    ''' failing getter silently drops the rows that follow it.
    ''' </summary>
    Private Sub ThreadMotherboard_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ThreadMotherboard.DoWork
        Dim pc As New Motherboard
        Try
            lbMother.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), pc.Product, plugin_call_string("Product:"), lbMother)
            lbMother.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), pc.Manufacturer, plugin_call_string("Manufacturer:"), lbMother)
            lbMother.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), pc.SerialNumber, plugin_call_string("Serial Number:"), lbMother)
            lbMother.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), pc.Version, plugin_call_string("Version:"), lbMother)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub boxHDD_SelectedIndexChanged(sender As Object, e As EventArgs) Handles boxHDD.SelectedIndexChanged
        If boxHDD.Text <> plugin_call_string("Please select a hard drive:") Then
            lbHDD.Items.Clear()
            boxHDD.Enabled = False
            display_progress_marquee(True)
            'Set the currently selected drive to the boxHDD selected item (minors any risk that the selected text will change before the thread finishes accessing the function
            hard_drive_selected = boxHDD.Text
            ThreadHardDrive.RunWorkerAsync()
        End If

    End Sub
    ''' <summary>
    ''' One handler serves every worker, so any worker finishing hides the marquee and re-enables
    ''' each drive box whose worker is not busy. RunWorkerCompleted is raised on the UI thread, so
    ''' the controls can be touched directly here.
    ''' </summary>
    Private Sub AnalysisWorkersCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ThreadCDDrive.RunWorkerCompleted, ThreadBios.RunWorkerCompleted, ThreadMotherboard.RunWorkerCompleted, ThreadProcessor.RunWorkerCompleted, ThreadLogicalDisks.RunWorkerCompleted, ThreadHardDrive.RunWorkerCompleted
        display_progress_marquee(False)
        boxHDD.Enabled = Not ThreadHardDrive.IsBusy
        boxLogical.Enabled = Not ThreadLogicalDisks.IsBusy
    End Sub
    ''' <summary>
    ''' Same scan-and-match pattern as the logical-disk worker, but the match is on the full caption
    ''' stored in hard_drive_selected.
    ''' </summary>
    Private Sub ThreadHardDrive_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ThreadHardDrive.DoWork
        'Find the hard drive whose caption matches the selected one
        Dim drive As New Hdd(Hdd.DrivesList.Item(0))
        For Each hardDrive As String In Hdd.DrivesList
            drive.setDeviceID(hardDrive)
            ' Every drive whose caption matches gets a full set of rows, so two drives reporting
            ' the same caption would both be listed.
            If hard_drive_selected = drive.Caption Then
                Try
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.Caption, plugin_call_string("Name"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.Model, plugin_call_string("Model"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.BytesPerSector, plugin_call_string("Bytes Per Sector"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.FirmwareRevision, plugin_call_string("Firmware Revision"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.InterfaceType, plugin_call_string("Interface Type"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.MediaType, plugin_call_string("Media Type"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.Partitions, plugin_call_string("Partitions"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.PNPDeviceID, plugin_call_string("PNP Device ID"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.SectorsPerTrack, plugin_call_string("Sectors Per Track"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.SerialNumber, plugin_call_string("Serial Number"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.TotalCylinders, plugin_call_string("Total Cylinders"), lbHDD)

                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.TotalHeads, plugin_call_string("Total Heads"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.TotalSectors, plugin_call_string("Total Sectors"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.TotalTracks, plugin_call_string("Total Tracks"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.TracksPerCylinder, plugin_call_string("Tracks Per Cylinder"), lbHDD)
                    lbHDD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), drive.TotalSizeInBytes, plugin_call_string("Total Size In Bytes"), lbHDD)

                Catch ex As Exception

                End Try
            End If
        Next

    End Sub

    ''' <summary>
    ''' Posts four fields of a single CdromDrive instance into lbCD.
    ''' </summary>
    Private Sub ThreadCDDrive_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles ThreadCDDrive.DoWork
        Dim cdromHw As New HardWareInfo.CdromDrive
        Try
            lbCD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cdromHw.Name, plugin_call_string("Name"), lbCD)
            lbCD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cdromHw.Caption, plugin_call_string("Caption"), lbCD)
            lbCD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cdromHw.Capability, plugin_call_string("Capability"), lbCD)
            lbCD.BeginInvoke(New AddHardwareValue(AddressOf AddHardwareItem), cdromHw.DriveLetter, plugin_call_string("Drive Letter"), lbCD)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Always runs on the UI thread through BeginInvoke and appends one two-column row to the given
    ''' list; any exception while building or adding the row is swallowed, so that row is simply
    ''' missing.
    ''' </summary>
    Public Sub AddHardwareItem(ByVal items As String, ByVal types As String, lv As ListView)
        'Adds items to a listview in a standardized way - items contain the name of the hardware component, types contain either the hw descriptio or hw properties
        'Determine which listview object to add items to
        Try


            Dim lvi As ListViewItem
            Dim str_array(0 To 1) As String

            'Create the new string array to add to the list view
            str_array(0) = types
            str_array(1) = items

            'Create the list view items to be added
            lvi = New ListViewItem(str_array)

            'Add the item to the list view
            lv.Items.Add(lvi)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adjusts the context menu for the list of the selected tab each time the menu opens.
    ''' </summary>
    Private Sub mnuWindowsInfo_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles mnuWindowsInfo.Opening
        'Determine the listbox object currently in focus
        If return_active_control.Items.Count = 0 Then
            mnuWindowsInfo.Enabled = False
        Else
            mnuWindowsInfo.Enabled = True
        End If


        ' The copy item is shown only when exactly one row is selected, so the copy handler
        ' normally finds a single selected row.
        If return_active_control.SelectedItems.Count = 1 Then
            CopyToClipboardToolStripMenuItem.Visible = True
        Else
            CopyToClipboardToolStripMenuItem.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Each If is checked in turn and a later match overrides an earlier one; any tab not listed,
    ''' such as the CD tab, falls back to lbWindows.
    ''' </summary>
    Function return_active_control() As ListView
        Dim lb_listboxes As ListView = lbWindows
        If tabBIOS.IsSelected Then
            lb_listboxes = lbBIOS
        End If
        If tabOS.IsSelected Then
            lb_listboxes = lbWindows
        End If
        If tabHDD.IsSelected Then
            lb_listboxes = lbHDD
        End If
        If tabProcessor.IsSelected Then
            lb_listboxes = lbProcessor
        End If
        If tabLogical.IsSelected Then
            lb_listboxes = lbLogical
        End If
        If tabMotherboard.IsSelected Then
            lb_listboxes = lbMother
        End If
        Return lb_listboxes
    End Function
    Private Sub SaveListToTextFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveListToTextFileToolStripMenuItem.Click

        ' Saves whatever list return_active_control picks, so the OS rows are written when the
        ' selected tab has no list of its own.
        save_log(return_active_control())
    End Sub
    ''' <summary>
    ''' Walks every row of the active list and copies the Details column (index 1) of each selected
    ''' row.
    ''' </summary>
    Private Sub CopyToClipboardToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToClipboardToolStripMenuItem.Click
        Try
            Dim itemtext As String
            For Each ListItem As ListViewItem In return_active_control().Items
                itemtext = ListItem.SubItems(1).Text
                If ListItem.Selected Then
                    copy_to_clipboard(itemtext, "The selected text was added to the clipboard")
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes each row as "Property  {Details}" on its own line, so a row labelled Name with the
    ''' value X becomes "Name  {X}".
    ''' </summary>
    Public Sub save_log(ByVal control As ListView)
        Me.Cursor = Cursors.WaitCursor
        Dim saveLog As New SaveFileDialog
        Dim property_title As String
        Dim property_description As String
        saveLog.Filter = "Log File (*.log)|*.log"
        saveLog.DefaultExt = ".txt"
        saveLog.FilterIndex = 2
        saveLog.RestoreDirectory = True 'Restore the previous directory when the function was last used to save a file. 
        ' Cancelling the dialog skips all writing, but the cursor is still reset below.
        If saveLog.ShowDialog() = DialogResult.OK Then

            ' WriteAllText is called with append set to True for every row, so an existing file is
            ' removed first; otherwise the new rows would follow its old content.
            util.DeleteIfPermitted(saveLog.FileName)
            For Each ListItem As ListViewItem In control.Items
                property_title = ListItem.SubItems(0).Text
                property_description = ListItem.SubItems(1).Text
                My.Computer.FileSystem.WriteAllText(saveLog.FileName, property_title & "  {" & property_description & "}" & Environment.NewLine, True)
            Next
            display_tooltip_alert("Log file saved!")
        End If
        ' Puts the cursor back once the save finishes or the dialog is cancelled.
        Me.Cursor = Cursors.Default
    End Sub
End Class
