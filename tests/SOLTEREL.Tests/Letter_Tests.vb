''' <summary>
''' The Custom Letter Writer (main-menu entry 23), run in Areas_Host from 002's start.
''' </summary>
Public Class Letter_Tests

    <Fact>
    Public Sub A_letter_with_a_merge_field_is_saved_reopened_and_merged_for_two_tagged_families()
        Using run As New Areas_Run({"Smith", "John"}, {"Brown", "Ann"}, {"Green", "Tom"})
            For Each family In {"1, 'Smith'", "2, 'Brown'", "3, 'Green'"} ' the families the Preview lists (no privacy condition)
                run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Condition]) VALUES (" & family & ", 0)")
            Next
            Dim output As String = run.Run(23, "letter", "Dear ", "Welcome Letter")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.True(IO.File.Exists(run.Data & "Training/Letter/Welcome Letter.CsL"))
            Assert.Contains("NEW ''", output)
            Assert.Contains("LETTERS Welcome Letter", output)
            Assert.Matches("OPENED .*\(Welcome Letter\) \| Dear \[Primary_Adult_Name\]", output)
            Assert.Contains("PAGE 1 Dear Ann|", output) ' the tagged families merged, by surname
            Assert.Contains("PAGE 2 Dear John|", output)
            Assert.DoesNotContain("Dear Tom", output)
            Assert.Contains("PREVIEW CLOSED", output)
            Assert.Contains("MESSAGE Please enter a number in every box.", output) ' page setup with a margin box emptied
        End Using
    End Sub

    <Fact>
    Public Sub A_letter_whose_removal_filter_holds_a_merge_field_is_saved()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(23, "letter", "Dear [R][Surname][R] ", "Filtered Letter") ' the filter's [R] right before its field
            Assert.DoesNotContain("removal filter", output)
            Assert.True(IO.File.Exists(run.Data & "Training/Letter/Filtered Letter.CsL"))
        End Using
    End Sub
End Class
