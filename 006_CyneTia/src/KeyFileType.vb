''' <summary>
''' Saves the Serial Numbers to check against record tampering
''' </summary>
''' <remarks>
''' </remarks>
Public Class KeyFileType
    Private mvarSerial As String
    Private mvarErrorType As String
    Private mvarActivationCode As String
    Private mvarIsTrial As Boolean
    Private mvarTrialStartDate As Date
    Private mvarActivationProblem As Boolean
    Private mvarLastRunDate As Date
    Private mvarMACaddresses() As String
    ''' <summary>
    ''' For storing the current mac addresses from info for comparison.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MACaddresses() As String()
        Get
            MACaddresses = mvarMACaddresses
        End Get
        Set(ByVal Value As String())
            mvarMACaddresses = Value
        End Set
    End Property
    Public Property LastRunDate() As Date
        Get
            LastRunDate = mvarLastRunDate
        End Get
        Set(ByVal Value As Date)
            mvarLastRunDate = Value
        End Set
    End Property
    ''' <summary>
    ''' Saves if there was an activation issue
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ActivationProblem() As Boolean
        Get
            ActivationProblem = mvarActivationProblem
        End Get
        Set(ByVal Value As Boolean)
            mvarActivationProblem = Value
        End Set
    End Property
    Public Property trialStartdate() As Date
        Get
            trialStartdate = mvarTrialStartDate
        End Get
        Set(ByVal Value As Date)
            mvarTrialStartDate = Value
        End Set
    End Property
    Public Property istrial() As Boolean
        Get
            istrial = mvarIsTrial
        End Get
        Set(ByVal Value As Boolean)
            mvarIsTrial = Value
        End Set
    End Property
    ''' <summary>
    ''' Stores the password when setting the data
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ActivationCode() As String
        Get
            ActivationCode = mvarActivationCode
        End Get
        Set(ByVal Value As String)
            mvarActivationCode = Value
        End Set
    End Property
    Public Property Serial() As String
        Get
            Serial = mvarSerial
        End Get
        Set(ByVal Value As String)
            mvarSerial = Value
        End Set
    End Property
    Public Property ErrorType() As String
        Get
            ErrorType = mvarErrorType
        End Get
        Set(ByVal Value As String)
            mvarErrorType = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns True if the trial is past the 30 days.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Expired() As Boolean
        'Need to know the difference between now and the 'trial start date. If greater than 30 days, bad!
        Dim timespan As TimeSpan
        timespan = Now.Subtract(mvarTrialStartDate)
        If timespan > New TimeSpan(30, 0, 0, 0) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function hasHardwareChanged() As Boolean
        'Returns false if the new activaiton.mac has one of the addresses in the serial
        Dim Bad As Boolean = False
        For Each saved_mac As String In mvarMACaddresses
            For Each new_mac As String In JC.[Global].ActivationInfo.mac
                If saved_mac = new_mac Then
                    Bad = True
                    Exit For
                End If
            Next
        Next
        'Need to check for proper activation hay
        Dim tmp As String
        If Bad Then
            If mvarIsTrial Then
                tmp = "Trial" & mvarTrialStartDate & mvarSerial & "s%W3y0!"
            Else
                tmp = "Trial" & mvarSerial & "s%W3y0!"
            End If
            If tmp = mvarActivationCode Then
                Bad = True
            Else
                Bad = False
            End If
        End If
        Return Not Bad
    End Function
    Public Function isTimeTraveler() As Boolean
        If (DateDiff(DateInterval.Day, mvarLastRunDate, Today, FirstDayOfWeek.Sunday) < 0) Then
            Return True
        End If
        Return False
    End Function
End Class
