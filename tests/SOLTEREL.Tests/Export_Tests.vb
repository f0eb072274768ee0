''' <summary>Export (main-menu entry "Export"), run in Areas_Host from 002's start.</summary>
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

    ''' <summary>Mailing List Export's Filters > Advanced > Tagging lists a family group's people, and the export holds those tagged.</summary>
    <Fact>
    Public Sub A_tagged_mailing_export_holds_the_tagged_people_of_a_family_group()
        Using run As New Areas_Run()
            run.Run(0, "legend setup", "Family Groups|Hillside Circle")
            Dim file As String = run.Root & "mailing.txt"
            Dim output As String = run.Run(0, "tagged mailing", file, "Ashford|Peter|Sam", "Brennan|Lucy|Tom", "Carter|Ruth")
            Assert.DoesNotContain("ERROR", output) ' "Column 'Preferred_Name_hidden' does not belong to table QRY_1"; the progress window disposed in its Shown
            Assert.Contains("TAGGING Ashford Peter|Ashford Sam|Brennan Lucy|Brennan Tom" & vbLf, output)
            Assert.Contains("MESSAGE The 'Mailing' export file has been created", output)
            Assert.Equal({"Ashford,Sam,,,,,,,", "Brennan,Lucy,,,,,,,"}, IO.File.ReadAllLines(file).Skip(1))
        End Using
    End Sub

    ''' <summary>Two families made in Add a Family; a Family Format Mailing List Export writes them, says so, and the program goes on.</summary>
    <Fact>
    Public Sub Mailing_List_Export_writes_the_families_and_the_program_goes_on()
        Using run As New Areas_Run()
            Assert.DoesNotContain("ERROR", run.Run(0, {"family contacts"}.Concat(Email_Tests.Families).ToArray()))
            Dim file As String = run.Root & "mailing.txt"
            Dim output As String = run.Run(21, "mailing", file)
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE The 'Mailing' export file has been created", output)
            Assert.Contains("THEN True", output)
            Assert.Equal({"Quenby,Osric", "Thorsell,Leif"}, IO.File.ReadAllLines(file).Skip(1).Select(Function(l) String.Join(",", l.Split(","c).Take(2))))
        End Using
    End Sub

    ''' <summary>
    ''' Three families made in Add a Family (Tamsin, born 2014, and Piotr, born 1995, in a child's place; Ines alone):
    ''' a Mailing List Export with Filters > More > Adult / Child on Child holds Tamsin alone, on Adult the others.
    ''' </summary>
    <Fact>
    Public Sub Mailing_List_Export_with_the_adult_or_child_filter_holds_only_the_people_of_that_age()
        Using run As New Areas_Run()
            Dim output As String = run.Run(0, "age mailing", run.Root & "child.txt", "Child", "Fairweather|Oswin|Tamsin|03/14/2014", "Kowalczyk|Bronislaw|Piotr|07/02/1995", "Ottaway|Ines")
            output &= run.Run(0, "age mailing", run.Root & "adult.txt", "Adult")
            Assert.DoesNotContain("ERROR", output)
            Dim names = Function(file As String) IO.File.ReadAllLines(run.Root & file).Skip(1).Select(Function(l) String.Join(",", l.Split(","c).Take(2)))
            Assert.Equal({"Fairweather,Tamsin"}, names("child.txt"))
            Assert.Equal({"Fairweather,Oswin", "Kowalczyk,Bronislaw", "Kowalczyk,Piotr", "Ottaway,Ines"}, names("adult.txt"))
        End Using
    End Sub

    ''' <summary>Weekly figures saved on three Sundays; a Calendar Year export of 2025 holds its one row, a Financial Year export of 2025 the rows from 07/01/2025 to 06/30/2026.</summary>
    <Fact>
    Public Sub Weekly_Statistics_Export_holds_the_rows_of_the_chosen_calendar_or_financial_year()
        Using run As New Areas_Run()
            run.Run(0, "weekly", "2|Evening Service|Collection;1|Headcount;2", "2025-12-14", "101.25", "11")
            run.Run(0, "weekly", "", "2026-03-08", "203.40", "23")
            run.Run(0, "weekly", "", "2026-08-09", "304.55", "34")
            Dim output As String = run.Run(21, "weekly export", "2025", run.Root & "calendar.txt", run.Root & "financial.txt")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Equal({"Date,Collection", "12/14/2025,$101.25"}, IO.File.ReadAllLines(run.Root & "calendar.txt"))
            Assert.Equal({"Date,Collection", "12/14/2025,$101.25", "03/08/2026,$203.40"}, IO.File.ReadAllLines(run.Root & "financial.txt"))
        End Using
    End Sub
