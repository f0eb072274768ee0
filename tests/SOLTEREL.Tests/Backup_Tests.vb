''' <summary>Issue 25: backup, restore, clearance, export, smartphone, date alerts and upload.</summary>
Public Class Backup_Tests

    Private Shared Function Surnames(file As String) As String()
        Return Job_Host_Run.Query(file, "SELECT [Surname] FROM [tbl_personal_details]").Select(Function(r) CStr(r(0))).Distinct().OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub Backup_Data_then_Restore_Data_gives_back_the_families_that_were_backed_up()
        Using run As New Job_Host_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            Dim backup As String = run.Run("backup")
            Assert.False(backup.Contains("ERROR"), backup)
            Assert.True(backup.Contains("MESSAGE Success - The Pastoral Care data has been saved to the hard drive"), backup)
            Assert.True(IO.File.Exists(run.Data & "Training/Backup1/" & Backup_file), backup)

            Dim person As Integer = 3
            run.Add_Family({"Green", "Tom"}, person) ' entered after the backup
            Assert.Equal({"Brown", "Green", "Smith"}, Surnames(run.Family_File))

            Dim restore As String = run.Run("restore")
            Assert.False(restore.Contains("ERROR"), restore)
            Assert.True(restore.Contains("MESSAGE Please select which backup archive"), restore) ' Restore pressed with no archive chosen
            Assert.True(restore.Contains("MESSAGE Please confirm that you wish to remove all the data"), restore)
            Assert.Equal({"Brown", "Smith"}, Surnames(run.Family_File))
        End Using
    End Sub
End Class
