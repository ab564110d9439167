Public Class KeyFileType
    Public Property MACaddresses As String()
    Public Property LastRunDate As Date
    Public Property ActivationProblem As Boolean
    Public Property trialStartdate As Date
    Public Property istrial As Boolean
    Public Property ActivationCode As String
    Public Property Serial As String
    Public Property ErrorType As String

    ''' <summary>
    ''' Checks if more than 30 days have passed since the start of the trial
    ''' </summary>
    ''' <returns>A boolean value that is representing the state of the trial period if true then the trial has expired
    ''' </returns>
    Function Expired() As Boolean
        If (Now.Subtract(trialStartdate) > New TimeSpan(30, 0, 0, 0)) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The mac address of the computer is compared with the one that was stamped to a file during the time of actiavition.
    ''' if a mismatch is detected then the function will return true
    ''' </summary>
    ''' <returns>Monitorial the changeiness of the mac adddress of a computer </returns>
    ''' <remarks>When mac-address is changed</remarks>
    Function hasHardwareChanged() As Boolean
        Dim hashChange As Boolean = False
        Dim Macs_Of_This_Computer() As String = [Global].ActivationInfo.mac
        For Each macItem_inMyKey As String In MACaddresses 'this is the array string representing each mac in the keyfile
            For Each mac As String In Macs_Of_This_Computer
                If macItem_inMyKey = mac Then 'my key side macs are compared to each item in the the local machine check mac array
                    hashChange = True
                    Exit For
                End If
            Next
        Next
        If hashChange = True Then
            'its posible, mac is inside the key file so we will try and check on the activationcode gen correctness	 
            Dim activationCodeToBe As String
            If Me.istrial = True Then
                activationCodeToBe = (StringTable.Lookup(82490019) + Me.trialStartdate + Me.Serial + StringTable.Lookup(82489942))
            Else
                activationCodeToBe = (StringTable.Lookup(82490019) + Me.Serial + StringTable.Lookup(82489942))
            End If
            If activationCodeToBe = Me.ActivationCode Then
                hashChange = True
            Else
                ' both mac and activationcode are incorrect
                hashChange = False
            End If
        End If
        Return Not (hashChange)
    End Function

    ''' <summary>
    ''' Checks if the systemtime on the computer has been set back with the intension of crossing the trial period limit.
    ''' </summary>
    ''' <returns>A boolean value that represents the state of the sytem time. If the is behind (true), if clock is fine (false)</returns>
    Public Function isTimeTraveler() As Boolean
        If (DateDiff(DateInterval.Day, LastRunDate, Today) < 0) Then
            Return True
        End If
        Return False
    End Function
End Class
