''' <summary>Issue 25: Export (main-menu entry "Export"), run in Areas_Host from 002's start.</summary>
Public Class Export_Tests

    <Fact>
    Public Sub Family_File_Export_writes_each_person_with_the_ticked_fields()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            For Each family In {"1 Smith", "2 Brown"}
                run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (?, ?)", CInt(family.Split(" "c)(0)), family.Split(" "c)(1))
            Next
            run.Execute("UPDATE [tbl_personal_details] SET [Birthdate] = ? WHERE [Person_ID] = 2", New Date(1990, 3, 5)) ' written in the program's date format
            Dim file As String = run.Root & "family.txt"
            Dim output As String = run.Run(21, "export", file)
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Please enter a password to secure the export file before continuing", output)
            Assert.Contains("MESSAGE The 'Family File' export file has been created", output)
            Dim lines = IO.File.ReadAllLines(file)
            Assert.Equal("Surname,Given Name,Birth Date", lines(0))
            Assert.Equal({"Brown,Ann,", "Smith,John,", "Smith,Mary,03/05/1990"}, lines.Skip(1).OrderBy(Function(l) l))
        End Using
    End Sub
End Class
