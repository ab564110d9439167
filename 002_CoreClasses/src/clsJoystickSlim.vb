' Wraps a SlimDX DirectInput joystick so callers can pick and acquire a game controller, then read
' its axes, buttons and point-of-view hats as name strings such as "3", "XNegative" or "PovUp".
' CreateDevice must run before the reading methods, because they all go through joystickInner, and
' it also rescales every axis to -1000..1000, the scale that movementTolerance and the axis
' thresholds assume. getButtonsAndAxiesDownList joins the button, axis and hat names, and
' getButtonsAndAxiesPressedList compares that set with a caller-held list to find releases. Shared
' helpers turn stick vectors into angles and one of eight compass directions. The tolerance, mouse
' speed, device name and GUID are saved to and loaded from a small XML block.
Imports System.Drawing
Imports System.Globalization
Imports SlimDX.DirectInput
Imports System.IO
Imports System.Xml

Public Class clsJoystickSlim

#Region "Joystick Helper Functions"

    ''' <summary>
    ''' The opened device that every reading method uses. When it is Nothing those methods return
    ''' empty or False results, or throw and swallow the error.
    ''' </summary>
    Public joystickInner As Joystick

    ''' <summary>
    ''' Only isWorking assigns this, with the snapshot it takes after acquiring and polling; the
    ''' other methods read a fresh state from the device instead.
    ''' </summary>
    Public state As New JoystickState
    Public numPOVs As Int32
    Public SliderCount As Integer

    Public name As String
    ''' <summary>
    ''' GUID of the device CreateDevice last opened. Its default is Guid.Empty until a device opens.
    ''' </summary>
    Dim deviceGuid As Guid

    ''' <summary>
    ''' The percentage of when a movement is detected, must be between 0-1000.
    ''' </summary>
    Public movementTolerance As Double = 170


    ''' <summary>
    ''' 0-100 Give your mouse speed multiplied by 0.1 for normal speed.  Greater values will speed it up, smaller values will slow it down.
    ''' </summary>
    Public mouseSpeed As UInt32 = 60

    ''' <summary>
    ''' Builds a map from instance GUID to product name for the attached game controllers. The
    ''' DirectInput object is disposed before the method returns.
    ''' </summary>
    Public Function getJoystickList(ByVal theDeviceClass As DeviceClass, ByVal handle As IntPtr) As Dictionary(Of Guid, String)
        Dim theJoystickList As New Dictionary(Of Guid, String)
        Dim input As New DirectInput()
        For Each instance As DeviceInstance In input.GetDevices(DeviceClass.GameController, DeviceEnumerationFlags.AttachedOnly)

            ' If a GUID appears twice, Add throws and the error is swallowed, so the first product
            ' name is the one kept.
            Try
                theJoystickList.Add(instance.InstanceGuid, instance.ProductName)
            Catch ex As Exception

            End Try

        Next
        input.Dispose()
        Return theJoystickList
    End Function
    ''' <summary>
    ''' Lists the attached controllers the same way and also opens each one in turn. Each opened
    ''' device replaces and disposes the one before it, so the last device that opens is left in
    ''' joystickInner, with exclusive background access. deviceGuid is not set here and the device
    ''' is not acquired.
    ''' </summary>
    Public Function findWorkingJoystick(ByVal theDeviceClass As DeviceClass, ByVal handle As IntPtr) As Dictionary(Of Guid, String)
        Dim theJoystickList As New Dictionary(Of Guid, String)
        Dim input As New DirectInput()
        For Each instance As DeviceInstance In input.GetDevices(DeviceClass.GameController, DeviceEnumerationFlags.AttachedOnly)

            Try
                theJoystickList.Add(instance.InstanceGuid, instance.ProductName)
                Dim openedJoystick As New Joystick(input, instance.InstanceGuid)
                ' The previous device is disposed only after the new one has opened, so a
                ' controller that fails to open leaves the earlier one in place.
                If joystickInner IsNot Nothing Then joystickInner.Dispose()
                joystickInner = openedJoystick
                joystickInner.SetCooperativeLevel(handle, CooperativeLevel.Exclusive Or CooperativeLevel.Background)
            Catch ex As Exception

            End Try

        Next
        Return theJoystickList
    End Function
    ''' <summary>
    ''' Formats whatever GUID CreateDevice last recorded with Guid.ToString, or returns an empty
    ''' string if that call throws.
    ''' </summary>
    Public Function getGUID() As String
        Dim theGuid As String = String.Empty
        Try
            theGuid = deviceGuid.ToString
        Catch ex As Exception
        End Try
        Return theGuid
    End Function


    ''' <summary>
    ''' Select a joystick to use.
    ''' </summary>
    Public Sub CreateDevice(ByVal handle As IntPtr, Optional ByVal guid As Guid = Nothing)
        ' An explicit GUID is tried first. If no GUID is passed, or the device cannot be opened
        ' and joystickInner was still Nothing, every attached game controller is tried instead.
        Dim input As DirectInput = New DirectInput()

        ' Nothing for a Guid is Guid.Empty, so leaving out the optional argument skips straight to
        ' the fallback search.
        If guid <> Nothing Then
            Try
                joystickInner = New Joystick(input, guid)
                deviceGuid = guid
            Catch ex As Exception
            End Try
        End If
        'if our guid doesn't work, or is not passed.  Just take one we find.
        If joystickInner Is Nothing Then
            Try

                ' Each controller that opens replaces the previous one, so the last attached
                ' controller that opens is the one kept, and name is set to its port display name.
                For Each instance As DeviceInstance In input.GetDevices(DeviceClass.GameController, DeviceEnumerationFlags.AttachedOnly)
                    Try
                        Dim openedJoystick As New Joystick(input, instance.InstanceGuid)
                        ' The old device is disposed only after the new one has opened, so a
                        ' DirectInputException on a later controller keeps the last good one.
                        If joystickInner IsNot Nothing Then joystickInner.Dispose()
                        joystickInner = openedJoystick
                        deviceGuid = instance.InstanceGuid
                        ' Nonexclusive background access lets other programs read the same
                        ' controller and keeps input flowing while the window is unfocused.
                        joystickInner.SetCooperativeLevel(handle, CooperativeLevel.Nonexclusive Or CooperativeLevel.Background)
                        name = joystickInner.Properties.PortDisplayName
                    Catch ex As DirectInputException
                    End Try

                Next
            Catch ex As Exception
            End Try
        End If

        ' If no device could be opened at all, nothing is acquired and joystickInner stays
        ' Nothing.
        If joystickInner Is Nothing Then
            Exit Sub
        End If

        'set our range so we can get all the data accurately.
        For Each obj As DeviceObjectInstance In joystickInner.GetObjects()
            ' Every axis object gets the range -1000..1000, so a stick at rest reads about 0, full
            ' deflection reads ±1000, and the default tolerance of 170 is about 17% of full
            ' travel.
            If (obj.ObjectType And ObjectDeviceType.Axis) <> 0 Then
                joystickInner.GetObjectPropertiesById(obj.ObjectType).SetRange(-1000, 1000)
            End If
        Next

        ' Acquire the device
        joystickInner.Acquire()


    End Sub
    ''' <summary>
    ''' Unacquires before disposing so the device is released cleanly. Setting the field to Nothing
    ''' afterwards means a later CreateDevice runs its fallback search, and isWorking reports False.
    ''' </summary>
    Public Sub ReleaseDevice()
        If Not joystickInner Is Nothing Then
            joystickInner.Unacquire()
            joystickInner.Dispose()
        End If

        joystickInner = Nothing
    End Sub

    ''' <summary>
    ''' -555 marks an argument that was not passed: the tolerance then falls back to
    ''' movementTolerance. A negative stick number checks all six stick axes, 0 checks X and Y, and
    ''' 1 checks RotationX, RotationY, Z and RotationZ; any other number returns False.
    ''' </summary>
    Public Function isMovement(Optional ByVal toleranceLevel As Double = -555, Optional ByVal stickNumber As Integer = -555) As Boolean
        Dim didMove As Boolean = False
        Try
            If toleranceLevel = -555 Then
                toleranceLevel = movementTolerance
            End If
            didMove = False
            ' An axis counts as moved when its absolute value is strictly above the tolerance.
            ' With a tolerance of 170, X = -200 moves and X = 170 does not.
            If stickNumber < 0 Then
                If Math.Abs(Me.joystickInner.GetCurrentState.X) > toleranceLevel _
                Or Math.Abs(Me.joystickInner.GetCurrentState.Y) > toleranceLevel _
                Or Math.Abs(Me.joystickInner.GetCurrentState.RotationX) > toleranceLevel _
                Or Math.Abs(Me.joystickInner.GetCurrentState.RotationY) > toleranceLevel _
                Or Math.Abs(Me.joystickInner.GetCurrentState.Z) > toleranceLevel _
                Or Math.Abs(Me.joystickInner.GetCurrentState.RotationZ) > toleranceLevel _
                Then
                    didMove = True
                End If
            ElseIf stickNumber = 0 Then
                If Math.Abs(Me.joystickInner.GetCurrentState.X) > toleranceLevel _
                Or Math.Abs(Me.joystickInner.GetCurrentState.Y) > toleranceLevel _
                Then
                    didMove = True
                End If
            ElseIf stickNumber = 1 Then
                If Math.Abs(Me.joystickInner.GetCurrentState.RotationX) > toleranceLevel _
                Or Math.Abs(Me.joystickInner.GetCurrentState.RotationY) > toleranceLevel _
                Or Math.Abs(Me.joystickInner.GetCurrentState.Z) > toleranceLevel _
                Or Math.Abs(Me.joystickInner.GetCurrentState.RotationZ) > toleranceLevel _
                Then
                    didMove = True
                End If
            End If

        Catch ex As Exception

        End Try

        Return didMove
    End Function
    ''' <summary>
    ''' Returns a heading in degrees from DirectionOfLine. For stick 1 it uses whichever pair,
    ''' (RotationX, RotationY) or (Z, RotationZ), the distance helper reports as farther from the
    ''' origin, so the more deflected pair wins. Any stick number other than 0 or 1 returns the
    ''' Double default of 0.
    ''' </summary>
    Public Function movementDirection(ByVal joystickNumber As Int32) As Double
        If joystickNumber = 0 Then
            Return DirectionOfLine(0, 0, Me.joystickInner.GetCurrentState.X, Me.joystickInner.GetCurrentState.Y)
        ElseIf joystickNumber = 1 Then
            If clsGraphicsVelrenia.distanceBetweenPoints(0, 0, Me.joystickInner.GetCurrentState.RotationY, Me.joystickInner.GetCurrentState.RotationX) > clsGraphicsVelrenia.distanceBetweenPoints(0, 0, Me.joystickInner.GetCurrentState.Z, Me.joystickInner.GetCurrentState.RotationZ) Then
                Return DirectionOfLine(0, 0, Me.joystickInner.GetCurrentState.RotationX, Me.joystickInner.GetCurrentState.RotationY)
            Else
                Return DirectionOfLine(0, 0, Me.joystickInner.GetCurrentState.Z, Me.joystickInner.GetCurrentState.RotationZ)
            End If
        End If
    End Function
    ''' <summary>
    ''' Find the direction of a line. direction in degrees
    ''' Must pass in vb coordinating so a down click would be 0,0, 0, 100
    ''' </summary>
    Public Shared Function DirectionOfLine(ByVal From_X As Single, ByVal From_Y As Single, ByVal To_X As Single, ByVal To_Y As Single) As Single
        ' The differences are taken from the From point to the To point, with screen-style Y,
        ' where a positive y_diff points down.
        Dim x_diff As Single = To_X - From_X
        Dim y_diff As Single = To_Y - From_Y

        '   = Opposite/Adjacent

        If y_diff = 0 Then y_diff = 0.00001

        ' atan(x/y) plus an offset that depends on the sign of y maps onto degrees with right at
        ' 0/360, up at 90, left at 180 and down at 270. Traces: (0,-100) gives 90+0 = 90; (0,100)
        ' gives 270; (100,-100) gives 90-45 = 45; (100,0) has y replaced by 0.00001, so it gives
        ' about 270+90 = 360. The replacement above avoids dividing by zero.
        If y_diff < 0 Then
            Return 90 + Math.Atan(x_diff / y_diff) * CSng(180 / Math.PI)
        Else
            Return 270 + Math.Atan(x_diff / y_diff) * CSng(180 / Math.PI)
        End If
    End Function
    ''' <summary>
    ''' Buckets an angle into eight 45-degree sectors, each 22.6 wide on either side, checked in
    ''' this order. Neighbouring sectors overlap by 0.2 degrees, so the earlier check wins: 67.5 is
    ''' within 22.5 of 90 and returns up. An angle that matches no sector falls off the end and
    ''' returns the enum's default value.
    ''' </summary>
    Public Shared Function getDirectionName(ByVal directionSingle As Single) As direction


        If isClose(directionSingle, 90, 22.6) Then
            Return direction.up
        End If
        If isClose(directionSingle, 45, 22.6) Then
            Return direction.upRight
        End If
        If isClose(directionSingle, 0, 22.6) Then
            Return direction.right
        End If
        ' 360 is checked as well as 0 because DirectionOfLine returns headings near 360 for the
        ' right direction.
        If isClose(directionSingle, 360, 22.6) Then
            Return direction.right
        End If
        If isClose(directionSingle, 315, 22.6) Then
            Return direction.downRight
        End If
        If isClose(directionSingle, 270, 22.6) Then
            Return direction.down
        End If
        If isClose(directionSingle, 225, 22.6) Then
            Return direction.downLeft
        End If
        If isClose(directionSingle, 180, 22.6) Then
            Return direction.left
        End If
        If isClose(directionSingle, 135, 22.6) Then
            Return direction.upLeft
        End If

    End Function
    ''' <summary>
    ''' Is the first number within a range of the second number, third number is the range.  numbers must be positive.
    ''' </summary>
    Public Shared Function isClose(ByRef num1 As Single, ByRef num2 As Single, ByRef range As Single) As Boolean
        ' Absolute values are compared, so signs are ignored: -45 is treated as 45. The test is
        ' strict, e.g. isClose(67.4, 90, 22.6) is False because the gap is exactly 22.6.
        Dim isCloseFlag As Boolean = False
        If Math.Abs(Math.Abs(num1) - Math.Abs(num2)) < range Or Math.Abs(Math.Abs(num2) - Math.Abs(num1)) < range Then
            isCloseFlag = True
        End If
        Return isCloseFlag
    End Function

    ''' <summary>
    ''' gets point on the circumfrance of a circle given the center of a circle, and an angle
    ''' </summary>
    Public Shared Function DegreesToPoint(ByVal CircleCenter As Point, ByVal Radius As Single, ByVal angle As Single) As Point
        ' Degrees are converted to radians. X uses the cosine and Y the sine, so with screen Y
        ' pointing down, center (0,0), radius 10 and angle 90 give (0,10), below the center. The
        ' result is rounded with CInt.
        Dim yRadians As Single = angle * Math.PI / 180
        Dim xRadians As Single = angle * Math.PI / 180
        Dim radianY As Single = 0
        Dim radianX As Single = 0
        radianY = CircleCenter.Y + (Radius * Math.Sin(yRadians))
        radianX = CircleCenter.X + (Radius * Math.Cos(xRadians))
        Return New Point(CInt(radianX), CInt(radianY))
    End Function

    ''' <summary>
    ''' Takes a circles center and a radius and a length of the curve of the arc,
    ''' returns the angle of the radius compared to the angle at 0.  Angle at 0 starts a right, facing directly right.
    ''' </summary>
    ''' <param name="circleCenter">point of center of circle</param>
    ''' <param name="radius">radius of circle</param>
    ''' <param name="curvedLength">the length of the straight line between two point, not the curve, but the distance if there was a straight line.</param>
    Public Shared Function findAngle(ByVal circleCenter As Point, ByVal radius As Double, ByVal curvedLength As Double)
        ' Applies the arc-length proportion L / (2πr) of a full 360. For example radius 10 and
        ' length 31.416 give 180. A radius of zero returns 0.
        Dim degree As Double = 0
        If radius <> 0 Then
            degree = (360 * (curvedLength / (2 * Math.PI * radius)))
        End If
        Return degree
    End Function
    ''' <summary>
    ''' Returns, in radians from 0 to π, the angle between the vector p1→p2 and the +X axis, using
    ''' the dot product divided by the vector's length. p1 (0,0) to p2 (0,5) gives acos(0/5) = π/2.
    ''' Equal points divide 0 by 0 and give NaN.
    ''' </summary>
    Public Function findAngle(ByVal p1 As Point, ByVal p2 As Point, ByVal p3 As Point) As Double
        Dim v1X As Double = p2.X - p1.X
        Dim v1Y As Double = p2.Y - p1.Y

        Dim v2X As Double = 1
        Dim v2Y As Double = 0

        Return Math.Acos((v1X * v2X + v1Y * v2Y) / Math.Sqrt(v1X * v1X + v1Y * v1Y))

    End Function
    ''' <summary>
    ''' Returns Nothing rather than throwing when there is no device or the read fails, so callers
    ''' must check for Nothing.
    ''' </summary>
    Public Function getButtons() As Boolean()
        Dim buttonList() As Boolean = Nothing
        Try
            buttonList = joystickInner.GetCurrentState.GetButtons()
        Catch ex As Exception
        End Try
        Return buttonList
    End Function
    ''' <summary>
    ''' Pressed buttons are reported by their zero-based index as a string, e.g. "0" and "3"; these
    ''' are the names isButtonDown and the pressed-list tracking compare against.
    ''' </summary>
    Public Function getButtonsDownList() As List(Of String)
        Dim buttonDownList As New List(Of String)
        Dim theButtons() As Boolean = getButtons()
        If theButtons IsNot Nothing Then
            For theCount As Int32 = 0 To UBound(theButtons)
                If theButtons(theCount) Then
                    buttonDownList.Add(CStr(theCount))
                End If
            Next
        End If

        Return buttonDownList
    End Function
    ''' <summary>
    ''' DirectInput reports a centred hat as -1 and a pushed hat as hundredths of a degree. Each
    ''' pushed hat adds "Pov" plus a direction name, e.g. "PovUp". Any read error returns whatever
    ''' was gathered so far.
    ''' </summary>
    Public Function getPovDownList() As List(Of String)
        Dim buttonDownList As New List(Of String)
        Try
            Dim thePOVs As Integer() = joystickInner.GetCurrentState.GetPointOfViewControllers()
            If thePOVs IsNot Nothing Then

                For theCount As Int32 = 0 To UBound(thePOVs)
                    If thePOVs(theCount) > -1 Then
                        buttonDownList.Add("Pov" & getDirectionNameString(getDirectionFromPOV(thePOVs(theCount))))
                    End If
                Next
            End If
        Catch ex As Exception

        End Try


        Return buttonDownList
    End Function
    ''' <summary>
    ''' Divides by 4500, one 45-degree step, and rounds with CInt, which rounds halves to even. The
    ''' integer is then used directly as the enum value: 9000 gives 2, and 31500 gives 7.
    ''' </summary>
    Public Function getDirectionFromPOV(thePovValue As Int32) As direction
        Return CInt(thePovValue / 4500)
    End Function
    ''' <summary>
    ''' Maps each of the eight directions to the suffix used in hat names. Any other value gives an
    ''' empty string.
    ''' </summary>
    Public Shared Function getDirectionNameString(direction As direction) As String
        Dim theReturnString As String = String.Empty
        If direction = CoreClasses.direction.up Then
            theReturnString = "Up"
        ElseIf direction = CoreClasses.direction.upRight Then
            theReturnString = "Up_Right"
        ElseIf direction = CoreClasses.direction.right Then
            theReturnString = "Right"
        ElseIf direction = CoreClasses.direction.downRight Then
            theReturnString = "Down_Right"
        ElseIf direction = CoreClasses.direction.down Then
            theReturnString = "Down"
        ElseIf direction = CoreClasses.direction.downLeft Then
            theReturnString = "Down_Left"
        ElseIf direction = CoreClasses.direction.left Then
            theReturnString = "Left"
        ElseIf direction = CoreClasses.direction.upLeft Then
            theReturnString = "Up_Left"
        End If

        Return theReturnString
    End Function
    ''' <summary>
    ''' The caller-owned list holds the names that were down on the previous check. The returned
    ''' list holds the entries that are no longer down, i.e. releases. autoRemove drops them from
    ''' the caller's list, and autoAdd then appends any newly down names, so repeated calls keep
    ''' that list current.
    ''' </summary>
    Public Function getButtonsAndAxiesPressedList(ByRef buttonsAndAxiesDownList As List(Of String), autoRemove As Boolean, autoAdd As Boolean) As List(Of String)
        Dim newButtonsList As New List(Of String)
        Dim tempCurrentButtons As List(Of String) = getButtonsDownList()
        tempCurrentButtons.AddRange(getAxiesAboveThreshold)
        tempCurrentButtons.AddRange(getPovDownList)

        ' Trace: tracked {"0","X"} with {"X","3"} down now returns {"0"}. autoRemove leaves {"X"},
        ' and autoAdd then gives {"X","3"}.
        For theCount As Int32 = 0 To buttonsAndAxiesDownList.Count - 1
            If tempCurrentButtons.Contains(buttonsAndAxiesDownList(theCount)) = False Then
                newButtonsList.Add(buttonsAndAxiesDownList(theCount))
            End If
        Next
        If autoRemove Then
            For Each theButton As String In newButtonsList
                buttonsAndAxiesDownList.Remove(theButton)
            Next
        End If


        ' Adds are checked with Contains, so the tracked list never gains duplicates from these
        ' calls.
        If autoAdd Then
            For Each theButton As String In tempCurrentButtons
                If buttonsAndAxiesDownList.Contains(theButton) = False Then
                    buttonsAndAxiesDownList.Add(theButton)
                End If
            Next
        End If

        Return newButtonsList
    End Function
    ''' <summary>
    ''' Gives the same combined snapshot that the pressed-list tracking uses: buttons first, then
    ''' axes, then hats.
    ''' </summary>
    Public Function getButtonsAndAxiesDownList() As List(Of String)
        Dim newButtonsList As List(Of String)
        newButtonsList = getButtonsDownList()
        newButtonsList.AddRange(getAxiesAboveThreshold())
        newButtonsList.AddRange(getPovDownList())

        Return newButtonsList
    End Function


    ''' <summary>
    ''' The tolerance is an Integer, so a fractional movementTolerance is rounded when it is copied.
    ''' Each axis adds its name when its value is above +tolerance, or its name plus "Negative" when
    ''' below -tolerance, so at most one of the two names appears per axis.
    ''' </summary>
    Public Function getAxiesAboveThreshold(Optional ByVal theTolerance As Integer = -555) As List(Of String)
        Dim theTolerance2 As Integer
        If theTolerance = -555 Then
            theTolerance2 = movementTolerance
        Else
            theTolerance2 = theTolerance
        End If

        Dim axiesDownList As New List(Of String)
        If Not Me.joystickInner Is Nothing Then
            Try
                ' Each comparison reads a new state from the device. A failure partway through
                ' keeps the names already added and swallows the error.
                If Me.joystickInner.GetCurrentState.X > theTolerance2 Then
                    axiesDownList.Add("X")
                End If
                If Me.joystickInner.GetCurrentState.X < 0 - theTolerance2 Then
                    axiesDownList.Add("XNegative")
                End If
                If Me.joystickInner.GetCurrentState.Y > theTolerance2 Then
                    axiesDownList.Add("Y")
                End If
                If Me.joystickInner.GetCurrentState.Y < 0 - theTolerance2 Then
                    axiesDownList.Add("YNegative")
                End If
                If Me.joystickInner.GetCurrentState.Z > theTolerance2 Then
                    axiesDownList.Add("Z")
                End If
                If Me.joystickInner.GetCurrentState.Z < 0 - theTolerance2 Then
                    axiesDownList.Add("ZNegative")
                End If
                If Me.joystickInner.GetCurrentState.AccelerationX > theTolerance2 Then
                    axiesDownList.Add("AccelerationX")
                End If
                If Me.joystickInner.GetCurrentState.AccelerationX < 0 - theTolerance2 Then
                    axiesDownList.Add("AccelerationXNegative")
                End If
                If Me.joystickInner.GetCurrentState.AccelerationY > theTolerance2 Then
                    axiesDownList.Add("AccelerationY")
                End If
                If Me.joystickInner.GetCurrentState.AccelerationY < 0 - theTolerance2 Then
                    axiesDownList.Add("AccelerationYNegative")
                End If
                If Me.joystickInner.GetCurrentState.AccelerationZ > theTolerance2 Then
                    axiesDownList.Add("AccelerationZ")
                End If
                If Me.joystickInner.GetCurrentState.AccelerationZ < 0 - theTolerance2 Then
                    axiesDownList.Add("AccelerationZNegative")
                End If
                If Me.joystickInner.GetCurrentState.AngularAccelerationX > theTolerance2 Then
                    axiesDownList.Add("AngularAccelerationX")
                End If
                If Me.joystickInner.GetCurrentState.AngularAccelerationX < 0 - theTolerance2 Then
                    axiesDownList.Add("AngularAccelerationXNegative")
                End If
                If Me.joystickInner.GetCurrentState.AngularAccelerationY > theTolerance2 Then
                    axiesDownList.Add("AngularAccelerationY")
                End If
                If Me.joystickInner.GetCurrentState.AngularAccelerationY < 0 - theTolerance2 Then
                    axiesDownList.Add("AngularAccelerationYNegative")
                End If
                If Me.joystickInner.GetCurrentState.AngularAccelerationZ > theTolerance2 Then
                    axiesDownList.Add("AngularAccelerationZ")
                End If
                If Me.joystickInner.GetCurrentState.AngularAccelerationZ < 0 - theTolerance2 Then
                    axiesDownList.Add("AngularAccelerationZNegative")
                End If
                If Me.joystickInner.GetCurrentState.AngularVelocityX > theTolerance2 Then
                    axiesDownList.Add("AngularVelocityX")
                End If
                If Me.joystickInner.GetCurrentState.AngularVelocityX < 0 - theTolerance2 Then
                    axiesDownList.Add("AngularVelocityXNegative")
                End If
                If Me.joystickInner.GetCurrentState.AngularVelocityY > theTolerance2 Then
                    axiesDownList.Add("AngularVelocityY")
                End If
                If Me.joystickInner.GetCurrentState.AngularVelocityY < 0 - theTolerance2 Then
                    axiesDownList.Add("AngularVelocityYNegative")
                End If
                If Me.joystickInner.GetCurrentState.AngularVelocityZ > theTolerance2 Then
                    axiesDownList.Add("AngularVelocityZ")
                End If
                If Me.joystickInner.GetCurrentState.AngularVelocityZ < 0 - theTolerance2 Then
                    axiesDownList.Add("AngularVelocityZNegative")
                End If
                If Me.joystickInner.GetCurrentState.ForceX > theTolerance2 Then
                    axiesDownList.Add("ForceX")
                End If
                If Me.joystickInner.GetCurrentState.ForceX < 0 - theTolerance2 Then
                    axiesDownList.Add("ForceXNegative")
                End If
                If Me.joystickInner.GetCurrentState.ForceY > theTolerance2 Then
                    axiesDownList.Add("ForceY")
                End If
                If Me.joystickInner.GetCurrentState.ForceY < 0 - theTolerance2 Then
                    axiesDownList.Add("ForceYNegative")
                End If
                If Me.joystickInner.GetCurrentState.ForceZ > theTolerance2 Then
                    axiesDownList.Add("ForceZ")
                End If
                If Me.joystickInner.GetCurrentState.ForceZ < 0 - theTolerance2 Then
                    axiesDownList.Add("ForceZNegative")
                End If
                If Me.joystickInner.GetCurrentState.RotationX > theTolerance2 Then
                    axiesDownList.Add("RotationX")
                End If
                If Me.joystickInner.GetCurrentState.RotationX < 0 - theTolerance2 Then
                    axiesDownList.Add("RotationXNegative")
                End If
                If Me.joystickInner.GetCurrentState.RotationY > theTolerance2 Then
                    axiesDownList.Add("RotationY")
                End If
                If Me.joystickInner.GetCurrentState.RotationY < 0 - theTolerance2 Then
                    axiesDownList.Add("RotationYNegative")
                End If
                If Me.joystickInner.GetCurrentState.RotationZ > theTolerance2 Then
                    axiesDownList.Add("RotationZ")
                End If
                If Me.joystickInner.GetCurrentState.RotationZ < 0 - theTolerance2 Then
                    axiesDownList.Add("RotationZNegative")
                End If
                If Me.joystickInner.GetCurrentState.TorqueX > theTolerance2 Then
                    axiesDownList.Add("TorqueX")
                End If
                If Me.joystickInner.GetCurrentState.TorqueX < 0 - theTolerance2 Then
                    axiesDownList.Add("TorqueXNegative")
                End If
                If Me.joystickInner.GetCurrentState.TorqueY > theTolerance2 Then
                    axiesDownList.Add("TorqueY")
                End If
                If Me.joystickInner.GetCurrentState.TorqueY < 0 - theTolerance2 Then
                    axiesDownList.Add("TorqueYNegative")
                End If
                If Me.joystickInner.GetCurrentState.TorqueZ > theTolerance2 Then
                    axiesDownList.Add("TorqueZ")
                End If
                If Me.joystickInner.GetCurrentState.TorqueZ < 0 - theTolerance2 Then
                    axiesDownList.Add("TorqueZNegative")
                End If
                If Me.joystickInner.GetCurrentState.VelocityX > theTolerance2 Then
                    axiesDownList.Add("VelocityX")
                End If
                If Me.joystickInner.GetCurrentState.VelocityX < 0 - theTolerance2 Then
                    axiesDownList.Add("VelocityXNegative")
                End If
                If Me.joystickInner.GetCurrentState.VelocityY > theTolerance2 Then
                    axiesDownList.Add("VelocityY")
                End If
                If Me.joystickInner.GetCurrentState.VelocityY < 0 - theTolerance2 Then
                    axiesDownList.Add("VelocityYNegative")
                End If
                If Me.joystickInner.GetCurrentState.VelocityZ > theTolerance2 Then
                    axiesDownList.Add("VelocityZ")
                End If
                If Me.joystickInner.GetCurrentState.VelocityZ < 0 - theTolerance2 Then
                    axiesDownList.Add("VelocityZNegative")
                End If
            Catch ex As Exception

            End Try
        End If
        Return axiesDownList
    End Function
    ''' <summary>
    ''' checks if the object is in the list, will use equality.  ==  not Is
    ''' </summary>
    Public Function isInList(ByVal theList As List(Of Object), ByVal lookingFor As Object) As Boolean
        ' Compares with the late-bound = operator, so values are compared rather than references.
        ' The whole list is always scanned.
        Dim conatinsObject As Boolean = False
        For Each item As Object In theList
            If item = lookingFor Then
                conatinsObject = True
            End If
        Next
        Return conatinsObject
    End Function
    ''' <summary>
    ''' the payload is the number of the button that is down. So if button 0, 1, 3, and 7 are down, the value that would be returned as a string is "0137".
    ''' </summary>
    Public Function getButtonsDownString()
        ' Concatenates the indices of pressed buttons with no separator, so buttons 1 and 12 give
        ' "112". This throws if no device is open.
        Dim buttonList() As Boolean = Me.joystickInner.GetCurrentState.GetButtons()
        Dim theReturnString As String = String.Empty
        For theCount As Integer = 0 To buttonList.Length - 1
            If buttonList(theCount) = True Then
                theReturnString &= theCount.ToString("0", CultureInfo.CurrentCulture)
            End If
        Next

        Return theReturnString
    End Function
    ''' <summary>
    ''' Looks the name up in the full button, axis and hat snapshot, so "3", "YNegative" and
    ''' "PovLeft" all work.
    ''' </summary>
    Public Function isButtonDown(ByVal buttonNameToFind As String) As Boolean
        isButtonDown = False
        If getButtonsAndAxiesDownList.Contains(buttonNameToFind) Then
            isButtonDown = True
        End If
    End Function
    ''' <summary>
    ''' Reads the count from the device capabilities. This throws if no device is open.
    ''' </summary>
    Public Function buttonCount() As Integer

        buttonCount = joystickInner.Capabilities.ButtonCount

    End Function
    ''' <summary>
    ''' Tries to acquire, then poll, then read and cache the state. It returns False if there is no
    ''' device, either call reports failure, the last SlimDX result failed, or anything throws. On
    ''' success, state holds the fresh snapshot.
    ''' </summary>
    Public Function isWorking() As Boolean
        isWorking = True
        Try
            If Not Me.joystickInner Is Nothing Then
                If Me.joystickInner.Acquire.IsFailure Then
                    isWorking = False
                End If
                If Me.joystickInner.Poll.IsFailure Then
                    isWorking = False
                End If

                Me.state = Me.joystickInner.GetCurrentState()

                ' Result.Last reflects the most recent SlimDX call, here the GetCurrentState read.
                If (SlimDX.Result.Last.IsFailure) Then
                    isWorking = False
                    Exit Function
                End If
            Else
                isWorking = False
            End If
        Catch ex As Exception
            isWorking = False
        End Try
    End Function
    ''' <summary>
    ''' which stick we move.
    ''' </summary>
    ''' <remarks>0 is left or neither, 1 is right</remarks>
    Public Function stickMoved() As Int32
        ' Checks the left stick first, so when both sticks move this returns 0. It also returns 0
        ' when neither moves, and 1 only when the right stick alone passes the tolerance.
        stickMoved = 0
        If isMovement(movementTolerance, 0) Then
            Return 0
        ElseIf isMovement(movementTolerance, 1) Then
            Return 1
        End If

    End Function

    ''' <summary>
    ''' Reads the child elements written by getJoystickSettingsXML. The elements are applied in
    ''' document order, and unknown names are ignored.
    ''' </summary>
    Public Sub loadSettingsFromXmlNode(ByVal XmlNode As XmlNode, ByVal handle As IntPtr)
        Dim buttonNode As XmlNode

        For Each buttonNode In XmlNode.ChildNodes
            Dim nodeValue As String = buttonNode.InnerText
            ' An attrValue attribute takes priority over inner text, matching the attribute form
            ' the save code writes.
            If buttonNode.Attributes IsNot Nothing AndAlso buttonNode.Attributes("attrValue") IsNot Nothing Then
                nodeValue = buttonNode.Attributes("attrValue").Value
            End If
            Select Case buttonNode.Name
                Case "GUID"
                    Try
                        ' A malformed GUID string throws before CreateDevice runs, and the error
                        ' is swallowed. If a device is already open and this GUID fails, the open
                        ' device stays. When the fallback search opens a device, it overwrites a
                        ' name loaded just before, since name is saved ahead of GUID.
                        Me.CreateDevice(handle, New Guid(nodeValue))
                    Catch ex As Exception
                    End Try

                Case "movementTolerance"
                    ' These conversions use the current culture and are not wrapped, so a bad
                    ' number aborts the rest of the load.
                    movementTolerance = CDbl(nodeValue)
                Case "mouseSpeed"
                    mouseSpeed = CUInt(nodeValue)
                Case "name"
                    name = nodeValue
            End Select
        Next
    End Sub
    ''' <summary>
    ''' Loads settings from the first "topic" element and applies each "mainJoystick" child under
    ''' it. The handle is passed through for any device that is opened.
    ''' </summary>
    Public Sub loadJoystickSettings(ByVal sFile As String, ByVal handle As IntPtr)
        Dim xReader As New XmlDocument()


        ' A missing file shows a message box and changes nothing.
        If File.Exists(sFile) = False Then
            MsgBox("XML File was not found at path:" & sFile)
            Exit Sub
        End If

        ' The text encoding comes from the project's string table. The reader is closed as soon as
        ' the document is parsed.
        Using sReader As New StreamReader(sFile, System.Text.Encoding.GetEncoding(StringTable.Lookup(82488140)))
            xReader.Load(sReader)
        End Using
        Dim topicNodes As System.Xml.XmlNodeList
        topicNodes = xReader.GetElementsByTagName("topic")


        Dim topicNode As XmlNode
        ' Only the first topic element is used. If the file has none, topicNode is Nothing and
        ' reading its children throws.
        topicNode = topicNodes(0)
        Dim firstChildNode As XmlNode
        If xReader.ChildNodes.Count > 0 Then
            For Each firstChildNode In topicNode.ChildNodes
                If firstChildNode.Name = "mainJoystick" Then
                    loadSettingsFromXmlNode(firstChildNode, handle)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Wraps the settings block in the same "topic" root element that loadJoystickSettings looks
    ''' for.
    ''' </summary>
    Public Sub saveJoystickSettings(ByVal sFile As String)
        Dim theReturnString As String = String.Empty
        theReturnString &= "<topic>" & vbNewLine

        theReturnString &= getJoystickSettingsXML()

        theReturnString &= "</topic>"

        SaveTextToFile(theReturnString, sFile, String.Empty)
    End Sub
    ''' <summary>
    ''' Writes each setting as an empty element with attrType and attrValue attributes. This is the
    ''' form loadSettingsFromXmlNode reads back.
    ''' </summary>
    Public Function getJoystickSettingsXML() As String
        Dim theReturnString As String = String.Empty

        theReturnString &= "<mainJoystick>" & vbNewLine


        ' The device name is escaped because it can hold characters that are special in XML. The
        ' GUID and the numbers are written as they are.
        theReturnString &= "<name " & "attrType=""string"" attrValue=""" & System.Security.SecurityElement.Escape(Me.name) & """ />" & vbNewLine
        Try
            theReturnString &= "<GUID " & "attrType=""string"" attrValue=""" & Me.getGUID & """ />" & vbNewLine
        Catch ex As Exception
        End Try


        ' Double and UInt32 values are turned into text by string concatenation in the current
        ' culture, the same culture CDbl and CUInt use when the file is loaded.
        theReturnString &= "<movementTolerance " & "attrType=""int"" attrValue=""" & Me.movementTolerance & """ />" & vbNewLine
        theReturnString &= "<mouseSpeed " & "attrType=""int"" attrValue=""" & Me.mouseSpeed & """ />" & vbNewLine

        theReturnString &= "</mainJoystick>" & vbNewLine
        Return theReturnString
    End Function
#End Region


End Class
