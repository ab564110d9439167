Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Text
Imports System.Security
''' <summary>
''' Replaces the legacy printing module. Feb 2013
''' </summary>
''' <remarks></remarks>

Namespace JC
Public Class Printing
    Public Structure lineSplitResult
        Public text As String
        Public NewPageRequired As Boolean
        Public RequiresMultiplePages As Boolean
        Public splitTextHeight As Integer
        Public splitTextWidth As Integer
    End Structure

    Public Shared Function printMultiline(
ByVal e As System.Drawing.Printing.PrintPageEventArgs,
ByVal txt As String,
ByVal f As Font,
ByVal pt As Point,
ByVal maxWidth As Integer,
Optional ByVal nextY As Integer = 0) As lineSplitResult
        'nextY is the next occupied Y point.

        Dim splitResult As New lineSplitResult

        'Need to determine if the text will wrap
        Dim breakChars(2) As Char
        breakChars(0) = " "c
        breakChars(1) = "~"c
        breakChars(2) = "-"c

        If e.MarginBounds.Left + e.MarginBounds.Right + e.Graphics.MeasureString(txt, f).Width > maxWidth Then
            'need to wrap
            Dim splitText As String = String.Empty
            Dim nextWord As String

            While txt <> String.Empty

                txt = txt.Replace(vbCrLf, " ~")
                If txt.IndexOfAny(breakChars) > -1 Then
                    nextWord = txt.Substring(0, txt.IndexOfAny(breakChars) + 1)
                Else
                    nextWord = txt
                End If

                If nextWord = "~" Then
                    'a line break in the source text starts a new line
                    splitText += vbNewLine
                ElseIf System.Windows.Forms.TextRenderer.MeasureText(splitText + nextWord, f).Width > maxWidth Then
                    'adding the next word will make the left too wide
                    splitText += vbNewLine & nextWord
                Else
                    'Adding the word would still leave space
                    splitText += nextWord
                End If

                txt = txt.Substring(nextWord.Length)
            End While
            splitResult.text = splitText
        Else
            splitResult.text = txt
        End If

        Dim tmpsize As Size = System.Windows.Forms.TextRenderer.MeasureText(splitResult.text, f)
        splitResult.splitTextHeight = tmpsize.Height
        splitResult.splitTextWidth = tmpsize.Width

        If (splitResult.splitTextHeight + pt.Y) > e.MarginBounds.Bottom Or nextY + pt.Y > e.MarginBounds.Bottom Then
            splitResult.NewPageRequired = True
            If e.MarginBounds.Height < splitResult.splitTextHeight Then
                splitResult.RequiresMultiplePages = True
            End If
        End If


        Return splitResult
    End Function


End Class
End Namespace

