''' <summary>
''' Creates five numbered backup folders under a given path.
''' </summary>
Module Backup_Module

    Public Sub Make_DropBox_Backup_folders(pth As String)
        ' Errors such as an already existing folder are ignored, so the remaining folders are
        ' still attempted.
        On Error Resume Next
        ' pth needs a trailing separator because each folder name is appended directly.
        MkDir(pth & "Backup1")
        MkDir(pth & "Backup2")
        MkDir(pth & "Backup3")
        MkDir(pth & "Backup4")
        MkDir(pth & "Backup5")
    End Sub


End Module
