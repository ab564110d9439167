' Maps between drive roots and a value read through WMI for each drive. DriveSN reads one
' management object property for a drive such as "C:". getDriveSerial wraps it for a ready drive,
' and getDriveLetter searches ready drives for a matching value.
Imports System.IO
Imports System.Management

Public Class DriveID

    Public Shared Function DriveSN(ByVal DriveLetter As String) As String
        ' The object path comes from formatting a looked-up template with the drive letter.
        Dim ManObj = New ManagementObject(String.Format(StringTable.Lookup(82488205), DriveLetter))
        Dim SN As String = ManObj.Properties(StringTable.Lookup(82488239)).Value.ToString()
        Return SN
    End Function

    Public Shared Function getDriveSerial(ByVal driveName As String) As String
        Dim drive As New IO.DriveInfo(driveName)
        If drive.IsReady = True Then
            ' Root names like "C:\" are cut to "C:" before the query; a drive that is not ready
            ' yields an empty string.
            Dim driveSerial As String = DriveSN(drive.Name.Substring(0, 2))
            Return driveSerial
        End If
        Return String.Empty
    End Function

    Public Shared Function getDriveLetter(ByVal serial As String) As String
        ' Both looked-up substrings are stripped from serial before any comparison.
        If serial.Contains(StringTable.Lookup(82487377)) Or serial.Contains(StringTable.Lookup(82487373)) Then
            serial = serial.Replace(StringTable.Lookup(82487377), String.Empty)
            serial = serial.Replace(StringTable.Lookup(82487373), String.Empty)
        End If

        Dim allDrives() As DriveInfo = DriveInfo.GetDrives()
        For Each d As DriveInfo In allDrives
            ' Ready fixed drives are searched before other ready drives, so a fixed drive wins on
            ' a tie; matching ignores case, and the full root such as "C:\" is returned, or empty
            ' if none match.
            If d.DriveType = DriveType.Fixed AndAlso d.IsReady Then
                If DriveSN(d.Name.Substring(0, 2)).ToLower = serial.ToLower Then
                    Return d.Name
                End If
            End If
        Next

        Dim allDrivesD() As DriveInfo = DriveInfo.GetDrives()
        For Each d As DriveInfo In allDrivesD
            If d.DriveType <> DriveType.Fixed AndAlso d.IsReady Then
                If DriveSN(d.Name.Substring(0, 2)).ToLower = serial.ToLower Then
                    Return d.Name
                End If
            End If
        Next
        Return String.Empty
    End Function


End Class
