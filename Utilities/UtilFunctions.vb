Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' File, process and registry helpers shared by the plug-ins. Folder paths may end in a backslash,
''' so folders are read through DirectoryInfo.
''' </summary>
Public Class UtilFunctions

    Private Shared Function Scope(ByVal recursive As Boolean) As SearchOption
        Return If(recursive, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)
    End Function

    Public Function FileCount(ByVal folder As String, ByVal recursive As Boolean) As Integer
        Return New DirectoryInfo(folder).GetFiles("*", Scope(recursive)).Length
    End Function

    Public Function FolderCount(ByVal folder As String, ByVal recursive As Boolean) As Integer
        Return New DirectoryInfo(folder).GetDirectories("*", Scope(recursive)).Length
    End Function

    ''' <summary>True when the file cannot be opened for exclusive access.</summary>
    Public Function FileInUse(ByVal file As String) As Boolean
        Try
            Using New FileStream(file, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            End Using
            Return False
        Catch ex As Exception
            Return True
        End Try
    End Function

    ''' <summary>Total size in KB of the files in the folder.</summary>
    Public Function GetContentsSize(ByVal folder As String, ByVal recursive As Boolean) As Double
        Dim bytes As Long = 0
        For Each f As FileInfo In New DirectoryInfo(folder).GetFiles("*", Scope(recursive))
            bytes += f.Length
        Next
        Return bytes / 1024
    End Function

    Public Function GetSizeKB(ByVal file As String) As Double
        Return New FileInfo(file).Length / 1024
    End Function

    ''' <summary>Ends every running process of the name, given with or without ".exe".</summary>
    Public Sub EndProcess(ByVal name As String)
        If name.EndsWith(".exe", StringComparison.OrdinalIgnoreCase) Then
            name = name.Substring(0, name.Length - 4)
        End If
        For Each running As Process In Process.GetProcessesByName(name)
            Try
                running.Kill()
            Catch ex As Exception
                ' It ended already or may not be ended by this user.
            End Try
        Next
    End Sub

    Public Sub DeleteIfPermitted(ByVal file As String)
        Try
            If IO.File.Exists(file) Then IO.File.Delete(file)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Decodes the product key in a DigitalProductId value: bytes 52 to 66 are one little-endian
    ''' number, written as 25 base-24 digits in five groups. Empty when the value is absent.
    ''' </summary>
    Public Function GetWindowsSerial(ByVal keyPath As String, ByVal valueName As String) As String
        Const digits As String = "BCDFGHJKMPQRTVWXY2346789"
        Dim id As Byte() = TryCast(Registry.GetValue(keyPath.TrimEnd("\"c), valueName, Nothing), Byte())
        If id Is Nothing OrElse id.Length < 67 Then Return ""
        Dim number As Byte() = id.Skip(52).Take(15).ToArray()
        Dim key As String = ""
        For position As Integer = 24 To 0 Step -1
            Dim remainder As Integer = 0
            For i As Integer = 14 To 0 Step -1
                remainder = remainder * 256 + number(i)
                number(i) = CByte(remainder \ 24)
                remainder = remainder Mod 24
            Next
            key = digits(remainder) & key
            If position Mod 5 = 0 AndAlso position <> 0 Then key = "-" & key
        Next
        Return key
    End Function
End Class
