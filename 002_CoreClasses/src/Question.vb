''' <summary>
''' Public fields for one question: its prompt and answer, counts of right and wrong attempts, a
''' streak, an asked flag, a numeric type and a distractors string.
''' </summary>
Public Class question
    Public Prompt As String
    Public answer As String
    Public timesRight As Int16
    Public timesWrong As Int16
    Public streak As Int16
    Public Asked As Boolean
    Public qtype As Int16
    Public distractors As String
End Class
