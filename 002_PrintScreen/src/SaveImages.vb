''' <summary>
''' The format comes from the ImageFormat argument, not from the extension in Filename, so callers
''' should pass a matching extension.
''' </summary>
Module SaveImages
    Friend Sub SaveImageBMP(ByVal Filename As String, ByRef ClipImage As Bitmap)
        ClipImage.Save(Filename, Imaging.ImageFormat.Bmp)
    End Sub

    Friend Sub SaveImageJPG(ByVal Filename As String, ByRef ClipImage As Bitmap)
        ClipImage.Save(Filename, Imaging.ImageFormat.Jpeg)
    End Sub

    Friend Sub SaveImagePNG(ByVal Filename As String, ByRef ClipImage As Bitmap)
        ClipImage.Save(Filename, Imaging.ImageFormat.Png)
    End Sub

    Friend Sub SaveImageTIF(ByVal Filename As String, ByRef ClipImage As Bitmap)
        ClipImage.Save(Filename, Imaging.ImageFormat.Tiff)
    End Sub

    Friend Sub SaveImageGIF(ByVal Filename As String, ByRef ClipImage As Bitmap)
        ClipImage.Save(Filename, Imaging.ImageFormat.Gif)
    End Sub

    Friend Sub SaveImageWMF(ByVal Filename As String, ByRef ClipImage As Bitmap)
        ClipImage.Save(Filename, Imaging.ImageFormat.Wmf)
    End Sub

End Module
