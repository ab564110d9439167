Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Net.Sockets

''' <summary>
''' The facts about this computer that activation requests and the key file carry, read once when
''' the object is made from what the runtime and the system offer (/etc/machine-id, /proc on Linux).
''' A fact that cannot be read stays an empty string.
''' </summary>
Public Class ActInfo
    Public UID As String
    Public osserial As String
    Public WindowsProductID As String
    Public OS As String = Environment.OSVersion.VersionString
    Public RAM As String = procValue("/proc/meminfo", "MemTotal")
    Public Language As String = Globalization.CultureInfo.CurrentCulture.Name
    Public CPU As String = procValue("/proc/cpuinfo", "model name")
    Public CPUmaxSpeed As String = procValue("/proc/cpuinfo", "cpu MHz")
    Public Video As String = String.Empty
    Public mac() As String
    Public HDD As String = String.Empty
    Public IP As String = String.Empty
    Public CurrentVersionSTX As String = Application.ProductVersion
    Public Affiliate As String = String.Empty

    Public Sub New()
        Try
            UID = File.ReadAllText("/etc/machine-id").Trim()
        Catch
            UID = Environment.MachineName
        End Try
        osserial = UID
        WindowsProductID = UID
        Try
            Video = Screen.PrimaryScreen.Bounds.Width & "x" & Screen.PrimaryScreen.Bounds.Height
        Catch
        End Try
        Try
            HDD = CStr(New DriveInfo(Path.GetPathRoot(Application.StartupPath)).TotalSize)
        Catch
        End Try

        Dim macs As New List(Of String)
        For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            Dim address As String = nic.GetPhysicalAddress().ToString()
            If address <> String.Empty Then macs.Add(address)
            For Each ua As UnicastIPAddressInformation In nic.GetIPProperties().UnicastAddresses
                If IP = String.Empty AndAlso ua.Address.AddressFamily = AddressFamily.InterNetwork AndAlso Not Net.IPAddress.IsLoopback(ua.Address) Then IP = ua.Address.ToString()
            Next
        Next
        mac = macs.ToArray()
    End Sub

    ''' <summary>The value after the first "name :" line of a /proc file, or an empty string.</summary>
    Private Shared Function procValue(ByVal file As String, ByVal name As String) As String
        Try
            For Each line As String In IO.File.ReadAllLines(file)
                If line.StartsWith(name) AndAlso line.Contains(":") Then Return line.Substring(line.IndexOf(":") + 1).Trim()
            Next
        Catch
        End Try
        Return String.Empty
    End Function

End Class
