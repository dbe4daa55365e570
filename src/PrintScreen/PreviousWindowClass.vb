''' <summary>
''' Holds a captured bitmap with its timestamp, the clip rectangle settings and the related image
''' and clip filenames.
''' </summary>
Friend Class PreviousWindowClass
    Friend Image As Bitmap
    Friend IsActive As Boolean = False
    Friend ClipTheBoardOn As Boolean = False
    Friend ClipTheBoardRectangle As New Rectangle
    Friend Timestamp As Date = Now

    Friend ImageFilename As String = ""
    Friend ImageFilenameClip As String = ""

End Class