''' <summary>
''' Custom paper size section
''' </summary>
Public Class ZENROTORCustomPrintForm
    <StructLayout(LayoutKind.Explicit, CharSet:=CharSet.Unicode)> _
  Friend Structure FORM_INFO_1
        <FieldOffset(0), MarshalAs(UnmanagedType.I4)> _
        Public Flags As UInteger

        <FieldOffset(4), MarshalAs(UnmanagedType.LPWStr)> _
        Public pName As String

        <FieldOffset(8)> _
        Public Size_ As Size

        <FieldOffset(16)> _
        Public ImageableArea As ImageableArea

    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Friend Structure Size
        Public cx As Integer

        Public cy As Integer

    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Friend Structure ImageableArea
        Public Left As Integer

        Public Top As Integer

        Public Right As Integer

        Public Bottom As Integer

    End Structure

    <DllImport("winspool.Drv", EntryPoint:="OpenPrinter", CharSet:=CharSet.Unicode, SetLastError:=True, CallingConvention:=CallingConvention.StdCall), SuppressUnmanagedCodeSecurity()> _
    Friend Shared Function OpenPrinter(<MarshalAs(UnmanagedType.LPTStr)> ByVal p0 As String, ByRef p1 As IntPtr, ByRef p2 As PRINTER_DEFAULTS) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="ClosePrinter", CharSet:=CharSet.Unicode, SetLastError:=True, CallingConvention:=CallingConvention.StdCall), SuppressUnmanagedCodeSecurity()> _
    Friend Shared Function ClosePrinter(ByVal p0 As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="AddFormW", ExactSpelling:=True, CharSet:=CharSet.Unicode, SetLastError:=True, CallingConvention:=CallingConvention.StdCall), SuppressUnmanagedCodeSecurity()> _
    Friend Shared Function AddForm(ByVal p0 As IntPtr, <MarshalAs(UnmanagedType.I4)> ByVal p1 As Int32, ByRef p2 As FORM_INFO_1) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="DeleteForm", CharSet:=CharSet.Unicode, SetLastError:=True, CallingConvention:=CallingConvention.StdCall), SuppressUnmanagedCodeSecurity()> _
    Friend Shared Function DeleteForm(ByVal p0 As IntPtr, <MarshalAs(UnmanagedType.LPTStr)> ByVal p1 As String) As Boolean
    End Function

    <DllImport("kernel32.dll", EntryPoint:="GetLastError", ExactSpelling:=True, CallingConvention:=CallingConvention.StdCall), SuppressUnmanagedCodeSecurity()> _
    Friend Shared Function GetLastError() As Integer
    End Function

    ' Devmode structure - used to set the custom paper size
    Friend Structure DEVMODE

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> Public dmDeviceName As String

        <MarshalAs(UnmanagedType.U2)> Public dmSpecVersion As Short

        <MarshalAs(UnmanagedType.U2)> Public dmDriverVersion As Short

        <MarshalAs(UnmanagedType.U2)> Public dmSize As Short

        <MarshalAs(UnmanagedType.U2)> Public dmDriverExtra As Short

        <MarshalAs(UnmanagedType.U4)> Public dmFields As Integer

        <MarshalAs(UnmanagedType.I2)> Public dmOrientation As Short

        <MarshalAs(UnmanagedType.I2)> Public dmPaperSize As Short

        <MarshalAs(UnmanagedType.I2)> Public dmPaperLength As Short

        <MarshalAs(UnmanagedType.I2)> Public dmPaperWidth As Short

        <MarshalAs(UnmanagedType.I2)> Public dmScale As Short

        <MarshalAs(UnmanagedType.I2)> Public dmCopies As Short

        <MarshalAs(UnmanagedType.I2)> Public dmDefaultSource As Short

        <MarshalAs(UnmanagedType.I2)> Public dmPrintQuality As Short

        <MarshalAs(UnmanagedType.I2)> Public dmColor As Short

        <MarshalAs(UnmanagedType.I2)> Public dmDuplex As Short

        <MarshalAs(UnmanagedType.I2)> Public dmYResolution As Short

        <MarshalAs(UnmanagedType.I2)> Public dmTTOption As Short

        <MarshalAs(UnmanagedType.I2)> Public dmCollate As Short

        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> _
        Public dmFormName As String

        <MarshalAs(UnmanagedType.U2)> Public dmLogPixels As Short

        <MarshalAs(UnmanagedType.U4)> Public dmBitsPerPel As Integer

        <MarshalAs(UnmanagedType.U4)> Public dmPelsWidth As Integer

        <MarshalAs(UnmanagedType.U4)> Public dmPelsHeight As Integer

        <MarshalAs(UnmanagedType.U4)> Public dmDisplayFlags As Integer

        <MarshalAs(UnmanagedType.U4)> Public dmDisplayFrequency As Integer

        <MarshalAs(UnmanagedType.U4)> Public dmICMMethod As Integer

        <MarshalAs(UnmanagedType.U4)> Public dmICMIntent As Integer

        <MarshalAs(UnmanagedType.U4)> Public dmMediaType As Integer

        <MarshalAs(UnmanagedType.U4)> Public dmDitherType As Integer

        <MarshalAs(UnmanagedType.U4)> Public dmReserved1 As Integer

        <MarshalAs(UnmanagedType.U4)> Public dmReserved2 As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Friend Structure DEVMODE_UNION1
        Public pDevMode As IntPtr

        ' Printer device structure.
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Auto)> _
    Friend Structure PRINTER_DEFAULTS
        <MarshalAs(UnmanagedType.LPTStr)> Public pDatatype As String

        Public pDevMode As IntPtr

        <MarshalAs(UnmanagedType.I4)> Public DesiredAccess As Integer
    End Structure

    ' APIs for the printing resolution function
    <DllImport("GDI32.dll", EntryPoint:="CreateDC", CharSet:=CharSet.Unicode, SetLastError:=True, CallingConvention:=CallingConvention.StdCall), SuppressUnmanagedCodeSecurity()> _
    Friend Shared Function CreateDC(<MarshalAs(UnmanagedType.LPTStr)> ByVal p0 As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal p1 As String, <MarshalAs(UnmanagedType.LPTStr)> ByVal p2 As String, ByRef p3 As DEVMODE) As IntPtr
    End Function

    <DllImport("GDI32.dll", EntryPoint:="ResetDC", CharSet:=CharSet.Unicode, SetLastError:=True, CallingConvention:=CallingConvention.StdCall), SuppressUnmanagedCodeSecurity()> _
    Friend Shared Function ResetDC(ByVal p0 As IntPtr, ByRef p1 As DEVMODE) As IntPtr
    End Function

    <DllImport("GDI32.dll", EntryPoint:="DeleteDC", CharSet:=CharSet.Unicode, SetLastError:=True, CallingConvention:=CallingConvention.StdCall), SuppressUnmanagedCodeSecurity()> _
    Friend Shared Function DeleteDC(ByVal p0 As IntPtr) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="SetPrinterA", ExactSpelling:=True, CharSet:=CharSet.Auto, SetLastError:=True, CallingConvention:=CallingConvention.StdCall), SuppressUnmanagedCodeSecurity()> _
    Friend Shared Function SetPrinter(ByVal p0 As IntPtr, <MarshalAs(UnmanagedType.I4)> ByVal p1 As Integer, ByVal p2 As IntPtr, <MarshalAs(UnmanagedType.I4)> ByVal p3 As Integer) As Boolean
    End Function

    <DllImport("winspool.Drv", EntryPoint:="DocumentPropertiesA", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
    Public Shared Function DocumentProperties(ByVal p0 As IntPtr, ByVal p1 As IntPtr, <MarshalAs(UnmanagedType.LPStr)> ByVal p2 As String, ByVal p3 As IntPtr, ByVal p4 As IntPtr, ByVal p5 As Integer) As Integer
    End Function

    <DllImport("winspool.Drv", EntryPoint:="GetPrinterA", ExactSpelling:=True, SetLastError:=True, CallingConvention:=CallingConvention.StdCall)> _
    Public Shared Function GetPrinter(ByVal p0 As IntPtr, ByVal p1 As Integer, ByVal p2 As IntPtr, ByVal p3 As Integer, ByRef p4 As Integer) As Boolean
    End Function

    <DllImport("user32.dll", EntryPoint:="SendMessageTimeout", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Public Shared Function SendMessageTimeout(ByVal p0 As IntPtr, ByVal p1 As UInteger, ByVal p2 As IntPtr, ByVal p3 As IntPtr, ByVal p4 As SendMessageTimeoutFlags, ByVal p5 As UInteger, ByRef p6 As IntPtr) As IntPtr
    End Function


    <Flags()> _
  Public Enum SendMessageTimeoutFlags As UInteger
        SMTO_NORMAL = 0
        SMTO_BLOCK = 1
        SMTO_ABORTIFHUNG = 2
        SMTO_NOTIMEOUTIFNOTHUNG = 8
    End Enum

    Private Sub New()

    End Sub
    Public Shared Sub AddZenrotor80MmPaperSizeToDefaultPrinter()
        'Test the adding of custom paper sizes
        'This is a paper made for the ZENROTOR printer and it is 80mm X 76.2mm (W X H). 76.2 appears to be an arbitrary number for printers that advance. In this case .2 inches.

        'Need 315 thousandths and 3 inches remain in the paper length. Anything less than 315 and the printer says no more paper. (2.8" = 711 thous).
        'Does not appear to work!!!!!!!!!!!!!!!!!!
        AddCustomPaperSizeToDefaultPrinter("Custom 80 mm X 4003.9", 80.1F, 4003.9F)
        'Don't forget to set your mm sizes to thousandths (mm * 39.37) and parameters are SHORT! so 2^16 is the max!
    End Sub

    Public Shared Sub AddZenrotor104MmPaperSizeToDefaultPrinter()
        'Test the adding of custom paper sizes
        'This is a paper made for the ZENROTOR printer and it is 104mm X 76.2mm (W X H). 76.2 appears to be an arbitrary number for printers that advance. In this case .2 inches.
        'Need 315 thousandths and 3 inches remain in the paper length. Anything less than 315 and the printer says no more paper. (2.8" = 711 thous).
        'Does not appear to work!!!!!!!!!!!!!!!!!!
        AddCustomPaperSizeToDefaultPrinter("Custom 104 mm X 4003.9", 104.1F, 4003.9F)
        'Don't forget to set your mm sizes to thousandths (mm * 39.37) and parameter are SHORT! so 2^16 is the max!
    End Sub

    Public Shared Sub AddCustomPaperSizeToDefaultPrinter(ByVal paperName As String, ByVal width As Single, ByVal height As Single)
        Dim doc As New Drawing.Printing.PrintDocument
        AddCustomPaperSize(doc.PrinterSettings.PrinterName, paperName, width, height)
    End Sub
    ''' <summary>
    ''' Adds custom size paper (mm X mm)
    ''' Requires Admin access
    ''' </summary>
    ''' <param name="printerName">Name of printer (the system name, not the friendly name). Does not support network locations.</param>
    ''' <param name="paperName">Friendly name of paper</param>
    ''' <param name="width">Width in mm</param>
    ''' <param name="height">Height in mm</param>
    ''' <remarks></remarks>
    Public Shared Sub AddCustomPaperSize(ByVal printerName As String, ByVal paperName As String, ByVal width As Single, ByVal height As Single)
        ' Listing 1 -- OpenPrinter, AddForm, ClosePrinter

        If System.Environment.OSVersion.Platform = PlatformID.Win32NT Then
            '====================================================================================================
            ' Running on Windows NT/2000/XP.  Use AddForm, ClosePrinter, and OpenPrinter.
            '====================================================================================================

            Dim pi1 As New PRINTER_DEFAULTS
            pi1.pDatatype = Nothing
            pi1.pDevMode = IntPtr.Zero
            pi1.DesiredAccess = 12 'PRINTER_ACCESS_ADMINISTER Or PRINTER_ACCESS_USE

            Dim hPrinter As IntPtr = IntPtr.Zero
            Dim pDevMode As IntPtr = IntPtr.Zero
            Dim parameterPrinter2 As IntPtr = IntPtr.Zero
            ' Attempt to open the printer:
            If OpenPrinter(printerName, hPrinter, pi1) Then
                Try
                    ' Add a custom form to this printer.
                    'Don't seem to need to delete it
                    DeleteForm(hPrinter, paperName)

                    Dim fi1 As New FORM_INFO_1
                    fi1.Flags = 0
                    fi1.pName = paperName

                    fi1.Size_.cx = CInt(Math.Truncate(width * 1000.0))
                    fi1.Size_.cy = CInt(Math.Truncate(height * 1000.0))
                    fi1.ImageableArea.Left = 0
                    fi1.ImageableArea.Top = 0
                    fi1.ImageableArea.Right = fi1.Size_.cx
                    fi1.ImageableArea.Bottom = fi1.Size_.cy

                    If Not AddForm(hPrinter, 1I, fi1) Then

                        Dim errorMessage As New System.Text.StringBuilder
                        errorMessage.AppendFormat("Could not add a custom paper size named {0} to the printer named ""{1}"". Error: {2}.", paperName, printerName, Marshal.GetLastWin32Error())
                        Throw New ApplicationException(errorMessage.ToString())

                    End If

                    ' Listing 2 -- Custom paper size in DEVMODE
                    Dim dm As New DEVMODE
                    Dim dmPtr As New DEVMODE_UNION1
                    dmPtr.pDevMode = IntPtr.Zero
                    ' Use the DocumentProperties function to get the required buffer size:
                    Dim bufferSize As Integer = DocumentProperties(IntPtr.Zero, hPrinter, printerName, IntPtr.Zero, IntPtr.Zero, 0)

                    If bufferSize < 0 Then
                        Throw New ApplicationException("Cannot get the required buffer size.")
                    End If

                    pDevMode = Marshal.AllocCoTaskMem(bufferSize + 100)

                    ' Get the form information.
                    Dim result As Integer = DocumentProperties(IntPtr.Zero, hPrinter, printerName, pDevMode, IntPtr.Zero, 2)

                    If result < 0 Then
                        Throw New ApplicationException("Cannot get the form information.")
                    End If

                    ' Marshal the structure from unmanaged to managed code.
                    dm = CType(Marshal.PtrToStructure(pDevMode, dm.GetType), DEVMODE)

                    ' Modify the form information to match the paper created above.
                    dm.dmFields = 65536 'DM_FORMNAME
                    dm.dmFormName = paperName

                    ' Write the modified form information.
                    Marshal.StructureToPtr(dm, pDevMode, True)
                    result = DocumentProperties(IntPtr.Zero, hPrinter, printerName, pDevMode, pDevMode, 10)

                    If result < 0 Then
                        Throw New ApplicationException("Cannot set the new form information.")
                    End If
                    'printerbuffer and returned
                    Dim pcbNeeded As Integer

                    'Call GetPrinter to get the struct size needed.
                    GetPrinter(hPrinter, 9, IntPtr.Zero, 0, pcbNeeded)

                    If pcbNeeded = 0 Then
                        Throw New ApplicationException("GetPrinter failed")
                    End If
                    Dim pcbNeeded2 As Integer
                    parameterPrinter2 = Marshal.AllocCoTaskMem(pcbNeeded + 100)

                    Dim gpResult As Boolean = GetPrinter(hPrinter, 9, parameterPrinter2, pcbNeeded, pcbNeeded2)

                    If gpResult = False Then
                        Throw New ApplicationException("GetPrinter failed - Level 9")
                    End If

                    Dim printerInfo2 As DEVMODE_UNION1 = CType(Marshal.PtrToStructure(parameterPrinter2, printerInfo2.GetType), DEVMODE_UNION1)

                    printerInfo2.pDevMode = pDevMode

                    Marshal.StructureToPtr(printerInfo2, parameterPrinter2, True)

                    Dim sp As Boolean = SetPrinter(hPrinter, 9, parameterPrinter2, 0)

                    If sp = False Then
                        Throw New Win32Exception(Marshal.GetLastWin32Error(), "Failed to Set Attributes")
                    End If

                    Dim HWND_BROADCAST As New IntPtr(&HFFFF)
                    Const WM_SETTINGCHANGE As UInteger = &H1A
                    Dim lResult As IntPtr
                    SendMessageTimeout(HWND_BROADCAST, WM_SETTINGCHANGE, IntPtr.Zero, IntPtr.Zero, SendMessageTimeoutFlags.SMTO_NORMAL, 1000, lResult)
                Finally
                    ' Always call ClosePrinter, regardless of whether a call to the
                    ' AddForm function succeeds or fails.  Calling ClosePrinter after
                    ' a successful call to OpenPrinter prevents resource leaks.
                    ClosePrinter(hPrinter)
                    Marshal.FreeCoTaskMem(pDevMode)
                    Marshal.FreeCoTaskMem(parameterPrinter2)
                End Try

            Else
                Dim errorMessage As New System.Text.StringBuilder
                errorMessage.AppendFormat("Could not open the printer named ""{0}"". Error: {1}.", printerName, Marshal.GetLastWin32Error())
                Throw New ApplicationException(errorMessage.ToString())
            End If

        Else

            '====================================================================================================
            ' Running on Windows 95/98/ME.  Use ResetDC.
            '====================================================================================================

            Dim dm As New DEVMODE

            Dim hDC As IntPtr = CreateDC(Nothing, printerName, Nothing, dm)

            If hDC <> IntPtr.Zero Then
                dm.dmFields = 14 'DM_PAPERSIZE Or DM_PAPERLENGTH Or DM_PAPERWIDTH
                dm.dmPaperSize = 256 'DMPAPER_USER

                ' Specify the custom dimensions of the form.
                'These are specified in tenths of a millimeter
                dm.dmPaperWidth = CType(Math.Truncate(width * 10.0), Short)
                dm.dmPaperLength = CType(Math.Truncate(height * 10.0), Short)
                ResetDC(hDC, dm)
                DeleteDC(hDC)

            End If
        End If
    End Sub
End Class

Module modPrint

    Sub NonPrintToSpace(ByRef s As String)
        'Replaces all unprintable characters to spaces.
        Dim c As Short
        Dim l As Short
        Dim j As String

        l = Len(s)
        For c = 1 To l
            j = Mid(s, c, 1)
            If (j < " ") Or (j > "~") Then Mid(s, c, 1) = " "
        Next c
    End Sub
    Function GetWord(ByRef c As String) As String
        'Pull the next word of the line
        Dim s As Short

        c = Trim(c)

        s = InStr(c, " ")
        If s < 1 Then
            GetWord = c 'reached the final word
            c = ""
        Else
            GetWord = Left(c, s - 1)
            'Get ready for the nexxt
            c = Trim(Right(c, Len(c) - s))
        End If

    End Function
    Function GetLines(ByRef c As String, ByRef n As Short) As String
        'This version will restart a new line after each vbcrlf.
        Dim s As String, j As Integer
        Dim rs As String()
        s = String.Empty
        rs = Split(c, vbCrLf)
        For j = 0 To n - 1
            If UBound(rs) >= j Then
                s = s & rs(j)
                If j < n - 1 Then s = s & vbCrLf
            End If
        Next j
        GetLines = s
    End Function
End Module
