''' <summary>
''' Its private constructor blocks instances; each shared helper shows one of three text values in a
''' message box.
''' </summary>
Public Class pzRibbon

    Private Sub New()
    End Sub

    Friend Shared Sub AboutButton()
        Call MsgBox(RibbonButtonPatentTerms)
    End Sub

    Friend Shared Sub AboutGroupBox()
        Call MsgBox(RibbonGroupBoxPatentTerms)
    End Sub

    Friend Shared Sub AboutTabControl()
        Call MsgBox(RibbonTabControlPatentTerms)
    End Sub

End Class
