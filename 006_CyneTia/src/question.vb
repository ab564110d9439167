' Holds one quiz question with its answer, right/wrong/streak counters, attached images and a list
' of extraStep entries, each tagged with an extraType. Counting, text listing and the
' bracket-tagged string all filter extraSteps with the same extraType comparison. The copy
' constructor builds new lists but fills them with the source's entry and image objects.
Imports Newtonsoft.Json
Imports System.Windows.Forms

''' <summary>
''' Numbering starts at 1, so a zero value matches none of these and falls to the fallback branches
''' below.
''' </summary>
Public Enum extraType
    extraStep = 1
    extraCorrectAnswer = 2
    extraWrongAnswer = 3
End Enum


Friend Class question

    Public questionText As String
    Public answer As String
    Public timesRight As Int16
    Public timesWrong As Int16
    Public streak As Int16
    Public Asked As Boolean
    Public extraSteps As New List(Of extraStep)
    Public currentStep As Long
    Public questionImages As New List(Of metaImage)
    Public answerImages As New List(Of metaImage)


    ''' <summary>
    ''' Returns questionText unchanged; nextStep is not read.
    ''' </summary>
    Public Function getQuestionText(ByVal nextStep As Long) As String
        Return questionText
    End Function

    Sub New()

    End Sub

    ''' <summary>
    ''' AddRange puts q's element references into fresh lists, so adding or removing entries on the
    ''' copy leaves q's lists intact, while edits to a shared entry show in both.
    ''' </summary>
    Public Sub New(ByVal q As question)
        questionText = q.questionText
        answer = q.answer
        timesRight = q.timesRight
        timesWrong = q.timesWrong
        streak = q.streak
        Asked = q.Asked
        extraSteps.AddRange(q.extraSteps)
        currentStep = q.currentStep
        questionImages.AddRange(q.questionImages)
        answerImages.AddRange(q.answerImages)

    End Sub
    ''' <summary>
    ''' Any value outside the three members yields an empty string.
    ''' </summary>
    Public Shared Function getExtraStringFromEnum(ByVal extra As extraType) As String
        Dim e As String = String.Empty
        If extra = extraType.extraCorrectAnswer Then e = "Correct"
        If extra = extraType.extraWrongAnswer Then e = "Incorrect"
        If extra = extraType.extraStep Then e = "Steps"
        Return e
    End Function


    Public Function getExtraStepCount(ByVal extra As extraType) As Long
        Dim res As Long = 0
        Try

            For Each n As extraStep In extraSteps
                If extra = n.extraType Then res += 1
            Next
        Catch

        End Try
        Return res
    End Function

    Public Function getStringList(ByVal extra As extraType) As String()
        'if extra correct answer bypass all that and return answer... no because we already removed its text
        Dim ls As New List(Of extraStep)
        For Each n As extraStep In extraSteps
            If extra = n.extraType Then ls.Add(n)
        Next
        ' VB array bounds are upper indexes, so this holds ls.Count + 1 slots: with two matching
        ' steps the array has three elements and the last stays Nothing.
        Dim ext_array(ls.Count) As String
        For i As Long = 0 To ls.Count - 1
            ext_array(i) = ls(i).text
        Next
        Return ext_array
    End Function

    Private Function getXMLBlock(ByVal extra As extraType, ByVal open As Boolean) As String
        Dim str As String
        If extra = extraType.extraWrongAnswer Then
            str = "incorrectanswer"
        ElseIf extra = extraType.extraCorrectAnswer Then
            str = "correctanswer"
        ElseIf extra = extraType.extraStep Then
            str = "step"
        Else
            str = "notype"
        End If
        ' For extraStep, open True gives "[step]" and open False gives "[/step]".
        If open Then
            str = "[" & str & "]"
        Else
            str = "[/" & str & "]"
        End If
        Return str
    End Function

    Public Shared Function getListFromXML(ByVal xmlText As String) As List(Of extraStep)

        ' The input is ignored; each call returns a new empty list.
        Return New List(Of extraStep)
    End Function

    Public Function getXMLstring(ByVal extra As extraType) As String

        'get all sub steps and correct/wrong answers
        Dim ls As New List(Of extraStep)
        For Each n As extraStep In extraSteps
            If extra = n.extraType Then ls.Add(n)
        Next
        Dim xmlString As String = String.Empty

        If ls.Count > 0 Then
            For i As Long = 0 To ls.Count - 1
                ' A step with text "A" and a hint that TrimAM turns into "B" becomes
                ' "[stepstyle]A[/stepstyle][B]"; when TrimAM gives an empty string, only the
                ' stepstyle pair is written.
                If TrimAM(ls(i).hint) = String.Empty Then
                    xmlString &= "[stepstyle]" & ls(i).text & "[/stepstyle]"
                Else
                    xmlString &= "[stepstyle]" & ls(i).text & "[/stepstyle][" & TrimAM(ls(i).hint) & "]"
                End If
            Next
        End If

        Return xmlString
    End Function



End Class
