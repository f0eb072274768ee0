Imports SOLTEREL

''' <summary>The Custom Report and Directory Designers open a report or directory saved before, worked in Areas_Host (Custom_Open_Steps).</summary>
Public Class Custom_Open_Tests

    <Fact>
    Public Sub Custom_Report_Designer_opens_a_saved_report_with_its_fields_and_runs_it()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith'), (2, 'Brown')")
            Assert.Contains("SAVED Names.CsR", run.Run(22, "custom report", "Names")) ' designed and saved as the designer's own test does
            Dim output As String = run.Run(22, "custom open", "Names")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("LISTED Names", output)
            Assert.Contains("MESSAGE Please select which Custom Report that you wish to load", output) ' Retrieve with none chosen
            Assert.Contains("(Names) | 0|2|101 | enabled True", output) ' its two fields and page header, as saved
            Assert.Contains("PAGE 1 Brown|Ann|Smith|John", output.Substring(output.IndexOf("LOADED")))
        End Using
    End Sub

    <Fact>
    Public Sub Custom_Report_exported_deleted_and_imported_from_the_zip_opens_again_and_runs()
        Using run As New Areas_Run()
            Assert.DoesNotContain("ERROR", run.Run(0, {"family contacts"}.Concat(Email_Tests.Families).ToArray()))
            Assert.Contains("SAVED Names.CsR", run.Run(22, "custom report", "Names"))
            Dim output As String = run.Run(22, "custom export", "Names", run.Root & "Names.zip")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE The export file has been created", output)
            Assert.Contains("DELETED " & vbLf, output.Replace(vbCr, ""))
            Assert.Contains("MESSAGE Import of 'Custom Report' files has been completed", output)
            Assert.Contains("LISTED Names" & vbLf, output.Replace(vbCr, ""))
            Assert.Contains("(Names) | 0|2|101 | enabled True", output)
            Assert.Contains("PAGE 1 Quenby|Osric|Thorsell|Leif", output.Substring(output.IndexOf("LOADED")))
        End Using
    End Sub

    <Fact>
    Public Sub Custom_Report_Designer_refuses_a_report_file_that_holds_another_type()
        Using run As New Areas_Run({"Smith", "John"})
            Using file As New FileStream(run.Data & "Training/Custom/Other.CsR", FileMode.Create) ' a Hashtable where the page setup belongs
                Call New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Serialize(file, New Collections.Hashtable From {{"Page_setting", 1}})
            End Using
            Dim output As String = run.Run(22, "custom open", "Other")
            Assert.Contains("MESSAGE Pastoral Care was unable to load the 'Custom Directory' file because it is corrupt.", output)
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub

    <Fact>
    Public Sub Custom_Directory_Designer_opens_a_saved_directory_and_runs_it()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith'), (2, 'Brown')")
            Assert.Contains("SAVED Families.CsD", run.Run(17, "custom directory", "Families"))
            Dim output As String = run.Run(17, "directory open", "Families")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("LISTED Families", output)
            Assert.Contains("MESSAGE Please select which Custom Directory that you wish to load", output)
            Assert.Contains("(Families) | 0|1 | enabled True", output) ' the surname and adults' names, as saved
            Assert.Contains("PAGE 1 Brown|Ann|Smith|John & Mary|Page: 1", output.Substring(output.IndexOf("LOADED")))
        End Using
    End Sub
End Class
