' Draws a string onto a GDI+ Graphics in one of three ways: letter by letter around a full circle,
' letter by letter along an arc, or as one rotated block centred in a client rectangle.
' DrawTextArc does all the drawing. It sizes a circle from the client rectangle, then for each
' glyph sets an absolute translate-plus-rotate transform, draws the glyph and resets the
' transform. Reverse supports the vertical flip, and AlignAngleText measures text and hands the
' angle work to clsJoystickSlim.findAngle.
Option Explicit On

Imports Microsoft.VisualBasic
Imports System.Drawing
Imports SlimDX
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Security.Cryptography
Imports System.Windows.Forms


Public Class DrawTextAdvanced
    Private _rotationAngle As Double
    Private _text As String
    Private _orientation As Orientation
    Private _direction As Direction

    Public Enum Orientation
        Circle 'text follows circle
        Arc 'text in circle sector, text will be flipped is direction is counter-clockwise
        Rotate 'all text characters rotated together if beyond angle 0 then text will be uneven
    End Enum
    Public Enum Direction
        Clockwise
        AntiClockwise
    End Enum

    Public Shared Sub DrawTextArc(ByVal g As Graphics, ByVal text As String, ByVal font As Font, ByVal color As Color, _
                             ByVal centerX As Long, ByVal centerY As Long, ByVal ClientWidth As Double, _
                             ByVal clientHeight As Double, ByVal direction As Direction, ByVal orientation As Orientation, _
                             ByVal rotationAngle As Double, Optional ByVal flipTextVertical As Boolean = False, _
                             Optional ByVal autoShrinkTextDegrees As Double = 0, Optional ByVal letterSpacing As Double = 1.1)
        'text will start from center bottom part
        Dim cx As Long = centerX - ClientWidth / 2
        ' cx and cy are the top-left of the circle's bounding square, so its centre is (cx +
        ' Radius, cy + Radius); a glyph at angle θ sits at Radius*(1-cos θ)+cx, which is on the
        ' left edge at θ=0 and at the top at 90° in clockwise mode.
        Dim cy As Long = centerY - clientHeight / 2
        Dim flipTextAngle As Integer = 0
        ' Flipping reverses the letters, but the extra 180° glyph turn is applied only in the Arc
        ' branch; Circle and Rotate still receive the reversed text.
        If flipTextVertical Then
            flipTextAngle = 180
            text = Reverse(text)
        End If

        Dim s As StringFormat = New StringFormat()
        s.Alignment = StringAlignment.Center
        s.Trimming = StringTrimming.None
        Dim brush As Brush = New SolidBrush(color)
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixel
        ' Whole-string size, measured under the single-bit hint, drives the arc spacing and the
        ' Rotate centring.
        Dim Width As Single = g.MeasureString(text, font).Width
        Dim Height As Single = g.MeasureString(text, font).Height
        Dim Radius As Single = 0

        ' Radius is half the smaller client dimension so the circle fits, e.g. 300 by 200 gives
        ' 100.
        If ClientWidth < clientHeight Then
            Radius = ClientWidth * 1 / 2
        Else
            Radius = clientHeight * 1 / 2
        End If

        Select Case orientation
            Case Orientation.Arc
                rotationAngle -= 0 ' begin text degrees, rotationAngle positive means clockwise
                ' Radians per letter are average glyph width times letterSpacing divided by
                ' Radius; e.g. Width 100, 10 letters, Radius 50, spacing 1.1 gives 0.22 rad, about
                ' 12.6° per letter.
                Dim stepAngle As Single = letterSpacing * Width / Radius / text.Length
                If direction = Direction.Clockwise Then
                    Dim minus As Integer = 0
                    ' Starting at minus half the length centres the text on rotationAngle; 5
                    ' letters get offsets -2 to 2, and 4 letters get -2 to 1.
                    minus = -text.Length \ 2
                    For k2 As Integer = 0 To text.Length - 1
                        g.TranslateTransform(CSng(Radius * (1 - Math.Cos(stepAngle * minus + rotationAngle / 180 * Math.PI))) + cx, CSng(Radius * (1 - Math.Sin(stepAngle * minus + rotationAngle / 180 * Math.PI))) + cy)
                        ' -90 lays the baseline along the tangent, then the start angle and this
                        ' letter's offset in degrees are added.
                        g.RotateTransform(-90 + CSng(rotationAngle) + 180 * stepAngle * minus / CSng(Math.PI) - flipTextAngle)
                        Dim sizeF As SizeF = g.MeasureString(text(k2), font)
                        g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                        ' Drawing at minus half the glyph size centres each letter on its point;
                        ' the AntiAlias hint set here stays on g after return.
                        g.DrawString(text(k2), font, brush, -sizeF.Width / 2, -sizeF.Height / 2)

                        g.ResetTransform()
                        minus += 1
                    Next

                Else ' AntiClockwise
                    ' The anticlockwise arc starts the first letter exactly at rotationAngle, and
                    ' 1 + sin makes growing angles move downward, e.g. 90° lands at the bottom.
                    For k2 As Integer = 0 To text.Length - 1
                        g.TranslateTransform(CSng(Radius * (1 - Math.Cos(stepAngle * k2 + rotationAngle / 180 * Math.PI))) + cx, CSng(Radius * (1 + Math.Sin(stepAngle * k2 + rotationAngle / 180 * Math.PI))) + cy)
                        g.RotateTransform(-90 - CSng(rotationAngle) - 180 * stepAngle * k2 / CSng(Math.PI) - flipTextAngle)

                        ' Glyphs here are drawn with their top-left corner on the circle point
                        ' rather than centred.
                        g.DrawString(text.Chars(k2).ToString, font, brush, 0, 0)
                        g.ResetTransform()
                    Next

                End If

            Case Orientation.Circle
                If direction = Direction.Clockwise Then
                    For k2 As Integer = 0 To text.Length - 1
                        ' Letters are spread evenly over a full turn, 2π/n each, so 12 letters
                        ' land 30° apart whatever the font width.
                        g.TranslateTransform(CSng(Radius * (1 - Math.Cos(2 * Math.PI / text.Length * k2 + rotationAngle / 180 * Math.PI))) + cx, CSng(Radius * (1 - Math.Sin(2 * Math.PI / text.Length * k2 + rotationAngle / 180 * Math.PI))) + cy)
                        g.RotateTransform(-90 + CSng(rotationAngle) + CSng((360 / text.Length) * k2))
                        g.DrawString(text.Chars(k2).ToString, font, brush, 0, 0)
                        g.ResetTransform()
                    Next
                Else ' AntiClockwise
                    For k2 As Integer = 0 To text.Length - 1
                        ' Mirrors the clockwise case: 1 + sin and negated rotations walk the
                        ' circle the other way.
                        g.TranslateTransform(CSng(Radius * (1 - Math.Cos(2 * Math.PI / text.Length * k2 + rotationAngle / 180 * Math.PI))) + cx, CSng(Radius * (1 + Math.Sin(2 * Math.PI / text.Length * k2 + rotationAngle / 180 * Math.PI))) + cy)
                        g.RotateTransform(-90 - CSng(rotationAngle) - CSng((360 / text.Length) * k2))
                        g.DrawString(text.Chars(k2).ToString, font, brush, 0, 0)
                        g.ResetTransform()
                    Next
                End If

            ' Rotate ignores centerX and centerY and centres the text in a ClientWidth by
            ' clientHeight area at the Graphics origin.
            Case Orientation.Rotate
                ' from center
                Dim _radians As Double = rotationAngle / 180 * Math.PI
                ' cos = b / hyp ; sin = a / hyp 
                g.TranslateTransform(CSng((ClientWidth + CSng(Height * Math.Sin(_radians)) - CSng(Width * Math.Cos(_radians))) / 2), CSng((clientHeight - CSng(Height * Math.Cos(_radians)) - CSng(Width * Math.Sin(_radians))) / 2))


                g.RotateTransform(CSng(rotationAngle))


                g.DrawString(text, font, brush, 0, 0)
                g.ResetTransform()
        End Select
        brush.Dispose()
        s.Dispose()
    End Sub

    Public Shared Function Reverse(ByVal value As String) As String
        ' Returns a reversed string.
        ' Get character array ToArray method.
        'The ToCharArray instance method converts a String into a character array.

        Dim charArray() As Char = value.ToCharArray
        ' Use shared Array Reverse method.
        Array.Reverse(charArray)
        ' Create new String from reversed array.
        Return New String(charArray)
    End Function

    ''' <summary>
    ''' Measures with TextRenderer and returns clsJoystickSlim.findAngle's result for the origin,
    ''' angle a and text width unchanged; the hint set on g persists.
    ''' </summary>
    Private Shared Function AlignAngleText(ByVal g As Graphics, ByVal s As String, ByRef f As Font, ByVal a As Double) As Double
        g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixel
        Dim rToReturn As Double
        Dim textSize As SizeF = TextRenderer.MeasureText(s, f)
        Dim strW As String
        If s = StringTable.Lookup(82488132) Then
            strW = String.Empty
        End If

        Dim txtLocation As New Point(0, 0)
        rToReturn = clsJoystickSlim.findAngle(txtLocation, a, textSize.Width)
        Return rToReturn
    End Function

End Class
