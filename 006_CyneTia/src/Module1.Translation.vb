' Holds shared UI helpers for exporting a hangman file, applying a font family or reading
' direction across control trees, and translating form text. Translation starts in
' translateLanguage, which loads an INI-style file of form.control[.tooltip]=text entries into
' languageControlMatrix only when both lists are empty, then walks the control tree and replaces
' each control's text and tooltip from that list. Tooltips with no entry fall back to
' findBestTranslation, which looks each word up in translationMatrix whole, then by singular form,
' then piece by piece across letter and non-letter runs. The lookup helpers share the string
' "none" as their no-match result, so callers compare against it rather than against empty.
' Reflection helpers create form instances and flatten control trees, and getHint numbers the
' hints of an item's extra steps.
Imports System.Collections.Generic
Imports System.Drawing.Printing
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports CoreClasses
Imports CoreClasses.mdlFileAccess
Imports Newtonsoft.Json
Imports GlassButtonVB.Glass
Imports CyneTia.JC.Global
Imports CyneTia.JC.mDatabase
Imports TXTextControl
Imports TXTextControl.DocumentServer
Imports TXTextControl.DocumentServer.HTMLImportExport
Imports TXTextControl.DocumentServer.PDF
Imports TXTextControl.DocumentServer.Pdfa
Imports TXTextControl.Web
Imports CyneTia.Module1
Imports CyneTia.DevComponents.Data
Imports System.Management
Partial Module Module1

    ''' <summary>
    ''' Asks for a .vb path beside the study file, confirms any overwrite, writes the hangman
    ''' content while file number 1 is open, then opens the result with its associated program.
    ''' Errors jump to the handler at er.
    ''' </summary>
    Public Sub GenerateHangMan()
        On Error GoTo er
        Dim strPath As String = frmStudy.findBestPath()
        Dim filename As String = frmStudy.filename.Replace(".html", ".vb")
        Dim sFullPath As String = saveDialog(strPath, filename, "visual basic file|*" & ".vb", ".txt")
        If sFullPath = String.Empty Then Exit Sub
        ' A name without any dot gets ".vb" appended; a dot anywhere in the path, including in a
        ' folder name, skips this.
        If InStr(1, sFullPath, ".", CompareMethod.Binary) < 1 Then
            sFullPath = insertText(sFullPath, ".vb", Len(sFullPath))
        End If
        ' userChoice starts at 1 so a new file is written without asking. MsgBox returns 1 only for OK, so
        ' Cancel skips the write.
        Dim userChoice = 1
        If sFullPath <> String.Empty Then
            Dim fi As New FileInfo(sFullPath)
            If fi.Exists Then
                userChoice = MsgBox("WARNING: " & vbCrLf & " This Will Overwrite " & sFullPath, MsgBoxStyle.OkCancel)
            End If

            If userChoice = 1 Then
                ' UCase makes this check case-insensitive, but the replacements below cover only
                ' the listed casings of each extension.
                If InStr(UCase(sFullPath), ".BACKUP") Then
                    MsgBox("Hangman file should not be named .backup" & vbCrLf & "Using your Documents path to save instead")

                    sFullPath = Replace(sFullPath, ".html", ".vb", 1, , CompareMethod.Binary)
                    sFullPath = Replace(sFullPath, ".HTML", ".vb", 1, , CompareMethod.Binary)
                    sFullPath = Replace(sFullPath, ".Html", ".vb", 1, , CompareMethod.Binary)
                    sFullPath = Replace(sFullPath, ".BACKUP", ".vb", 1, , CompareMethod.Binary)
                    sFullPath = Replace(sFullPath, ".Backup", ".vb", 1, , CompareMethod.Binary)
                    sFullPath = Replace(sFullPath, ".backup", ".vb", 1, , CompareMethod.Binary)
                    sFullPath = Replace(sFullPath, ".BackUp", ".vb", 1, , CompareMethod.Binary)
                    sFullPath = Replace(sFullPath, ".backUp", ".vb", 1, , CompareMethod.Binary)
                End If
                ' writeHangMan is called between FileOpen and FileClose on number 1, and the file
                ' is closed before Process.Start hands it to the shell.
                FileOpen(1, sFullPath, OpenMode.Output)
                writeHangMan()
                FileClose(1)
                System.Diagnostics.Process.Start(sFullPath)
            End If
        End If
        Exit Sub
er:
        ' Err.Description "No error" ends quietly; any other error is shown and file 1 is closed
        ' so the number can be opened again.
        If Err.Description = "No error" Then Exit Sub

        MsgBox(Err.Description)
        FileClose(1)
    End Sub


    ''' <summary>
    ''' Keeps the control's current size and style and swaps only the family name, so a 12pt bold
    ''' label stays 12pt bold in the new face. Failures are logged, not thrown.
    ''' </summary>
    Public Sub setSystemFont(e As Control, f As Font)
        Try
            Dim oldFont = e.Font

            e.Font = New Font(f.FontFamily.Name, oldFont.Size, oldFont.Style)
        Catch
            ErrLog("setSystemFont error", "module1.setSystemFont")
        End Try
    End Sub

    ''' <summary>
    ''' Depth first: a child that has children of its own is changed after its descendants. c is
    ''' late bound, so c.controls works on any control. The control passed in is changed itself only
    ''' when it has no children, since c then stays Nothing after the loop.
    ''' </summary>
    Public Sub setSystemFontRecursive([of] As Font, ByRef that As Control)
        Dim c = Nothing
        For Each c In that.Controls
            If c.controls.count > 0 Then
                setSystemFontRecursive([of], c)
            End If
            Try
                setSystemFont(c, [of])
            Catch
            End Try
        Next
        If c Is Nothing Then
            Try
                setSystemFont(that, [of])
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Direction is set from the current text alone, so a control whose text changes must be passed
    ''' again to stay in step.
    ''' </summary>
    Public Sub fixRTL(control As Control)
        Try
            If IsStringRTL(control.Text) Then
                control.RightToLeft = Windows.Forms.RightToLeft.Yes

            Else
                control.RightToLeft = Windows.Forms.RightToLeft.No

            End If
        Catch
            ErrLog("Fix RTL error test:" & control.Text & ")", "module1.fixRTL")
        End Try
    End Sub


    ''' <summary>
    ''' The file is read only while both lists are empty. English or a blank language leaves
    ''' controls untouched, and any exception is swallowed.
    ''' </summary>
    Public Sub translateLanguage(ByRef e As Control, Optional f As ToolTip = Nothing)
        ErrLog("translate Language", "module1.translateLanguage")
        Try
            If translationMatrix.Count <= 0 And languageControlMatrix.Count <= 0 Then
                ErrLog("translationMatrix load : " & language, "module1.translateLanguage")
                ' This overload resets translationMatrix to a new empty list and fills
                ' languageControlMatrix from the file.
                loadTranslationMatrix(language, translationMatrix)
            End If
            If language <> "English" And language.Trim <> String.Empty Then
                ErrLog("translatecontrols", "module1.translateLanguage")
                translateControl(translationMatrix, e, f)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Text comes from languageControlMatrix keyed on control and form name, with the False/True
    ''' flag choosing text or tooltip entries. A tooltip with no entry is run through
    ''' findBestTranslation, dirtyString and TrimAM and set only when non-empty. The Try inside the
    ''' loop lets a failing control be skipped without stopping the rest.
    ''' </summary>
    Public Sub translateControl(ByRef e As List(Of question), ByRef ctl As Control, f As ToolTip)
        Dim c = Nothing
        For Each c In ctl.Controls
            If c.controls.count > 0 Then
                translateControl(e, c, f)
            End If
            Try
                Dim index = getTranslationIndex(languageControlMatrix, CType(c.name, String), CType(c.findform.name, String), False)
                If index > -1 Then
                    c.text = languageControlMatrix(index).translated
                End If
                ' Runs after the text is replaced, so direction follows the translated text.
                fixRTL(c)
                Dim index2 = getTranslationIndex(languageControlMatrix, CType(c.name, String), CType(c.findform.name, String), True)
                If Not f Is Nothing Then
                    Dim S = f.GetToolTip(c)
                    If index2 > -1 Then
                        S = languageControlMatrix(index2).translated
                    Else
                        Dim tr = findBestTranslation(S, e)
                        S = TrimAM(dirtyString(tr, False))
                    End If
                    If S <> String.Empty Then
                        f.SetToolTip(c, S)
                    End If
                End If
            Catch
            End Try
        Next
        ' A control with no children is translated by word lookup. If f is Nothing the tooltip
        ' call throws after the text is already set, and the catch keeps that text.
        If c Is Nothing Then
            Try
                ctl.Text = TrimAM(dirtyString(findBestTranslation(ctl.Text, e), False))
                Dim tooltiptext = f.GetToolTip(ctl)
                tooltiptext = TrimAM(dirtyString(findBestTranslation(tooltiptext, e), False))
                f.SetToolTip(ctl, tooltiptext)
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Case-insensitive scan; the plural check compares entries with the singular of s, so with
    ''' cat=gato and no entry for cats, "Cats" becomes "CAT" and yields gato. Later matches
    ''' overwrite earlier ones. An exception, such as the Substring in PluralToSingular for the bare
    ''' word "ies", ends the scan and returns what was found so far.
    ''' </summary>
    Public Function findWholeWordTranslation(s As String) As String
        Dim singularTranslation = "none"
        Dim pluralTranslation = String.Empty
        Dim q As question
        Try
            For Each q In translationMatrix
                If Not q.questionText Is Nothing Then
                    If q.questionText.ToUpper = PluralToSingular(s.ToUpper) Then
                        pluralTranslation = q.answer
                    End If
                    If q.questionText.ToUpper = s.ToUpper() Then
                        singularTranslation = q.answer
                    End If
                End If
            Next

            'only use the pluralTranslation if no singular translation is found.
            If singularTranslation = "none" And pluralTranslation <> String.Empty Then
                singularTranslation = pluralTranslation
            End If
        Catch
        End Try
        Return singularTranslation
    End Function

    ''' <summary>
    ''' Irregular words come first; a consonant before "ies" turns it into "y" (cities gives city);
    ''' any other final "s" is dropped. The result follows the input's casing: all lower stays
    ''' lower, all upper becomes upper ("MEN" gives "MAN"), mixed keeps the case built from the
    ''' original.
    ''' </summary>
    Public Function PluralToSingular(ByVal plural As String) As String
        Dim lower = plural.ToLower()
        Dim singular = String.Empty

        If (lower = "men") Then
            singular = "man"
        ElseIf (lower = "people") Then
            singular = "person"
        ElseIf (lower = "women") Then
            singular = "woman"
        ElseIf (lower = "children") Then
            singular = "child"
        ElseIf (lower = "disabilities") Then
            singular = "disability"
        ElseIf (lower.EndsWith("ies") AndAlso "aeiou".IndexOf(lower.Substring(lower.Length - 4, 1)) < 0) Then
            singular = plural.Substring(0, plural.Length - 3) & "y"
        ElseIf (lower.EndsWith("s")) Then
            singular = plural.Substring(0, plural.Length - 1)
        Else
            singular = plural
        End If

        If (plural = lower) Then
            Return singular.ToLower()

        ElseIf (plural = plural.ToUpper()) Then
            Return singular.ToUpper()
        Else
            Return singular
        End If
    End Function

    ''' <summary>
    ''' Splits s into alternating runs of letters and non-letters, keeping every character: "hi,
    ''' you" gives "hi", ", " and "you". After a non-letter run p is stepped back one, so the For
    ''' increment lands on the letter that ended the run.
    ''' </summary>
    Private Function findWords(s As String) As List(Of String)
        Dim words As New List(Of String)
        Dim hinttext = String.Empty


        Dim p As Integer = 0
        For p = 0 To s.Length - 1
            If Char.IsLetter(s(p)) Then
                hinttext = hinttext & s(p)
            Else
                If hinttext <> String.Empty Then
                    words.Add(hinttext)
                    hinttext = String.Empty
                End If
                Do
                    hinttext = hinttext & s(p)
                    If p < s.Length - 1 Then
                        p += 1
                    Else
                        p += 1
                        Exit Do
                    End If
                Loop Until Char.IsLetter(s(p)) Or p >= s.Length - 1
                words.Add(hinttext)
                p -= 1
                hinttext = String.Empty
            End If
        Next

        If hinttext <> String.Empty Then
            words.Add(hinttext)
        End If


        Return words
    End Function

    ''' <summary>
    ''' Text holding %, { or \ is returned untouched, and the HTML apostrophe entity &amp;#39; is
    ''' removed first. Every letter run and separator run is looked up on its own, and a run with no
    ''' match keeps its original text.
    ''' </summary>
    Public Function findPartialWordTranslation(s As String) As String
        If s.Contains("%") Or s.Contains("{") Or s.Contains("\") Then
            Return s
        End If
        s = s.Replace("&#39;", String.Empty)
        Dim partialTranslation = String.Empty
        Dim singularTranslation = String.Empty
        Dim hinttext = String.Empty

        Dim words = findWords(s)

        For Each hinttext In words
            singularTranslation = findWholeWordTranslation(hinttext)
            If singularTranslation <> "none" Then
                partialTranslation &= singularTranslation
            Else
                partialTranslation &= hinttext
            End If
        Next

        Return partialTranslation
    End Function

    ''' <summary>
    ''' Picks the longest entry whose text appears in s ignoring case; ties keep the first found.
    ''' String.Replace is case-sensitive, so s changes only where it matches the entry's own casing,
    ''' and the inserted answer is upper-cased. Returns "none" when no entry is contained.
    ''' </summary>
    Public Function findLongestTranslation(s As String) As String
        Dim q As question
        Dim singularTranslation = "none"
        Dim search = String.Empty
        Dim replace = String.Empty
        Dim length = 0
        For Each q In translationMatrix
            If Not q.questionText Is Nothing Then
                If s.ToUpper.Contains(q.questionText.ToUpper) And q.questionText.Length > length Then
                    replace = q.answer.ToUpper
                    length = q.questionText.Length


                    search = q.questionText
                End If
            End If

        Next
        If length > 0 Then
            singularTranslation = s.Replace(search, replace)
        End If

        Return singularTranslation
    End Function

    ''' <summary>
    ''' Splits on single spaces, tries each token whole and then by runs, and rejoins with single
    ''' spaces, so double spaces keep their gap as an empty token. With red=rojo and cat=gato, "red
    ''' cats!" becomes "rojo gato!" before SentenceCase is applied.
    ''' </summary>
    Public Function findBestTranslation(ByVal s As String, Optional ByRef m As List(Of question) = Nothing) As String
        If m Is Nothing Then m = translationMatrix
        Dim finalSentence = String.Empty
        Dim i As Long


        Dim results() As String = s.Split(New [Char]() {" "c})
        Dim t = String.Empty
        For i = 0 To results.Length - 1
            t = findWholeWordTranslation(results(i))
            If t = "none" Then
                t = findPartialWordTranslation(results(i))
            End If
            If t <> "none" Then
                results(i) = t
            End If
        Next
        For Each word As String In results
            finalSentence = finalSentence & word & " "
        Next
        finalSentence = finalSentence.Trim
        finalSentence = SentenceCase(finalSentence)
        Return finalSentence
    End Function

    ''' <summary>
    ''' The list passed in is replaced through ByRef with a new empty one before
    ''' languageControlMatrix is filled from the file named by e.
    ''' </summary>
    Public Sub loadTranslationMatrix(e As String, ByRef addHere As List(Of question))
        ErrLog("loadtranslationmatrix", "module1.loadTranslationMatrix")
        addHere = New List(Of question)()
        ErrLog("loadtranslationmatrix 2: ", "module1.loadTranslationMatrix")
        Try
            loadTranslationMatrix(e, languageControlMatrix)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ErrLog("translationMatrix :" & languageControlMatrix.Count, "module1.loadTranslationMatrix")
    End Sub

    ''' <summary>
    ''' language is used as the file path. Each entry line becomes one controlTranslations; any
    ''' other line is appended after a line feed to the previous entry's text, so values can span
    ''' lines. Entries are added without clearing the list.
    ''' </summary>
    Private Sub loadTranslationMatrix(language As String, ByRef addHere As List(Of controlTranslations))
        ErrLog("loadtranslationmatrix 3", "module1.loadTranslationMatrix2")

        Dim folder = language

        Try
            Dim x As Integer = folder.LastIndexOf("/")
            Dim shortFolder = folder.Substring(x + 1)

            Dim fname = folder
            ErrLog("ReadtranslationFile 3" & fname, "module1.loadTranslationMatrix2")

            Dim fi = New FileInfo(fname)
            If fi.Exists Then
                ErrLog("ReadtranslationFile exists", "module1.loadTranslationMatrix2")

                Dim txt = modStringManipulation.readRtfToString(fname)
                Dim lines = txt.Split(New [Char]() {vbLf})

                Dim l As Long
                Dim ln As String
                Dim last As controlTranslations
                For l = 0 To UBound(lines)

                    Dim S1 = 0
                    Dim S2 = 0
                    Try
                        Dim s3 = 0
                        ' A continuation line that contains a dot before an equals sign starts a
                        ' new entry instead.
                        If isValidIniLineStart(lines(l)) Then
                            S1 = lines(l).ToUpper.IndexOf(".")

                            S2 = lines(l).IndexOf("=")
                            s3 = 0

                            Try
                                ' Looks for a second dot only between the first dot and the equals
                                ' sign. For "frmMain.btnOk.tip=Aceptar", S1 is 7, S2 is 17 and s3
                                ' is 13, giving form frmMain, control btnOk, tooltip tip and text
                                ' Aceptar; with no second dot s3 is -1 and the whole span is the
                                ' control name.
                                s3 = lines(l).ToUpper.IndexOf(".", S1 + 1, S2 - S1 - 1)
                            Catch
                            End Try
                            Dim ct = New controlTranslations()
                            If s3 > 0 Then
                                ln = lines(l).Substring(s3 + 1, S2 - s3 - 1)
                                ct.ToolTipName = TrimAM(ln)

                            End If
                            ln = lines(l).Substring(0, S1)
                            ct.form = TrimAM(ln)
                            If s3 > 0 Then
                                ln = lines(l).Substring(S1 + 1, s3 - S1 - 1)
                                ct.controlName = TrimAM(ln)
                            Else
                                ln = lines(l).Substring(S1 + 1, S2 - S1 - 1)
                                ct.controlName = TrimAM(ln)
                            End If

                            ln = lines(l).Substring(S2 + 1)
                            ct.translated = TrimAM(ln)

                            addHere.Add(ct)
                            last = ct
                        Else
                            ' If the file's first line is not an entry, last is Nothing, the
                            ' append throws and the catch drops that line.
                            last.translated &= vbLf & lines(l)
                        End If
                    Catch
                    End Try
                Next

            End If
        Catch
        End Try
        ErrLog("translationMatrix :" & translationMatrix.Count, "module1.loadTranslationMatrix2")
    End Sub

    ''' <summary>
    ''' True only when the first dot is past position 0 and the first equals sign follows it:
    ''' "a.b=c" passes, ".b=c" and "a=b.c" fail.
    ''' </summary>
    Public Function isValidIniLineStart(e As String) As Boolean
        Dim a = e.IndexOf(".")
        Dim b = e.IndexOf("=")
        Return a > 0 And b > 0 And b > a
    End Function

    ''' <summary>
    ''' Creates an instance of each type here whose direct base is Form, running its constructor;
    ''' forms derived from another form are left out. Types with no base type, such as interfaces,
    ''' throw on BaseType and show a message box.
    ''' </summary>
    Public Function getAllForms() As List(Of Form)

        Dim asm As Assembly = System.Reflection.Assembly.GetExecutingAssembly
        Dim types() As Type = asm.GetTypes
        Dim all As List(Of Form) = New List(Of Form)()
        Dim t As Type
        For Each t In types
            Try
                If t.BaseType.FullName = "System.Windows.Forms.Form" Then
                    all.Add(asm.CreateInstance(t.FullName, True))
                End If
            Catch
                MsgBox("sorry" & t.ToString)
            End Try

        Next
        Return all
    End Function

    ''' <summary>
    ''' Descendants come before their parent, and the control passed in is not included.
    ''' </summary>
    Public Function getControls(ByVal that As Control) As List(Of Control)
        Dim all As List(Of Control) = New List(Of Control)()
        Dim c As Control
        For Each c In that.Controls
            If c.Controls.Count > 0 Then
                all.AddRange(getControls(c))
            End If
            all.Add(c)
        Next
        Return all
    End Function

    ''' <summary>
    ''' Tries Documents/MyConfigs/Cynetia first, then Documents, then the application folder. If an
    ''' exception occurs, whatever root held at that point is returned.
    ''' </summary>
    Private Function getConfigPath() As String
        Dim root = String.Empty
        Try
            root = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)
            If Directory.Exists(root & "/MyConfigs/Cynetia") Then
                root = root & "/MyConfigs/Cynetia"
            ElseIf Directory.Exists(root) Then

            Else
                root = My.Application.Info.DirectoryPath
            End If
        Catch
        End Try
        Return root
    End Function

    ''' <summary>
    ''' Numbers the hint of each extra step of list(q) from 1, so two steps give "1: a 2: b " with a
    ''' trailing space. An exception, such as q out of range, returns whatever was built so far.
    ''' </summary>
    Public Function getHint(ByVal q As Long) As String
        Dim hint = String.Empty

        Dim i As Long
        Try
            i = 0
            For Each e In list(q).extraSteps
                hint = hint & (i + 1).ToString & ": " & e.hint & " "
                i = i + 1
            Next
        Catch
        End Try
        Return hint
    End Function


End Module
