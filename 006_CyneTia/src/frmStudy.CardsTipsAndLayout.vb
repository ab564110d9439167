' Exports the card set to web pages and games, prints cards, rotates tips, handles answer entry
' and lays out the study form. Printing runs on shared fields. A menu handler asks about duplex,
' sets printMode, resets printingPrintedCount to 1 and printingPrintedSecond to False, then starts
' the print. Each PrintPage call reads and advances those fields to pick the next card and side
' and to decide whether another page follows. The three-per-page layout stacks cards down the
' page, while the single-card layout draws one rotated card per page. Many small handlers just
' forward toolbar and button clicks to the matching menu handler.
Imports System.Drawing.Drawing2D
Imports CyneTia.JC
Imports WMPLib
Imports TXTextControl
Imports System.Deployment.Application
Imports System.ServiceModel.Syndication
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Speech.Synthesis
Imports System.Threading
Imports CoreClasses
Partial Class frmStudy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The support and register menu handlers both call showContinueTrial on this object, so it
    ''' must be set before either item is clicked.
    ''' </summary>
    Dim ActivationSystem As Activation
    Dim CurrentUpdater As stxUpdater

    ''' <summary>
    ''' Web flash cards need at least two cards; with fewer, the user gets a message and the card
    ''' list window opens instead.
    ''' </summary>
    Public Sub mnuGenerateHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGenerateHTML.Click
        If questionCount < 2 Then
            MsgBox("Sorry but you need at least 2 questions in this card set to be able to generate web-based flash cards.", MsgBoxStyle.OkOnly, String.Empty)
            frmViewAll.Show()
        Else
            generateFillInBlankHTML()
        End If
    End Sub

    ''' <summary>
    ''' Multiple-choice pages need at least four cards; below that the same message-and-list path
    ''' runs and nothing is generated.
    ''' </summary>
    Public Sub mnuGenerateMultiple_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGenerateMultiple.Click
        If questionCount < 4 Then
            MsgBox("Sorry but you need at least 4 questions in this card set to be able to generate web-based multiple choice questions.", MsgBoxStyle.OkOnly, String.Empty)
            frmViewAll.Show()
        Else
            GenerateMultipleHTML()
        End If

    End Sub




    Private Sub ufrMultiChoice_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ufrMultiChoice.Paint

    End Sub



    ''' <summary>
    ''' Refreshes the shown card on a tab change, but only when the set has cards, so updateQuestion
    ''' never runs on an empty set.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If questionCount > 0 Then
            updateQuestion()
        End If

    End Sub

    Private Sub jcbPrintAveryFlashCards_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbPrintAveryFlashCards.Click
        mnuAvery5388_Click(sender, e)
    End Sub
    ''' <summary>
    ''' 1-based position in list of the next card to print; PrintPage handlers advance it, and move
    ''' it back to reprint the other side of a group.
    ''' </summary>
    Private printingPrintedCount As Integer
    ''' <summary>
    ''' True while the current page shows answers (card backs) rather than questions.
    ''' </summary>
    Private printingPrintedSecond As Boolean
    ''' <summary>
    ''' AutoDuplex lets the printer flip sheets, ManualDuplex prints all fronts and then all backs
    ''' after the user reloads paper, and None alternates front and back pages within one run.
    ''' </summary>
    Enum printModes
        AutoDuplex
        ManualDuplex
        None
    End Enum
    Private printMode As printModes

    ''' <summary>
    ''' Set True before the preview is shown and False before the real print; the manual-duplex
    ''' three-per-page path also clears it when its back pass ends.
    ''' </summary>
    Private printingSeenFirstMessage As Boolean

    ''' <summary>
    ''' On a duplex-capable printer, Yes on the first prompt picks AutoDuplex with vertical
    ''' flipping, Cancel aborts, and No falls through to a second prompt. A printer without duplex
    ''' goes straight to that prompt, where Yes picks ManualDuplex.
    ''' </summary>
    Private Sub mnuAvery5388_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAvery5388.Click
        Dim ppv As PrintPreviewDialog = New PrintPreviewDialog
        printingPrintedCount = 1
        printingPrintedSecond = False
        printMode = printModes.None
        Dim userChoice As MsgBoxResult
        If prtAvery.PrinterSettings.CanDuplex Then
            userChoice = MsgBox("You seem to have a printer capable of printing duplex, would you like to set the properties and print front and back of each page yourself? if so click yes, otherwise click no and you will need to wait between printing as the printer will only print one side of each piece of paper.", MsgBoxStyle.YesNoCancel, String.Empty)
            If userChoice = MsgBoxResult.Yes Then
                printMode = printModes.AutoDuplex
                prtAvery.PrinterSettings.Duplex = System.Drawing.Printing.Duplex.Vertical
            ElseIf userChoice = MsgBoxResult.Cancel Then
                Exit Sub
            Else
                printMode = printModes.None
            End If
        Else
            ' Treating a non-duplex printer as a No answer routes it into the second prompt below.
            userChoice = MsgBoxResult.No
        End If
        If userChoice = MsgBoxResult.No Then
            userChoice = MsgBox("Do you have a printer capable of duplex printing? If you do and know how to, or would like to print fronts of all cards first and then re-load them and print backs, please click yes. Otherwise click no and I will print one side at a time waiting in between to give you a chance to turn them over and put them back in.", MsgBoxStyle.YesNoCancel, String.Empty)
            If userChoice = MsgBoxResult.Yes Then
                printMode = printModes.ManualDuplex
            ElseIf userChoice = MsgBoxResult.Cancel Then
                Exit Sub
            ElseIf userChoice = MsgBoxResult.No Then
                printMode = printModes.None
            End If
        End If



        printingSeenFirstMessage = True

        printingPrintedSecond = False
        printingPrintedCount = 1
        ' The preview renders its pages through prtAvery_PrintPage, which moves the shared
        ' counters as it goes.
        ppv.Document = prtAvery
        ppv.Show()

        ' Any result other than OK from printDialog stops here, leaving only the preview open.
        If Not printDialog(prtAvery, False) = Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' Rendering the preview left the counters advanced, so they are reset again and the real
        ' print starts at card 1, front side.
        printingSeenFirstMessage = False
        printingPrintedSecond = False
        printingPrintedCount = 1
        prtAvery.Print()
        ' In manual duplex the back pass runs as a second print job, after the user confirms the
        ' paper is reloaded.
        If printMode = printModes.ManualDuplex Then
            MsgBox("Now reload the extra pieces of paper you printed and click OK to print the back.", MsgBoxStyle.OkOnly, String.Empty)
            printingPrintedSecond = True
            ' The back pass starts at the last, partly filled group: with 7 cards, 7 \ 3 = 2, so
            ' it starts at card 7. PrintPage then walks groups backwards (7, then 4-6, then 1-3),
            ' so the backs come out in reverse page order.
            printingPrintedCount = (questionCount \ 3) * 3 + 1

            prtAvery.Print()
        End If

    End Sub


    ''' <summary>
    ''' Lays out up to three cards per page at x 225 and y 150, 450 and 750, shrinking each card's
    ''' font until its text fits.
    ''' </summary>
    Private Sub prtAvery_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prtAvery.PrintPage
        Dim i As Integer
        Dim g As Graphics = e.Graphics
        Dim myFont As Font 'this is a font which may dynamically resize...
        Dim closeFont As Font = New Font(gfontName, 10)  'this is a fixed size font for all other urposes...
        Dim location As Point = New Point(50, 50) 'Set location to put the text (50, 50)
        Dim printText As String
        Dim printResult As JC.Printing.lineSplitResult
        i = 0


        g.SmoothingMode = SmoothingMode.HighQuality

        ' The header prints whenever a page starts at card 1; in the alternating modes that
        ' includes the first answer page too.
        If printingPrintedCount = 1 Then
            Dim headerLines As JC.Printing.lineSplitResult
            headerLines = printMultiline(e, "CyneTia Test Pages", closeFont, location, e.MarginBounds.Width, 0)
            g.DrawString(headerLines.text, closeFont, Brushes.Black, location)

        End If
        location = New Point(225, 150)

        Select Case printMode
            Case printModes.AutoDuplex, printModes.None
                ' The shared field is the loop variable, so the position survives between
                ' PrintPage calls; a loop that runs out naturally leaves it one past
                ' questionCount.
                For printingPrintedCount = printingPrintedCount To questionCount
                    myFont = printFont 'set an initial bit of text which we want to print...
                    'use this to dynamically set the font sixe until the text can all fit on the screen...

                    If Not printingPrintedSecond Then
                        printText = dirtyString(list(printingPrintedCount).questionText, False)
                    Else
                        printText = dirtyString(list(printingPrintedCount).answer, False)
                    End If

                    printResult = printMultiline(e, printText, printFont, New Point(0, 0), 400, 0)

                    ' And binds tighter than Or, so this stops when the text is under 200 high and
                    ' under 400 wide, or when the font is down to 6 points. Each pass drops one
                    ' point and re-measures with printMultiline; the first measurement uses
                    ' printFont.
                    Do Until printResult.splitTextHeight < 200 And printResult.splitTextWidth < 400 Or myFont.Size <= 6
                        myFont = New Font(myFont.FontFamily, myFont.Size - 1, myFont.Style, myFont.Unit)
                        printResult = printMultiline(e, printText, myFont, New Point(0, 0), 400, 0)
                    Loop
                    'now try to print the text...
                    g.DrawString(printResult.text, myFont, Brushes.Black, New Point(location.X, location.Y))
                    location.Y += 300
                    i = i + 1

                    ' After the third card, turning from front to back moves the count back 2 to
                    ' the group's first card (3 to 1). Turning from back to front moves it forward
                    ' 1 to the next group (3 to 4). A back page ending exactly at questionCount
                    ' resets the counters and leaves HasMorePages unset, so the job ends.
                    If i = 3 Then
                        If printingPrintedCount = questionCount And printingPrintedSecond Then
                            printingPrintedCount = 1
                            printingPrintedSecond = False
                            Exit Sub
                        End If
                        printingPrintedSecond = Not printingPrintedSecond
                        If printingPrintedSecond Then
                            printingPrintedCount -= 2
                        Else
                            printingPrintedCount += 1
                        End If
                        e.HasMorePages = True
                        Exit Sub
                    End If
                Next


                ' This handles a partial last group. With 7 cards, the front page prints card 7
                ' with i = 1 and leaves the count at 8, so subtracting i returns it to 7 for that
                ' card's back. After that back page the counters reset and no page follows.
                If printingPrintedSecond Then
                    printingPrintedSecond = False
                    printingPrintedCount = 1
                Else
                    printingPrintedSecond = True
                    printingPrintedCount -= i
                    e.HasMorePages = True
                End If
            Case printModes.ManualDuplex
                Dim myFont2 As Font

                For printingPrintedCount = printingPrintedCount To questionCount
                    myFont2 = printFont 'set an initial bit of text which we want to print...
                    'use this to dynamically set the font sixe until the text can all fit on the screen...

                    If Not printingPrintedSecond Then
                        printText = dirtyString(list(printingPrintedCount).questionText, False)
                    Else
                        printText = dirtyString(list(printingPrintedCount).answer, False)
                    End If

                    printResult = printMultiline(e, printText, printFont, New Point(0, 0), 400, 0)

                    Do Until printResult.splitTextHeight < 200 And printResult.splitTextWidth < 400 Or myFont2.Size <= 6
                        myFont2 = New Font(myFont2.FontFamily, myFont2.Size - 1, myFont2.Style, myFont2.Unit)
                        printResult = printMultiline(e, printText, myFont2, New Point(0, 0), 400, 0)
                    Loop
                    'now try to print the text...
                    g.DrawString(printResult.text, myFont2, Brushes.Black, New Point(location.X, location.Y))
                    location.Y += 300
                    i = i + 1

                    ' On the front pass a full page steps the count past its third card and asks
                    ' for another page; on the back pass Exit For leaves the count one past the
                    ' third card for the backward step below.
                    If i = 3 Then
                        If Not printingPrintedSecond Then
                            printingPrintedCount = printingPrintedCount + 1
                            e.HasMorePages = True
                            Exit Sub
                        Else
                            printingPrintedCount = printingPrintedCount + 1
                            Exit For
                        End If
                    End If
                Next
                ' The front pass ends with the count back at 1 and no more pages. On the back pass
                ' with 7 cards, the page for card 7 ends at 8 with i = 1, so 8 - 4 = 4. The page
                ' for 4-6 ends at 7 with i = 3, so 7 - 6 = 1. The page for 1-3 ends at 4 with i =
                ' 3, and since 4 - 3 = 1 is not above 1, everything resets and the job stops.
                If Not printingPrintedSecond Then
                    printingPrintedCount = 1
                    e.HasMorePages = False
                Else
                    If printingPrintedCount - i > 1 Then
                        printingPrintedCount -= i + 3
                        e.HasMorePages = True
                    Else
                        printingPrintedCount = 1
                        printingPrintedSecond = False
                        printingSeenFirstMessage = False
                        e.HasMorePages = False
                    End If
                End If
        End Select


    End Sub

    ''' <summary>
    ''' PerformClick raises the mixed practice item's Click event, so its own handler does the work.
    ''' </summary>
    Private Sub mnuMath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbMathPractice.Click
        mnuMixed.PerformClick()
    End Sub

    Private Sub jcbWebFITB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbWebFITB.Click
        mnuGenerateHTML_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Enter's Keys value equals the carriage-return character code, so Enter submits the answer
    ''' through btnNext_Click and then empties the box.
    ''' </summary>
    Private Sub txtAnswer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnswer.KeyPress
        Dim keyPresseda As Short = Asc(e.KeyChar)
        If keyPresseda = Keys.Enter Then
            btnNext_Click(sender, e)
            txtAnswer.Text = String.Empty

        End If
    End Sub

    Private Sub txtAnswer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnswer.TextChanged
        ' Clearing the placeholder raises TextChanged again, but that call sees an empty string
        ' and goes no further.
        If txtAnswer.Text = "Your answer goes here..." Then
            txtAnswer.Text = String.Empty
        End If
        fixRTL(txtAnswer)
    End Sub

    Private Sub jcbAutopilot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbAutopilot.Click

        mnuYourGame_Click(sender, e)
    End Sub

    Private Sub txtTip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTip.Click
        ' Besides showing the next tip, the tip is recorded in clsTips.previoustip. Turning the
        ' timer off and on restarts its countdown, so the next automatic tip comes a full minute
        ' (60000 ms) after this click.
        Dim nextTip As String = "Random Tips: " & clsTips.GetNextTip
        txtTip.Text = nextTip
        clsTips.previoustip = nextTip
        tmrTip.Enabled = False
        tmrTip.Enabled = True
        tmrTip.Interval = 60000
        translateLanguage(txtTip, Nothing)

    End Sub

    Private Sub txtTip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTip.TextChanged
        fixRTL(txtTip)
    End Sub

    ''' <summary>
    ''' Prints one card side per page. The text is drawn centred on a 500 by 300 bitmap, which is
    ''' rotated a quarter turn and drawn at the page origin.
    ''' </summary>
    Private Sub prt3x5_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles prt3x5.PrintPage
        Dim myFont As Font 'this is a font which may dynamically resize...
        Dim closeFont As Font = New Font(gfontName, 10)  'this is a fixed size font for all other urposes...
        Dim AFrontBitmap As Image


        Dim ABackBitmap As Image
        ' Image variables hold references, so AFrontBitmap and ABackBitmap are this same bitmap,
        ' and RotateFlip turns bmp itself. A fresh bitmap is made and disposed on every page.
        Dim bmp As Bitmap = New Bitmap(500, 300)
        Dim Agra As Graphics = Graphics.FromImage(bmp)
        Agra.SmoothingMode = SmoothingMode.HighQuality

        Dim quickGraphicHack As JC.Printing.lineSplitResult
        Dim tempText As String
        Select Case printMode
            Case printModes.AutoDuplex, printModes.None
                If printingPrintedCount <= questionCount Then
                    myFont = printFont 'set an initial bit of text which we want to print...
                    'use this to dynamically set the font sixe until the text can all fit on the screen...
                    If Not printingPrintedSecond Then
                        tempText = dirtyString(list(printingPrintedCount).questionText, False) 'the first page of a card...
                    Else
                        tempText = dirtyString(list(printingPrintedCount).answer, False) 'the back of the card...

                    End If

                    quickGraphicHack = printMultiline(e, tempText, printFont, New Point(0, 0), 400, 0)
                    Do Until quickGraphicHack.splitTextHeight < 200 And quickGraphicHack.splitTextWidth < 400 Or myFont.Size <= 6
                        myFont = New Font(myFont.FontFamily, myFont.Size - 1, myFont.Style, myFont.Unit)
                        quickGraphicHack = printMultiline(e, tempText, myFont, New Point(0, 0), 400, 0)
                    Loop

                    ' This centres the text in the 500 by 300 bitmap. For example, text 300 wide
                    ' and 100 high is placed at x 250 - 150 = 100 and y 150 - 50 = 100.
                    Dim midx As Integer = CInt(250 - quickGraphicHack.splitTextWidth / 2)
                    Dim midy As Integer = CInt(150 - quickGraphicHack.splitTextHeight / 2)
                    Agra.DrawString(quickGraphicHack.text, myFont, Brushes.Black, New Point(midx, midy))
                    ' Shrunk fonts are made per page and disposed here, while the shared printFont
                    ' is left alone.
                    If myFont IsNot printFont Then myFont.Dispose()
                    AFrontBitmap = bmp
                    AFrontBitmap.RotateFlip(RotateFlipType.Rotate90FlipNone)
                    e.Graphics.DrawImage(AFrontBitmap, New Point(0, 0))

                    ' The count advances only after a back, so with 2 cards the pages go Q1, A1,
                    ' Q2, A2. After A2 the count is 3, which is past questionCount, so no more
                    ' pages follow.
                    If printingPrintedSecond Then
                        printingPrintedCount += 1
                    End If
                    printingPrintedSecond = Not printingPrintedSecond

                    If printingPrintedCount <= questionCount Then
                        e.HasMorePages = True
                    Else
                        e.HasMorePages = False
                    End If
                Else
                    ' When no card is left to print, for example in an empty set, the page stays
                    ' blank and the count returns to 1.
                    printingPrintedCount = 1
                End If
            Case printModes.ManualDuplex
                Dim myFont2 As Font
                If printingPrintedCount <= questionCount Then
                    myFont2 = printFont
                    If Not printingPrintedSecond Then
                        tempText = dirtyString(list(printingPrintedCount).questionText, False)
                    Else
                        tempText = dirtyString(list(printingPrintedCount).answer, False)
                    End If
                    quickGraphicHack = printMultiline(e, tempText, printFont, New Point(0, 0), 400, 0)
                    Do Until quickGraphicHack.splitTextHeight < 200 And quickGraphicHack.splitTextWidth < 400 Or myFont2.Size <= 6
                        myFont2 = New Font(myFont2.FontFamily, myFont2.Size - 1, myFont2.Style, myFont2.Unit)
                        quickGraphicHack = printMultiline(e, tempText, myFont2, New Point(0, 0), 400, 0)
                    Loop
                    Dim midx As Integer = CInt(250 - quickGraphicHack.splitTextWidth / 2)
                    Dim midy As Integer = CInt(150 - quickGraphicHack.splitTextHeight / 2)
                    Agra.DrawString(quickGraphicHack.text, myFont2, Brushes.Black, New Point(midx, midy))
                    If myFont2 IsNot printFont Then myFont2.Dispose()

                    ' In manual duplex every page advances one card. When the count passes
                    ' questionCount after the fronts, a message box pauses the same job, the back
                    ' flag is set and printing restarts at card 1 with answers in card order.
                    ' After the backs the job ends.
                    printingPrintedCount += 1
                    ABackBitmap = bmp
                    ABackBitmap.RotateFlip(RotateFlipType.Rotate90FlipNone)
                    e.Graphics.DrawImage(ABackBitmap, New Point(0, 0))
                    If printingPrintedCount <= questionCount Then
                        e.HasMorePages = True
                    Else
                        printingPrintedCount = 1
                        If Not printingPrintedSecond Then

                            MsgBox("Getting ready to print the rest", MsgBoxStyle.OkOnly, String.Empty)
                            printingPrintedSecond = True
                            printingPrintedCount = 1
                            e.HasMorePages = True
                        Else
                            e.HasMorePages = False
                        End If
                    End If
                End If

        End Select
        Agra.Dispose()
        bmp.Dispose()
        closeFont.Dispose()
    End Sub

    ''' <summary>
    ''' Asks the same duplex prompts as the three-per-page handler but targets prt3x5; Yes on the
    ''' second prompt picks ManualDuplex. The counters are set once, before the preview opens.
    ''' </summary>
    Private Sub mnuPrint3x5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIndividualNotecards.Click
        Dim userChoice As MsgBoxResult
        Dim ppv As PrintPreviewDialog = New PrintPreviewDialog
        printingPrintedCount = 1
        printingPrintedSecond = False
        printMode = printModes.None
        If prt3x5.PrinterSettings.CanDuplex Then
            userChoice = MsgBox("You seem to have a printer capable of printing duplex, would you like to set the properties and print front and back of each page yourself? if so click yes, otherwise click no and you will need to wait between printing as the printer will only print one side of each piece of paper.", MsgBoxStyle.YesNoCancel, String.Empty)
            If userChoice = MsgBoxResult.Yes Then
                printMode = printModes.AutoDuplex
                prt3x5.PrinterSettings.Duplex = System.Drawing.Printing.Duplex.Vertical
            ElseIf userChoice = MsgBoxResult.Cancel Then
                Exit Sub
            Else
                printMode = printModes.None
            End If
        Else
            userChoice = MsgBoxResult.No
        End If
        If userChoice = MsgBoxResult.No Then
            userChoice = MsgBox("", MsgBoxStyle.YesNoCancel, String.Empty)
            If userChoice = MsgBoxResult.Yes Then
                printMode = printModes.ManualDuplex
            ElseIf userChoice = MsgBoxResult.Cancel Then
                Exit Sub
            ElseIf userChoice = MsgBoxResult.No Then
                printMode = printModes.None
            End If
        End If
        printingSeenFirstMessage = True
        ppv.Document = prt3x5
        ppv.Show()
        printDialog(prt3x5, True)
    End Sub

    Private Sub mnuFactFinder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFactFinder.Click
        frmFactFinder.Show()
    End Sub



    Public Sub SupportCyneTiaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportCyneTiaToolStripMenuItem.Click
        ' The support item, its duplicate and the register item all open the same trial dialog
        ' through ActivationSystem.
        ActivationSystem.showContinueTrial()
    End Sub

    Private Sub mnuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegister.Click
        ActivationSystem.showContinueTrial()
    End Sub

    Private Sub rbOption1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOption1.TextChanged, rbOption4.TextChanged, rbOption3.TextChanged, rbOption2.TextChanged

    End Sub

    Private Sub rbOption1_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnGetAllLanguagesScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetAllLanguagesScript.Click
        MsgBox(getAllControlsForTranslation(), MsgBoxStyle.OkOnly, String.Empty)

    End Sub

    Private Sub btnHint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHint.Click



        ' A hint is looked up for the current position, and an empty result shows the fixed
        ' apology instead.
        Dim hintText As String = getHint(currentPos)
        If hintText = String.Empty Then
            MsgBox("Sorry, but there is no hint for this card set...", MsgBoxStyle.OkOnly, "Hint")
        Else
            MsgBox(hintText, MsgBoxStyle.OkOnly, "Hint")
        End If
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint


    End Sub


    Private Sub frmStudy_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' Repaints the whole form once the user finishes dragging its border.
        Me.Invalidate()
    End Sub

    Public Sub frmStudy_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Layout is suspended so the chained height and top changes apply as one batch, and the
        ' sizing is skipped while the window is minimized.
        Me.SuspendLayout()
        If Not Me.WindowState = FormWindowState.Minimized Then
            ' The question box gets half the form height beyond 725 added to 228; a 925-pixel form
            ' gives 100 + 228 = 328. The division yields a Double, which is rounded to an Integer
            ' on assignment.
            txtQuestion.Height = (Me.Height - 725) / 2 + 228
            txtAnswer.Height = txtQuestion.Height
            ufrMultiChoice.Height = txtQuestion.Height
            ' The multiple-choice panel and the answer box share one height and top, 5 pixels
            ' below the question box. resizeMultipleAnswers then runs against these new sizes.
            ufrMultiChoice.Top = txtQuestion.Top + txtQuestion.Height + 5
            txtAnswer.Top = ufrMultiChoice.Top

            resizeMultipleAnswers()

        End If
        Me.ResumeLayout()
    End Sub



    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        mnuAbout_Click(sender, e)
    End Sub

    Private Sub SupportCyneTiaToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportCyneTiaToolStripMenuItem1.Click
        SupportCyneTiaToolStripMenuItem_Click(sender, e)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Shows the search box font's description in a message box.
        MsgBox(txtSearch.Font.ToString, MsgBoxStyle.OkOnly, String.Empty)

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens a fixed web address with the shell's default handler.
        System.Diagnostics.Process.Start("http://www.social.example/pages/flashcards")
    End Sub

    Private Sub btnWebMC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        jcbWebMC_Click(sender, e)
    End Sub

    Private Sub btnJWebFlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mnuGenerateHTML_Click(sender, e)
    End Sub

    Private Sub btnHangman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHangman.Click
        HangmanToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub btnWordSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWordSearch.Click
        WordSearchToolStripMenuItem_Click(sender, e)
    End Sub
    Public Sub HangmanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HangmanToolStripMenuItem.Click
        ' Hangman needs at least four cards and reuses the multiple-choice message text.
        If questionCount < 4 Then
            MsgBox("Sorry but you need at least 4 questions in this card set to be able to generate web-based multiple choice questions.", MsgBoxStyle.OkOnly, String.Empty)
            frmViewAll.Show()
        Else
            GenerateHangMan()
        End If

    End Sub
    Public Sub WordSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WordSearchToolStripMenuItem.Click
        If questionCount < 4 Then
            MsgBox("Sorry but you need at least 4 questions in this card set to be able to generate web-based multiple choice questions.", MsgBoxStyle.OkOnly, String.Empty)
            frmViewAll.Show()
        Else
            GenerateWordSearch()
        End If
    End Sub
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        ' Each click opens a new search window, shown before searchSets runs with the search box
        ' text.
        Dim search As New frmContentSearch
        search.Show()
        search.searchSets(txtSearch.Text)
    End Sub

    Private Sub tabMyStuff_Paint(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub jcbSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbSaveAs.Click
        mnuSaveAs_Click(sender, e)
    End Sub

    Private Sub GlassButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GlassButton1.Click
        ' Each click creates a new notes window. jcbNotes_Click instead shows and focuses the
        ' form's default instance, so its repeated clicks reuse one window.
        Dim dl As New frmNotes()
        dl.Show()
    End Sub

    Private Sub TabPage2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPage2.Resize
        ' Centres the welcome panel: an 800 by 600 client area with a 400 by 300 panel gives top
        ' 150 and left 200. With no anchors, later resizes move it proportionally instead of
        ' pinning it to an edge.
        pnlWelcome.Top = TabPage2.ClientSize.Height / 2 - pnlWelcome.Size.Height / 2
        pnlWelcome.Left = TabPage2.ClientSize.Width / 2 - pnlWelcome.Size.Width / 2
        pnlWelcome.Anchor = AnchorStyles.None

    End Sub

    Private Sub jcbNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jcbNotes.Click
        frmNotes.Show()
        frmNotes.Focus()
    End Sub

    Private Sub TabPage2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage2.Click

    End Sub


    Private Sub pnlWelcome_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlWelcome.Paint

    End Sub

    Private Sub tabHome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TabPage1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TabPage1.Paint
        ' Fills a vertical gradient from light grey at the bottom (y = form height) to white at
        ' the top. Both end points share x = form width, so the colour changes only with y. The
        ' size comes from the form rather than the tab page, and the brush is disposed after the
        ' fill.
        Dim backgroundBrush As New LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(backgroundBrush, New Rectangle(Point.Empty, Me.Size))
        backgroundBrush.Dispose()
    End Sub

    Private Sub TabPage2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TabPage2.Paint
        ' Same form-sized grey-to-white fill as the first tab page.
        Dim backgroundBrush As New LinearGradientBrush(New Point(Me.Width, Me.Height), New Point(Me.Width, 0), Color.FromArgb(232, 232, 232), Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(backgroundBrush, New Rectangle(Point.Empty, Me.Size))
        backgroundBrush.Dispose()
    End Sub
End Class
