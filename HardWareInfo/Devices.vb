''' <summary>A processor (Win32_Processor), chosen by DeviceID.</summary>
Public Class Cpu
    Inherits WmiInstance

    ''' <summary>
    ''' The ID is compared with the DeviceID text of each Win32_Processor instance, and the first
    ''' match is kept. When none matches, no instance is held and every property below returns an
    ''' empty string instead of throwing.
    ''' </summary>
    Public Sub New(ByVal deviceID As String)
        MyBase.New("Win32_Processor", deviceID)
    End Sub

    ''' <summary>
    ''' Each read runs a new query and gives one entry per instance, in the order the query returns
    ''' them. Any entry can be passed to New to bind to that processor.
    ''' </summary>
    Public Shared ReadOnly Property CpusList As List(Of String)
        Get
            Return DeviceIDs("Win32_Processor")
        End Get
    End Property

    Public ReadOnly Property Name As String
        Get
            ' Value turns the property into text. An array comes back as its elements joined with
            ' ", " (for example "a, b"), a single value comes back through ToString, and a
            ' property the instance lacks gives "".
            Return Value("Name")
        End Get
    End Property

    Public ReadOnly Property Status As String
        Get
            Return Value("Status")
        End Get
    End Property

    Public ReadOnly Property Manufacturer As String
        Get
            Return Value("Manufacturer")
        End Get
    End Property

    Public ReadOnly Property Caption As String
        Get
            Return Value("Caption")
        End Get
    End Property

    Public ReadOnly Property Architecture As String
        Get
            Return Value("Architecture")
        End Get
    End Property

    ''' <summary>
    ''' The WMI property read here is NumberOfCores. Only this property's own name is cased
    ''' differently, so callers must write NumberofCores.
    ''' </summary>
    Public ReadOnly Property NumberofCores As String
        Get
            Return Value("NumberOfCores")
        End Get
    End Property

    Public ReadOnly Property ProcessorType As String
        Get
            Return Value("ProcessorType")
        End Get
    End Property

    Public ReadOnly Property AddressWidth As String
        Get
            Return Value("AddressWidth")
        End Get
    End Property

    Public ReadOnly Property Availability As String
        Get
            Return Value("Availability")
        End Get
    End Property

    ''' <summary>
    ''' A numeric WMI value comes back as its text; for example, 2400 becomes "2400". Callers must
    ''' parse it themselves before doing any arithmetic.
    ''' </summary>
    Public ReadOnly Property CurrentClockSpeed As String
        Get
            Return Value("CurrentClockSpeed")
        End Get
    End Property

    Public ReadOnly Property MaxClockSpeed As String
        Get
            Return Value("MaxClockSpeed")
        End Get
    End Property

    Public ReadOnly Property CurrentVoltage As String
        Get
            Return Value("CurrentVoltage")
        End Get
    End Property

    Public ReadOnly Property DataWidth As String
        Get
            Return Value("DataWidth")
        End Get
    End Property

    Public ReadOnly Property DeviceID As String
        Get
            Return Value("DeviceID")
        End Get
    End Property

    ''' <summary>
    ''' The WMI property read is ExtClock, not a name matching this property, so searching for the
    ''' property name will not find the source.
    ''' </summary>
    Public ReadOnly Property ExternalClockFreq As String
        Get
            Return Value("ExtClock")
        End Get
    End Property

    Public ReadOnly Property L2CacheSize As String
        Get
            Return Value("L2CacheSize")
        End Get
    End Property

    Public ReadOnly Property L2CacheSpeed As String
        Get
            Return Value("L2CacheSpeed")
        End Get
    End Property

    Public ReadOnly Property L3CacheSize As String
        Get
            Return Value("L3CacheSize")
        End Get
    End Property

    Public ReadOnly Property L3CacheSpeed As String
        Get
            Return Value("L3CacheSpeed")
        End Get
    End Property

    Public ReadOnly Property PowerManagementSupported As String
        Get
            Return Value("PowerManagementSupported")
        End Get
    End Property

    ''' <summary>
    ''' The WMI property read is SocketDesignation.
    ''' </summary>
    Public ReadOnly Property Socket As String
        Get
            Return Value("SocketDesignation")
        End Get
    End Property

    ''' <summary>
    ''' The WMI property read is VoltageCaps, which is plural, unlike this property's name.
    ''' </summary>
    Public ReadOnly Property VoltageCap As String
        Get
            Return Value("VoltageCaps")
        End Get
    End Property
End Class

