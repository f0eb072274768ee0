''' <summary>
''' Issue 23: the Custom Letter Writer (main-menu entry 23), run in Areas_Host from 002's start.
''' </summary>
Public Class Letter_Tests

    <Fact>
    Public Sub A_letter_with_a_merge_field_is_saved_under_a_name_and_reopened()
        Using run As New Areas_Run({"Smith", "John"})
            Process.Start("ln", "-s Letter " & run.Data & "Training/letter").WaitForExit() ' the letters' folder as the writer spells it
            Dim output As String = run.Run(23, "letter", "Dear ", "Welcome Letter")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.True(IO.File.Exists(run.Data & "Training/Letter/Welcome Letter.CsL"))
            Assert.Contains("NEW ''", output)
            Assert.Contains("LETTERS Welcome Letter", output)
            Assert.Matches("OPENED .*\(Welcome Letter\) \| Dear \[Primary_Adult_Name\]", output)
        End Using
    End Sub
End Class