End Class

''' <summary>Directory export for 005 (Export, "Directory"), run in Areas_Host from 002's start.</summary>
Public Class Directory_Export_Tests
    <Fact>
    Public Sub Directory_Export_zips_each_family_and_person_for_the_directory_program()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            For Each family In {"1 Smith", "2 Brown"}
                run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (?, ?)", CInt(family.Split(" "c)(0)), family.Split(" "c)(1))
            Next
            Dim file As String = run.Root & "directory.zip"
            Dim output As String = run.Run(21, "directory", file)
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE The 'Directory' export file has been created", output)
            Dim compiled As String = run.Data & "Directory_Setup/Compile/" ' the records the archive was made from
            Dim families As String = IO.File.ReadAllText(compiled & "Family_Details.dat"), people As String = IO.File.ReadAllText(compiled & "Personal_Details.dat")
            Assert.True(families.Contains("Smith") AndAlso families.Contains("Brown"), families)
            Assert.True({"John", "Mary", "Ann"}.All(Function(n) people.Contains(n)), people)
            Dim archive As String = Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(file))
            Assert.True(archive.Contains("Family_Details.dat") AndAlso archive.Contains("Personal_Details.dat"))
        End Using
    End Sub

    ''' <summary>A family of 51 members, the most a family's record holds, is exported with the family after it.</summary>
    <Fact>
    Public Sub Directory_Export_writes_a_family_of_51_members_and_the_families_after_it()
        Dim members = Enumerable.Range(1, 51).Select(Function(n) "Member" & n)
        Using run As New Areas_Run({"Abbott"}.Concat(members).ToArray(), {"Brown", "Ann"})
            For Each family In {"1 Abbott", "2 Brown"}
                run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (?, ?)", CInt(family.Split(" "c)(0)), family.Split(" "c)(1))
            Next
            Dim output As String = run.Run(21, "directory", run.Root & "directory.zip")
            Assert.DoesNotContain("ERROR", output) ' the 52nd slot of a 51-slot family read: "Index was outside the bounds of the array"
            Assert.Contains("MESSAGE The 'Directory' export file has been created", output)
            Dim people As String = IO.File.ReadAllText(run.Data & "Directory_Setup/Compile/Personal_Details.dat")
            Assert.True(people.Contains("Member51") AndAlso people.Contains("Ann"), people)
        End Using
    End Sub
End Class

''' <summary>Smartphone (main-menu entry "Smart Phone"), run in Areas_Host from 002's start.</summary>
Public Class Smartphone_Tests

    <Fact>
    Public Sub Publish_writes_each_tagged_family_to_the_contacts_file()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            For Each family In {"1 Smith", "2 Brown"}
                run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (?, ?)", CInt(family.Split(" "c)(0)), family.Split(" "c)(1))
            Next
            Dim file As String = run.Root & "contacts.csv"
            Dim output As String = run.Run(43, "smartphone", file)
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Nobody has been tagged yet so as to publish their information", output)
            Assert.Contains("MESSAGE Success! All Selected Contacts have been Published.", output)
            Dim contacts As String = IO.File.ReadAllText(file)
            Assert.StartsWith("Name,Given Name,Additional Name,Family Name,", contacts)
            Assert.Contains("Smith John & Mary,John & Mary,,Smith,", contacts) ' a family's parents as one contact, in the chosen group
            Assert.Contains("Brown Ann,Ann,,Brown,", contacts)
            Assert.Equal(2, contacts.Split({"* myContacts"}, StringSplitOptions.None).Length - 1)
        End Using
    End Sub

    ''' <summary>A template saved by Save As is listed by Retrieve, loads its settings, and is deleted there.</summary>
    <Fact>
    Public Sub A_saved_template_is_listed_retrieved_and_deleted()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(43, "smartphone template", "Members")
            Assert.Contains("MESSAGE Template Members has now been saved", output)
            Assert.Contains("TEMPLATES Members" & vbLf, output)
            Assert.Contains("(Members) individual True", output) ' Individual Format, as saved
            Assert.Contains("LEFT " & vbLf, output)
            Assert.Empty(Directory.GetFiles(run.Data & "Smartphone/Template"))
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub
End Class
