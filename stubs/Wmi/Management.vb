' Stand-in for WMI (System.Management), the system's device service, which Mono does not have. It
' answers "SELECT * FROM <class>" from a repository text file: the path in WMI_REPOSITORY, else
' repository.ini beside this assembly. Each [Win32_Class] section is one instance, each
' Property=Value line one property; a property written on several lines is an array.
Imports System.IO

Public Class ManagementObjectSearcher
    Private ReadOnly wmiClass As String

    Public Sub New(ByVal queryString As String)
        wmiClass = queryString.Substring(queryString.ToUpperInvariant().LastIndexOf(" FROM ") + 6).Trim()
    End Sub

    Public Function [Get]() As ManagementObjectCollection
        Dim repository As String = Environment.GetEnvironmentVariable("WMI_REPOSITORY")
        If String.IsNullOrEmpty(repository) Then
            repository = Path.Combine(Path.GetDirectoryName(GetType(ManagementObjectSearcher).Assembly.Location), "repository.ini")
        End If
        Dim found As New ManagementObjectCollection
        Dim current As ManagementBaseObject = Nothing
        For Each line As String In File.ReadAllLines(repository)
            line = line.Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                current = Nothing
                If String.Equals(line.Substring(1, line.Length - 2), wmiClass, StringComparison.OrdinalIgnoreCase) Then
                    current = New ManagementBaseObject
                    found.Add(current)
                End If
            ElseIf current IsNot Nothing AndAlso Not line.StartsWith(";") AndAlso line.Contains("=") Then
                current.Add(line.Substring(0, line.IndexOf("=")).Trim(), line.Substring(line.IndexOf("=") + 1).Trim())
            End If
        Next
        Return found
    End Function
End Class

Public Class ManagementObjectCollection
    Inherits List(Of ManagementBaseObject)
End Class

Public Class ManagementBaseObject
    Private ReadOnly values As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)

    Friend Sub Add(ByVal name As String, ByVal value As String)
        If Not values.ContainsKey(name) Then values(name) = New List(Of String)
        values(name).Add(value)
    End Sub

    ''' <summary>The property's text, a String array when it was written on several lines, or Nothing when absent.</summary>
    Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
        Get
            If Not values.ContainsKey(propertyName) Then Return Nothing
            If values(propertyName).Count = 1 Then Return values(propertyName)(0)
            Return values(propertyName).ToArray()
        End Get
    End Property
End Class
