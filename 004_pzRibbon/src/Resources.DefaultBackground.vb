' The tile jcTabPage draws behind its controls. Resources.resx holds a blank placeholder for it,
' because the first commit ships no images.
Partial Friend Module Resources

    Friend ReadOnly Property DefaultBackground() As System.Drawing.Bitmap
        Get
            Return CType(ResourceManager.GetObject("DefaultBackground", resourceCulture), System.Drawing.Bitmap)
        End Get
    End Property

End Module
