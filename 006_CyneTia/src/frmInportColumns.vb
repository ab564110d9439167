' Imports flash-card questions from a tab- or comma-separated text file after the user says what
' each column holds. Browsing reads the file into fileLines and builds a preview grid.
' refreshDataGrid then inserts an extra top row of combo boxes in which the user picks a role for
' each column. Import re-parses fileLines with the same quote handling as the preview, reads the
' row-0 roles for each field, and passes each usable line to addQuestion. Browse must therefore
' run before import, because fileLines and the role row exist only after it.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports MeldeTra

Public Class frmInportColumns
    ''' <summary>
    ''' Filled only by btnBrowse_Click, split on CRLF, and read by both preview builders and both
    ''' importers; a trailing CRLF leaves a final empty line, which the importers drop.
    ''' </summary>
    Dim fileLines As String() 'this is an array of all the lines in the CSV or Tab Delimited file...

    Private Sub frmInportColumns_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        translateLanguage(Me, ToolTip1)
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            currentPos = 1
            ' MsgBox with OkCancel returns 1 for OK and 2 for Cancel, so ans starts at 1 to mean
            ' go ahead when nothing needs saving; Cancel skips the import but still reaches
            ' Me.Close.
            Dim ans As Integer = 1

            If needToSave Then ans = MsgBox("There have been changes to the current deck. Do you want to save the changes before importing?" & vbCrLf & vbCrLf & "To save click OK (the question pool will still be kept intact). To ignore the changes click Cancel (the question pool will still be kept intact).", MsgBoxStyle.OkCancel)

            If ans = 1 Then
                If needToSave Then autoSave()
                Dim fileName As String = txtFile.Text
                If fileName = String.Empty Then
                Else
                    resetAll()
                    ' The import parser is picked by "TSV" anywhere in the path, the same test
                    ' that picked the preview parser in refreshDataGrid.
                    If (InStr(UCase(fileName), "TSV") <> 0) Then
                        importTabDelimitedCustom()
                        ' Swaps the last three characters for "spr6_tab", so "deck.tsv" becomes
                        ' "deck.spr6_tab"; the CSV branch does the same, turning "deck.csv" into
                        ' "deck.spr6_tab" too.
                        If Len(fileName) > 3 Then frmStudy.updateFileName(fileName.Substring(0, Len(fileName) - 3) + "spr6_tab") Else frmStudy.updateFileName(fileName)
                    Else
                        importCSVCustom(fileName)
                        If Len(fileName) > 3 Then frmStudy.updateFileName(fileName.Substring(0, Len(fileName) - 3) + "spr6_tab") Else frmStudy.updateFileName(fileName)
                    End If
                    ' Runs after either importer, although only the tab importer also picks the
                    ' next question itself.
                    findNextQuestionToStudy()

                    JC.[Global].QuickStart.checkQuestionCount()
                    frmQuickStart.checkQuestionCount()
                End If

            End If
            ' Reached on both the OK and Cancel paths, but an exception jumps past it, so the form
            ' stays open behind the error message.
            Me.Close()

        Catch ex As Exception
            MsgBox("Import Error: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds one question per line of fileLines from the roles chosen in grid row 0. Every line
    ''' counts, including a heading line in the file, because row 0 is the inserted role row rather
    ''' than a file line. Lines with fewer than two fields are dropped, and a line that throws is
    ''' skipped silently by the empty Catch, so one bad line never stops the rest.
    ''' </summary>
    Public Sub importTabDelimitedCustom()
        needToSave = True

        Dim numRows As Integer
        Dim i As Long
        Dim tmp As String
        Dim arr() As String
        Dim j As Integer

        Dim tmpQuestion As question

        For Each tmp In fileLines
            Try

                tmp = Replace(tmp, vbTab & vbTab, vbTab & vbTab & String.Empty)
                If Not tmp Is Nothing Then

                    ' A Dim without an initialiser inside a loop keeps its value between passes,
                    ' so inQuote is not reset per line: a line with an odd number of quotes makes
                    ' the next line start inside a quoted field.
                    Dim inQuote As Boolean

                    ' Tabs inside a quoted field become the placeholder Chr(5) so Split keeps them
                    ' in one field; Replace with start i + 1 returns the string from that 1-based
                    ' position with only its first tab swapped, and the prefix is put back,
                    ' keeping the length. For example a"b<tab>c"<tab>d ends up as the two fields
                    ' ab<tab>c and d.
                    For i = 0 To tmp.Length - 1 'the -1 is correct as strings start with zero!!
                        If tmp.Substring(i, 1) = """" Then
                            If inQuote = False Then
                                inQuote = True
                            Else
                                inQuote = False
                            End If
                        End If

                        If inQuote = True And tmp.Substring(i, 1) = vbTab Then
                            tmp = tmp.Substring(0, i) & Replace(tmp, vbTab, Chr(5), i + 1, 1)
                        End If
                    Next i

                    ' Quotes are stripped only after the scan because the scan needs them to find
                    ' where quoted fields begin and end; a literal quote inside a field is
                    ' therefore lost.
                    tmp = Replace(tmp, """", String.Empty) 'just find all the double quotes and remove

                    arr = Split(tmp, vbTab)


                    If arr.Length >= 2 Then
                        tmpQuestion = New question

                        ' Column j's role comes from its combo cell in grid row 0, and Chr(5) is
                        ' turned back into a real tab before the field is stored. "[blank]",
                        ' "Path" and any other value match no branch, so the field is ignored. Two
                        ' Question columns leave the later field, while each incorrect,
                        ' extra-correct or extra-step column adds one more extra step.
                        For j = 0 To arr.Length - 1

                            arr(j) = arr(j).Replace(Chr(5), vbTab)

                            ' "CORRECT ANSWER" must match exactly: "INCORRECT ANSWER" and "EXTRA
                            ' CORRECT ANSWER" contain it.
                            If DataGridView1(j, 0).Value.ToString.ToUpper.Contains("QUESTION") Then
                                tmpQuestion.questionText = arr(j)
                            ElseIf DataGridView1(j, 0).Value.ToString.ToUpper.Contains("INCORRECT ANSWER") Then
                                tmpQuestion.extraSteps.Add(New extraStep(arr(j), extraType.extraWrongAnswer, String.Empty))
                            ElseIf DataGridView1(j, 0).Value.ToString.ToUpper = "CORRECT ANSWER" Then
                                tmpQuestion.answer = arr(j)
                            ElseIf DataGridView1(j, 0).Value.ToString.ToUpper.Contains("EXTRA CORRECT ANSWER") Then
                                tmpQuestion.extraSteps.Add(New extraStep(arr(j), extraType.extraCorrectAnswer, String.Empty))
                            ElseIf DataGridView1(j, 0).Value.ToString.ToUpper.Contains("EXTRA STEP(S)") Then
                                tmpQuestion.extraSteps.Add(New extraStep(arr(j), extraType.extraStep, String.Empty))
                            End If
                        Next
                        ' Called for every line with at least two fields, even when no column is
                        ' mapped to Question or Correct Answer.
                        addQuestion(tmpQuestion, True)
                    End If
                End If
            Catch
            End Try

        Next

        ' A study position is picked only when at least one question exists; the study form's
        ' view-all menu item is then triggered either way.
        If questionCount >= 1 Then
            findNextQuestionToStudy()
        End If
        frmStudy.mnuViewAll.PerformClick()

    End Sub

    ''' <summary>
    ''' Comma-separated counterpart of importTabDelimitedCustom with the same role mapping, walking
    ''' the line with Mid's 1-based positions instead of Substring. inQuote is declared once for the
    ''' whole procedure, so quote state carries from one line into the next. There is no two-field
    ''' check: reading newArray(1) throws on a line with no comma, and the empty Catch turns that
    ''' into a skipped line.
    ''' </summary>
    Public Sub importCSVCustom(ByRef filename As Object)
        needToSave = True

        Dim j As Integer

        Dim tmp As String

        Dim i As Integer
        Dim inQuote As Boolean = False
        Dim tmpQuestion As question
        Dim newQuestion As question
        Dim tmpExtraStep As extraStep
        Dim newArray() As String
        For Each tmp In fileLines

            Try

                tmp = Replace(tmp, vbTab & vbTab, vbTab & vbTab & String.Empty)

                For i = 1 To Len(tmp)
                    If Mid(tmp, i, 1) = """" Then
                        If inQuote = False Then
                            inQuote = True
                        Else
                            inQuote = False
                        End If
                    End If

                    ' A comma inside quotes becomes Chr(5): Mid keeps the first i - 1 characters
                    ' and Replace from position i swaps the comma at i, so "x,y",z becomes x<5>y,z
                    ' once the quotes are removed.
                    If inQuote = True And Mid(tmp, i, 1) = "," Then
                        tmp = Mid(tmp, 1, i - 1) & Replace(tmp, ",", Chr(5), i, 1)
                    End If
                Next

                tmp = Replace(tmp, """", String.Empty) 'just find all the double quotes and remove

                If Not tmp Is Nothing Then
                    newQuestion = New question
                    tmpExtraStep = New extraStep


                    newArray = Split(tmp, ",")

                    ' In the first two fields a tab is turned into a double quote and Chr(5) back
                    ' into a comma; the loop below repeats the comma step for every field.
                    newArray(0) = Replace(newArray(0), vbTab, """")
                    newArray(0) = Replace(newArray(0), Chr(5), ",")
                    newArray(1) = Replace(newArray(1), vbTab, """")
                    newArray(1) = Replace(newArray(1), Chr(5), ",")


                    tmpQuestion = New question

                    For j = 0 To newArray.Length - 1
                        newArray(j) = newArray(j).Replace(Chr(5), ",")
                        ' Same role order as the tab importer; a Path column is matched here and
                        ' left out of the question.
                        If DataGridView1(j, 0).Value.ToString.ToUpper.Contains("QUESTION") Then
                            tmpQuestion.questionText = newArray(j)
                        ElseIf DataGridView1(j, 0).Value.ToString.ToUpper.Contains("INCORRECT ANSWER") Then
                            tmpQuestion.extraSteps.Add(New extraStep(newArray(j), extraType.extraWrongAnswer, String.Empty))
                        ElseIf DataGridView1(j, 0).Value.ToString.ToUpper = "CORRECT ANSWER" Then
                            tmpQuestion.answer = newArray(j)


                        ElseIf DataGridView1(j, 0).Value.ToString.ToUpper.Contains("EXTRA CORRECT ANSWER") Then
                            tmpQuestion.extraSteps.Add(New extraStep(newArray(j), extraType.extraCorrectAnswer, String.Empty))
                        ElseIf DataGridView1(j, 0).Value.ToString.ToUpper.Contains("EXTRA STEP(S)") Then
                            tmpQuestion.extraSteps.Add(New extraStep(newArray(j), extraType.extraStep, String.Empty))
                        ElseIf DataGridView1(j, 0).Value.ToString.ToUpper.Contains("PATH") Then
                            'ignore these... do nothing...
                        End If

                    Next j
                    addQuestion(tmpQuestion, True)


                    newQuestion.timesRight = 0
                    newQuestion.timesWrong = 0

                    Call addQuestion(newQuestion, True)
                End If
            Catch
            End Try
        Next tmp


    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        frmStudy.findBestPath()


        Dim fileSelect As New OpenFileDialog
        Dim fileLocation As String

        fileSelect.Title = "Select the file where the questions are to be imported from ..."
        fileSelect.Filter = "Tab Separated Value file(*.tsv)|*.tsv|Comma Separated Value file(*.csv)|*.csv|All files (*.*)|*.*"

        ' Cancelling the dialog leaves txtFile, fileLines and the grid as they were.
        If fileSelect.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            fileLocation = fileSelect.FileName
        Else
            fileLocation = String.Empty
        End If

        'See if the user clicked on a file...
        If fileLocation = String.Empty Then
        Else
            txtFile.Text = fileLocation

            ' Lets the form paint the new path before the file is read and the grid rebuilt.
            Application.DoEvents()

            Dim subPath As String = String.Empty

            Dim fileReadStr As String = GetFileContents(fileLocation, subPath)

            ' Splits on vbCrLf only, so a file that uses bare line feeds arrives as a single line.
            fileLines = Split(fileReadStr, vbCrLf)

            refreshDataGrid()

        End If


    End Sub

    ''' <summary>
    ''' Chooses the parser by "TSV" anywhere in the upper-cased path, so C:\TSVfiles\a.csv is
    ''' previewed as tab-separated. ReadOnly stays on while rows and columns are rebuilt and is
    ''' released at the end so the role combos can be edited.
    ''' </summary>
    Public Sub refreshDataGrid()
        needToSave = True

        DataGridView1.Rows.Clear()
        DataGridView1.Columns.Clear()
        DataGridView1.ReadOnly = True

        If txtFile.Text.ToUpper.Contains("TSV") Then
            refreshDataGridTAB()
        Else
            refreshDataGridCSV()
        End If

        If DataGridView1.Rows.Count > 0 Then
            ' Inserts one empty row at index 0 to hold the role combos, pushing the file's first
            ' line to row 1; the count shown subtracts two rows, one of them this role row.
            DataGridView1.Rows.Insert(0, 1)
            lblCount.Text = "Records Found: " & DataGridView1.Rows.Count - 2
        Else
            lblCount.Text = "0 found"
        End If

        ' The item texts must keep the spelling the importers test for, since they compare the
        ' upper-cased value with QUESTION, INCORRECT ANSWER, CORRECT ANSWER, EXTRA CORRECT ANSWER
        ' and EXTRA STEP(S).
        For i As Integer = 0 To DataGridView1.Columns.Count - 1
            Dim c As DataGridViewComboBoxCell
            c = New DataGridViewComboBoxCell
            c.MaxDropDownItems = 8
            c.Items.Add("[blank]")
            c.Items.Add("Question")
            c.Items.Add("Correct Answer")
            c.Items.Add("Incorrect Answer")
            c.Items.Add("Extra Correct Answer")
            c.Items.Add("Extra Step(s)")
            c.Items.Add("Path")
            c.ToolTipText = "These are the questions and answers for this column ..."
            ' Defaults: column 0 "Question", column 1 "Correct Answer", the others "[blank]".
            If i = 0 Then
                c.Value = "Question"
            ElseIf i = 1 Then
                c.Value = "Correct Answer"
            Else
                c.Value = "[blank]"
            End If

            DataGridView1(i, 0) = c

        Next
        DataGridView1.ReadOnly = False

    End Sub

    ''' <summary>
    ''' Adds one text row per line with at least two tab-separated fields, using the same quote scan
    ''' and Chr(5) placeholder as importTabDelimitedCustom so the preview shows the fields the
    ''' import will see.
    ''' </summary>
    Public Sub refreshDataGridTAB()
        For Each tmp As String In fileLines

            Try

                tmp = Replace(tmp, vbTab & vbTab, vbTab & vbTab & String.Empty)
                Dim i As Long
                Dim inQuote As Boolean

                If Not tmp Is Nothing Then

                    For i = 0 To tmp.Length - 1 'the -1 is correct as strings start with zero!!
                        If tmp.Substring(i, 1) = """" Then 'if the char is a double quote...
                            If inQuote = False Then 'and it is currently not inQuote, then set it to True
                                inQuote = True
                            Else 'and vice versa...
                                inQuote = False
                            End If
                        End If

                        If inQuote = True And tmp.Substring(i, 1) = vbTab Then
                            tmp = tmp.Substring(0, i) & Replace(tmp, vbTab, Chr(5), i + 1, 1)
                        End If
                    Next i

                    tmp = Replace(tmp, """", String.Empty) 'this replaces all the double quotes with nothing...

                    Dim arr() As String = Split(tmp, vbTab)

                    If arr.Length >= 2 Then
                        ' The loop below grows the grid to one column per field: with 4 fields
                        ' (UBound 3) and 2 columns it runs for 0 and 1 and adds two; if the grid
                        ' is already wide enough the range is empty.
                        Dim i2 As Integer

                        arr(0) = Replace(arr(0), vbTab, """")
                        arr(0) = Replace(arr(0), Chr(5), vbTab)
                        arr(1) = Replace(arr(1), vbTab, """")
                        arr(1) = Replace(arr(1), Chr(5), vbTab)

                        'check to make sure we have enough columns...
                        For i2 = 0 To (UBound(arr) - DataGridView1.Columns.Count)
                            DataGridView1.Columns.Add("col ???", "??? header")
                        Next i2
                        Dim tmpRow As New DataGridViewRow
                        Dim var As String
                        Dim tmpCell As DataGridViewCell

                        For Each var In arr
                            tmpCell = New DataGridViewTextBoxCell
                            ' The placeholder is shown as the tab it replaced.
                            tmpCell.Value = var.Replace(Chr(5), vbTab)
                            tmpRow.Cells.Add(tmpCell)
                        Next var

                        DataGridView1.Rows.Add(tmpRow)
                    End If
                End If
            Catch

            End Try
        Next

    End Sub
    ''' <summary>
    ''' Comma version of the preview. It has no two-field check, so a single-field line, including
    ''' the empty line after a trailing CRLF, still becomes a grid row although importCSVCustom
    ''' skips it. inQuote is again declared in the loop without an initialiser and so carries over
    ''' between lines.
    ''' </summary>
    Public Sub refreshDataGridCSV()
        For Each tmp As String In fileLines

            Try

                tmp = Replace(tmp, vbTab & vbTab, vbTab & vbTab & String.Empty)
                Dim i As Integer
                Dim inQuote As Boolean
                For i = 1 To Len(tmp)
                    If Mid(tmp, i, 1) = """" Then
                        If inQuote = False Then
                            inQuote = True
                        Else
                            inQuote = False
                        End If
                    End If

                    If inQuote = True And Mid(tmp, i, 1) = "," Then
                        tmp = Mid(tmp, 1, i - 1) & Replace(tmp, ",", Chr(5), i, 1)
                    End If
                Next

                tmp = Replace(tmp, """", String.Empty) 'this replaces all the double quotes with nothing...

                If Not tmp Is Nothing Then
                    Dim tmpQuestion As New question
                    Dim tmpExtraStep As New extraStep


                    Dim arr() As String = Split(tmp, ",")

                    For Each tmps As String In arr
                        tmps = tmps.Replace(Chr(5), """"c)
                        tmps = tmps.Replace(Chr(6), ","c)
                    Next tmps

                    Dim extraColumn As Integer

                    'check to make sure we have enough columns...
                    For extraColumn = 0 To (UBound(arr) - DataGridView1.Columns.Count)
                        DataGridView1.Columns.Add("col ???", "??? header")
                    Next extraColumn

                    Dim tmpRow As New DataGridViewRow
                    Dim var As String
                    Dim tmpCell As DataGridViewCell

                    For Each var In arr
                        tmpCell = New DataGridViewTextBoxCell
                        ' The placeholder is shown as the comma it replaced.
                        tmpCell.Value = var.Replace(Chr(5), ",")
                        tmpRow.Cells.Add(tmpCell)
                    Next var

                    DataGridView1.Rows.Add(tmpRow)
                End If
            Catch
            End Try
        Next tmp

    End Sub

    ''' <summary>
    ''' Both gradient points share one x, so the fill runs vertically from light grey at the bottom
    ''' edge to white at the top. The brush is created on every paint and disposed right after
    ''' drawing.
    ''' </summary>
    Private Sub frmInportColumns_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim lbrush As Drawing2D.LinearGradientBrush = New Drawing2D.LinearGradientBrush(New Point(Me.Width, Me.Height), _
                             New Point(Me.Width, 0), _
                             Color.FromArgb(232, 232, 232), _
                             Color.FromArgb(255, 255, 255))
        e.Graphics.FillRectangle(lbrush, New Rectangle(Point.Empty, Me.Size))
        lbrush.Dispose()
    End Sub

End Class
