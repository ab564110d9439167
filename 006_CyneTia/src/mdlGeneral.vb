''' <summary>
''' Names of the favourite buttons, which the translation script dump looks out for.
''' </summary>
Module mdlGeneral
    Public Const ConstFavoriteButton As String = "btnFavorite"
    Public Const ConstFavoriteCloseButton As String = "btnFavoriteClose"
End Module
