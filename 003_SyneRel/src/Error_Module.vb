''' <summary>
''' Asks the user for a zip file through an open-file dialog with a preset name. Restore_Path
''' returns -1 on cancel or on an empty name, showing a message for the latter; otherwise it stores
''' the path in pth and returns 0.
''' </summary>
Module Error_Module
    Public Function Restore_Path(ByRef pth As String) As Integer
        Dim fld As New OpenFileDialog
        fld.Filter = "Zip|*.zip"
        fld.Title = "Restore Pastoral Care Host Error Files From..."
        fld.FileName = "Error_Package.zip"
        Dim FldOK As DialogResult = fld.ShowDialog()
        If FldOK = Windows.Forms.DialogResult.Cancel Then
            Return -1
        Else
            If fld.FileName = "" Then
                MsgBox("Unable to Backup as no filename was selected", MsgBoxStyle.Information, Pc)
                Return -1
            End If
        End If
        pth = fld.FileName
        Return 0
    End Function
End Module
