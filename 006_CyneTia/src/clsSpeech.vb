''' <summary>
''' The voice. frmStudy_Load creates the speech COM object into speech; where that fails (no COM)
''' speech stays Nothing and the callers, which test it first, speak nothing.
''' </summary>
Module clsSpeech
    Public speech As Object

    ' 1 speaks asynchronously.
    Public Sub speak(ByVal text As String)
        speech.Speak(text, 1)
    End Sub

    ' 2 purges what is still queued, so an empty text stops the voice.
    Public Sub stopSpeak()
        speech.Speak(String.Empty, 2)
    End Sub
End Module
