Imports System.IO
Friend Class AppSettingsClass
    Friend Enum ImageSaveTypeList
        Bitmap
        Jpeg
        Png
        Tiff
        Gif
        Wmf
    End Enum

    'Control the trial ware function

    Friend ThisIsATrialVersion As Boolean = False
    Friend AppsWebPage As String = "http://vendor.example/printscreen"
    Friend BuyLink As String = "https://store.example/cgi-bin/apluspro/scripts/apluspro.cgi?action=4&ps1001_qty=1&item_number=ps1001&cd=STORE_ID_PLACEHOLDER"

    Private SaveFolderName As String = ""           'Name of the folder used for saving
    Friend SoundFilename As String = ""             'Sound file used upon taking a snip

    Friend Enabled As Boolean = False               'Enable the cycle
    Friend CycleInterval As Integer = 500           'Interval used in cycling
    Friend ImageSaveType As ImageSaveTypeList = ImageSaveTypeList.Bitmap        'Save type for pictures
    ''' <summary>
    ''' Set when the settings object is created.
    ''' </summary>
    Friend TimeOfClipCheck As Date = Now            'Use to control the loading of a clip file
    Friend ClipFilenameSuffix As String = ""        'Clip text is saved to this filename if the clip cycle is used [F12]

    Friend ClearClipWindow As Boolean = True        'Clear the clip window after its closed?
    Friend TweetUser As New TweetClass              'Twitter user information

    ''' <summary>
    ''' A separate list from the module-level DirectoryData; the two do not share entries.
    ''' </summary>
    Friend DirList As New DirectoryDataClass        'Directory List name
    Friend DirectoryMoniterEnable As Boolean        'Directory moniter on?
    Friend ListFilename As String = "DirectoryList.ini"  'save to this datafile for auto file loading

    ''' <summary>
    ''' Returns False and keeps the previous folder when FolderName does not exist. Directory.Exists
    ''' is False for an empty string, so the index below never sees an empty one.
    ''' </summary>
    Friend Function SetSaveFolder(ByVal FolderName As String) As Boolean
        SetSaveFolder = False

        If Directory.Exists(FolderName) = True Then
            ' A trailing separator is added so callers can append a filename directly, for example
            ' "C:\Shots" becomes "C:\Shots\" on Windows and "/shots" becomes "/shots/" on Linux.
            If FolderName(FolderName.Length - 1) <> Path.DirectorySeparatorChar Then
                SaveFolderName = FolderName & Path.DirectorySeparatorChar
            Else
                SaveFolderName = FolderName
            End If
            SetSaveFolder = True
        End If
    End Function

    ''' <summary>
    ''' Returns "" until SetSaveFolder has succeeded once.
    ''' </summary>
    Friend Function SaveFolder() As String
        SaveFolder = SaveFolderName
    End Function

End Class
