' Stand-in for WMI, which needs COM: GetObject("winmgmts:...") gives a small service whose
' ExecQuery lists the machine's USB devices from the Linux sysfs layout
' (/sys/bus/usb/devices, or the folder named by the WMI_USB_DEVICES environment variable).
' Every other GetObject call goes to Microsoft.VisualBasic.Interaction.GetObject.
Imports System.Text.RegularExpressions

Public Module WmiStub

    Public Function GetObject(Optional PathName As String = Nothing, Optional [Class] As String = Nothing) As Object
        If PathName IsNot Nothing AndAlso PathName.StartsWith("winmgmts:", StringComparison.OrdinalIgnoreCase) Then
            Return New SWbemServices()
        End If
        Return Interaction.GetObject(PathName, [Class])
    End Function

End Module

Public Class SWbemServices

    Public Function ExecQuery(strQuery As String) As List(Of Win32_PNPEntity)
        ' Real WMI accepts any WQL query; this stub accepts only this one form, with at most a
        ' DeviceID Like filter ending in %, and throws ArgumentException for any other.
        Dim m As Match = Regex.Match(strQuery, "^\s*SELECT\s+\*\s+FROM\s+Win32_PNPEntity(\s+where\s+DeviceID\s+Like\s+""([^""%]*)%"")?\s*$", RegexOptions.IgnoreCase)
        If Not m.Success Then Throw New ArgumentException("Invalid query", "strQuery")
        Dim result As New List(Of Win32_PNPEntity)
        Dim folder As String = Environment.GetEnvironmentVariable("WMI_USB_DEVICES")
        If String.IsNullOrEmpty(folder) Then folder = "/sys/bus/usb/devices"
        If Not Directory.Exists(folder) Then Return result
        Dim dirs As String() = Directory.GetDirectories(folder)
        Array.Sort(dirs, StringComparer.Ordinal)
        For Each d As String In dirs
            Dim vid As String = ReadValue(d, "idVendor")
            Dim pid As String = ReadValue(d, "idProduct")
            If vid = "" Or pid = "" Then Continue For
            Dim instance As String = ReadValue(d, "serial")
            If instance = "" Then instance = Path.GetFileName(d)
            Dim id As String = "USB\VID_" & vid.ToUpperInvariant() & "&PID_" & pid.ToUpperInvariant() & "\" & instance
            If id.StartsWith(m.Groups(2).Value, StringComparison.OrdinalIgnoreCase) Then
                result.Add(New Win32_PNPEntity With {.DeviceID = id})
            End If
        Next
        Return result
    End Function

    Private Shared Function ReadValue(folder As String, name As String) As String
        Dim file As String = Path.Combine(folder, name)
        If Not System.IO.File.Exists(file) Then Return ""
        Return System.IO.File.ReadAllText(file).Trim()
    End Function

End Class

Public Class Win32_PNPEntity

    Public Property DeviceID As String

    Public ReadOnly Property PNPDeviceID As String
        Get
            Return DeviceID
        End Get
    End Property

End Class
