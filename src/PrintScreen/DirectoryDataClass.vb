' Tracks the files in watched directories so that newly appearing ones can be spotted.
' AddDirectroy records a directory and takes a snapshot of its current files with their creation
' times. SearchForNewFile later rescans every recorded directory and adds any path not already
' listed. Reset clears both lists before a fresh set of directories is added.
Imports System.IO
Friend Class FileDataClass
    Friend FileName As String = ""
    ''' <summary>
    ''' Placeholder date kept until AddFile sets the real creation time.
    ''' </summary>
    Friend FileDate As DateTime = #1/1/1971#

End Class

Friend Class DirectoryDataClass
    Friend Files As New List(Of FileDataClass)
    Friend Directorys As New List(Of String)

    Friend Sub AddFile(ByVal Filename As String, ByVal FileDate As DateTime)
        Dim DF As New FileDataClass
        DF.FileName = Filename
        DF.FileDate = FileDate
        Files.Add(DF)
    End Sub

    Friend Sub AddFile(ByVal Filename As String)
        AddFile(Filename, File.GetCreationTime(Filename))
    End Sub

    ''' <summary>
    ''' Linear scan matching on the full path string.
    ''' </summary>
    Friend Function Exist(ByVal Filename As String) As Boolean
        Exist = False
        For Each m As FileDataClass In Files
            If m.FileName = Filename Then
                Exist = True
                Exit For
            End If
        Next
    End Function

    Friend Sub Reset()
        Directorys.Clear()
        Files.Clear()
    End Sub

    Friend Sub AddDirectroy(ByVal Directory As String)
        Dim Temp As String

        ' An empty path is neither recorded nor scanned.
        If Directory.Length > 0 Then
            Directorys.Add(Directory)
            For Each Temp In System.IO.Directory.GetFiles(Directory)
                Call AddFile(Temp, File.GetCreationTime(Temp))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns "" when nothing is new. If several files appear in one pass, all are added but only
    ''' the last one found is returned. The others are then already known, so later scans will not
    ''' report them.
    ''' </summary>
    Friend Function SearchForNewFile() As String
        Dim FileFound As String = ""
        Dim TestFile As String

        For Each FileChk As String In Directorys
            If FileChk.Length > 0 Then
                For Each TestFile In Directory.GetFiles(FileChk)
                    If Exist(TestFile) = False Then
                        Call AddFile(TestFile, File.GetCreationTime(TestFile))
                        FileFound = TestFile
                    End If
                Next
            End If
        Next

        Return FileFound
    End Function

End Class
