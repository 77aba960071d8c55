Imports System.Management

''' <summary>
''' One instance of a WMI class, found by its DeviceID (or the first one when none is given), whose
''' properties are handed back as text. A property the instance lacks gives an empty string.
''' </summary>
Public MustInherit Class WmiInstance
    Private ReadOnly wmiClass As String
    Private instance As ManagementBaseObject

    Protected Sub New(ByVal wmiClass As String, ByVal deviceID As String)
        Me.wmiClass = wmiClass
        setDeviceID(deviceID)
    End Sub

    Protected Shared Function DeviceIDs(ByVal wmiClass As String) As List(Of String)
        Dim ids As New List(Of String)
        For Each found As ManagementBaseObject In New ManagementObjectSearcher("SELECT * FROM " & wmiClass).Get()
            ids.Add(CStr(found("DeviceID")))
        Next
        Return ids
    End Function

    Public Sub setDeviceID(ByVal deviceID As String)
        instance = Nothing
        For Each found As ManagementBaseObject In New ManagementObjectSearcher("SELECT * FROM " & wmiClass).Get()
            If deviceID Is Nothing OrElse CStr(found("DeviceID")) = deviceID Then
                instance = found
                Exit For
            End If
        Next
    End Sub

    Protected Function Values(ByVal name As String) As List(Of String)
        Dim texts As New List(Of String)
        Dim v As Object = If(instance Is Nothing, Nothing, instance(name))
        If TypeOf v Is Array Then
            For Each element As Object In CType(v, Array)
                texts.Add(CStr(element))
            Next
        ElseIf v IsNot Nothing Then
            texts.Add(v.ToString())
        End If
        Return texts
    End Function

    Protected Function Value(ByVal name As String) As String
        Return String.Join(", ", Values(name))
    End Function
End Class
