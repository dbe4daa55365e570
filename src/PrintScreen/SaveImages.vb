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

    ''' <summary>
    ''' GDI+ has no WMF encoder, so the image is written by hand: a placeable metafile whose one
    ''' META_STRETCHDIB record holds the image as a device-independent bitmap (a BMP file without
    ''' its 14-byte file header).
    ''' </summary>
    Friend Sub SaveImageWMF(ByVal Filename As String, ByRef ClipImage As Bitmap)
        Dim Bmp As New IO.MemoryStream
        ClipImage.Save(Bmp, Imaging.ImageFormat.Bmp)
        Dim Dib As Byte() = Bmp.ToArray.Skip(14).ToArray
        Dim Width As UShort = ClipImage.Width, Height As UShort = ClipImage.Height
        ' Sizes count 16-bit words: the record has 14 before its bitmap, the file a 9-word header,
        ' the record and a 3-word end record. The placeable header before them is not counted.
        Dim Record As Integer = 14 + Dib.Length \ 2, Size As Integer = 9 + Record + 3
        ' The placeable header (key, bounds, 96 units an inch, checksum), the metafile header and
        ' the record (size, function, SRCCOPY, RGB colours, source then destination height, width,
        ' y and x).
        Dim Words As UShort() = {&HCDD7, &H9AC6, 0, 0, 0, Width, Height, 96, 0, 0, 0,
            1, 9, &H300, Size And &HFFFF, Size >> 16, 0, Record And &HFFFF, Record >> 16, 0,
            Record And &HFFFF, Record >> 16, &HF43, &H20, &HCC, 0, Height, Width, 0, 0, Height, Width, 0, 0}
        ' The placeable header's checksum is the XOR of its first ten words.
        For Index As Integer = 0 To 9
            Words(10) = Words(10) Xor Words(Index)
        Next
        Using Writer As New IO.BinaryWriter(IO.File.Create(Filename))
            For Each Word As UShort In Words
                Writer.Write(Word)
            Next
            Writer.Write(Dib)
            ' The end record: three words, function 0.
            Writer.Write(New Byte() {3, 0, 0, 0, 0, 0})
        End Using
    End Sub

End Module
