Imports System.ComponentModel
''' <summary>
''' Bundles an image with its description and URL, holding no logic.
''' </summary>
Public Class metaImage
    Public image As Image
    Public description, URL As String
End Class