''' <summary>A hard drive (Win32_DiskDrive), chosen by DeviceID.</summary>
Public Class Hdd
    Inherits WmiInstance

    ''' <summary>
    ''' Binding works as in Cpu: the first Win32_DiskDrive whose DeviceID text matches is kept. With
    ''' no match, every property here is "".
    ''' </summary>
    Public Sub New(ByVal deviceID As String)
        MyBase.New("Win32_DiskDrive", deviceID)
    End Sub

    ''' <summary>
    ''' Each read queries again, so drives added or removed since the last read are reflected. The
    ''' entries are the values New expects.
    ''' </summary>
    Public Shared ReadOnly Property DrivesList As List(Of String)
        Get
            Return DeviceIDs("Win32_DiskDrive")
        End Get
    End Property

    Public ReadOnly Property Caption As String
        Get
            Return Value("Caption")
        End Get
    End Property

    Public ReadOnly Property Model As String
        Get
            Return Value("Model")
        End Get
    End Property

    Public ReadOnly Property BytesPerSector As String
        Get
            Return Value("BytesPerSector")
        End Get
    End Property

    Public ReadOnly Property FirmwareRevision As String
        Get
            Return Value("FirmwareRevision")
        End Get
    End Property

    Public ReadOnly Property InterfaceType As String
        Get
            Return Value("InterfaceType")
        End Get
    End Property

    Public ReadOnly Property MediaType As String
        Get
            Return Value("MediaType")
        End Get
    End Property

    Public ReadOnly Property Partitions As String
        Get
            Return Value("Partitions")
        End Get
    End Property

    Public ReadOnly Property PNPDeviceID As String
        Get
            Return Value("PNPDeviceID")
        End Get
    End Property

    Public ReadOnly Property SectorsPerTrack As String
        Get
            Return Value("SectorsPerTrack")
        End Get
    End Property

    Public ReadOnly Property SerialNumber As String
        Get
            Return Value("SerialNumber")
        End Get
    End Property

    Public ReadOnly Property TotalCylinders As String
        Get
            Return Value("TotalCylinders")
        End Get
    End Property

    Public ReadOnly Property TotalHeads As String
        Get
            Return Value("TotalHeads")
        End Get
    End Property

    Public ReadOnly Property TotalSectors As String
        Get
            Return Value("TotalSectors")
        End Get
    End Property

    Public ReadOnly Property TotalTracks As String
        Get
            Return Value("TotalTracks")
        End Get
    End Property

    Public ReadOnly Property TracksPerCylinder As String
        Get
            Return Value("TracksPerCylinder")
        End Get
    End Property

    ''' <summary>
    ''' The WMI property read is Size. The number comes back as text and must be parsed before it is
    ''' compared or summed.
    ''' </summary>
    Public ReadOnly Property TotalSizeInBytes As String
        Get
            Return Value("Size")
        End Get
    End Property
End Class

''' <summary>A logical disk (Win32_LogicalDisk), chosen by DeviceID.</summary>
Public Class LogicalDisk
    Inherits WmiInstance

    ''' <summary>
    ''' Binding works as in Cpu, but matching is against Win32_LogicalDisk DeviceIDs.
    ''' </summary>
    Public Sub New(ByVal deviceID As String)
        MyBase.New("Win32_LogicalDisk", deviceID)
    End Sub

    Public Shared ReadOnly Property LogicalDiskList As List(Of String)
        Get
            Return DeviceIDs("Win32_LogicalDisk")
        End Get
    End Property

    Public ReadOnly Property Caption As String
        Get
            Return Value("Caption")
        End Get
    End Property

    Public ReadOnly Property Description As String
        Get
            Return Value("Description")
        End Get
    End Property

    Public ReadOnly Property FileSystem As String
        Get
            Return Value("FileSystem")
        End Get
    End Property

    Public ReadOnly Property VolumeSerialNumber As String
        Get
            Return Value("VolumeSerialNumber")
        End Get
    End Property

    ''' <summary>
    ''' Both the Size and FreeSpace properties come back as text. Finding used space means parsing
    ''' both and subtracting, and either one may be "" when the property is absent.
    ''' </summary>
    Public ReadOnly Property TotalSize As String
        Get
            Return Value("Size")
        End Get
    End Property

    Public ReadOnly Property FreeSpace As String
        Get
            Return Value("FreeSpace")
        End Get
    End Property

    ''' <summary>The name of WMI's drive type code, e.g. "Local Disk" for 3.</summary>
    Public ReadOnly Property DriveType As String
        Get
            ' Each name's index is the WMI code it stands for, from 0 (Unknown) up to 6 (RAM
            ' Disk).
            Dim names As String() = {"Unknown", "No Root Directory", "Removable Disk", "Local Disk", "Network Drive", "Compact Disc", "RAM Disk"}
            Dim code As Integer
            ' For example, "3" parses to 3, which lies in 0 to 6, so the result is names(3),
            ' "Local Disk". "5" gives "Compact Disc", while "-1" and "9" fail the range check.
            If Integer.TryParse(Value("DriveType"), code) AndAlso code >= 0 AndAlso code < names.Length Then Return names(code)
            ' A code outside 0 to 6, such as "9", comes back as its raw text "9". A missing
            ' property gives "", because TryParse fails on the empty string and Value returns ""
            ' again.
            Return Value("DriveType")
        End Get
    End Property
End Class

''' <summary>A CD drive (Win32_CDROMDrive): the first instance.</summary>
Public Class CdromDrive
    Inherits WmiInstance

    ''' <summary>
    ''' This lists every CD drive's DeviceID, even though New always binds to the first one. To read
    ''' a different drive, pass an entry to the public setDeviceID.
    ''' </summary>
    Public Shared ReadOnly Property CDromDriveList As List(Of String)
        Get
            Return DeviceIDs("Win32_CDROMDrive")
        End Get
    End Property

    Public Sub New()
        ' A Nothing ID matches the first instance the query returns. On a machine with no CD
        ' drive, no instance is held and every property below is "".
        MyBase.New("Win32_CDROMDrive", Nothing)
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return Value("Name")
        End Get
    End Property

    Public ReadOnly Property Caption As String
        Get
            Return Value("Caption")
        End Get
    End Property

    Public ReadOnly Property Capability As String
        Get
            ' If Capabilities holds an array, its elements come back as one string joined with ",
            ' ". Use a list-returning property in the style of BIOSCharacteristics if the separate
            ' values are needed.
            Return Value("Capabilities")
        End Get
    End Property

    Public ReadOnly Property DriveLetter As String
        Get
            Return Value("Drive")
        End Get
    End Property
End Class

''' <summary>The BIOS (Win32_BIOS): the first instance.</summary>
Public Class Bios
    Inherits WmiInstance

    Public Sub New()
        ' A Nothing ID takes the first Win32_BIOS instance returned. If there is none, every
        ' property is "" and BIOSCharacteristics is an empty list.
        MyBase.New("Win32_BIOS", Nothing)
    End Sub

    Public ReadOnly Property Manufacturer As String
        Get
            Return Value("Manufacturer")
        End Get
    End Property

    Public ReadOnly Property Caption As String
        Get
            Return Value("Caption")
        End Get
    End Property

    Public ReadOnly Property CurrentLanguage As String
        Get
            Return Value("CurrentLanguage")
        End Get
    End Property

    ''' <summary>
    ''' The date is handed back exactly as WMI stores it, unparsed.
    ''' </summary>
    Public ReadOnly Property ReleaseDate As String
        Get
            Return Value("ReleaseDate")
        End Get
    End Property

    Public ReadOnly Property SMBIOSBIOSVersion As String
        Get
            Return Value("SMBIOSBIOSVersion")
        End Get
    End Property

    Public ReadOnly Property SMBIOSMajorVersion As String
        Get
            Return Value("SMBIOSMajorVersion")
        End Get
    End Property

    Public ReadOnly Property SMBIOSMinorVersion As String
        Get
            Return Value("SMBIOSMinorVersion")
        End Get
    End Property

    ''' <summary>One String per value of the BIOSCharacteristics array.</summary>
    Public ReadOnly Property BIOSCharacteristics As List(Of String)
        Get
            ' Values keeps each element separate, so an array of n entries gives n strings and a
            ' single value gives a one-entry list. A missing property gives an empty list, never
            ' Nothing, so callers can iterate without a check.
            Return Values("BIOSCharacteristics")
        End Get
    End Property
End Class

''' <summary>The motherboard (Win32_BaseBoard): the first instance.</summary>
Public Class Motherboard
    Inherits WmiInstance

    Public Sub New()
        ' A Nothing ID takes the first Win32_BaseBoard instance. If there is none, all four
        ' properties are "".
        MyBase.New("Win32_BaseBoard", Nothing)
    End Sub

    Public ReadOnly Property Product As String
        Get
            Return Value("Product")
        End Get
    End Property

    Public ReadOnly Property Manufacturer As String
        Get
            Return Value("Manufacturer")
        End Get
    End Property

    Public ReadOnly Property SerialNumber As String
        Get
            Return Value("SerialNumber")
        End Get
    End Property

    Public ReadOnly Property Version As String
        Get
            Return Value("Version")
        End Get
    End Property
End Class
