''' <summary>
''' Issue 20: the Registry (main-menu entry "Registry"), run in Areas_Host from 002's start: weddings entered on the
''' Marriage tab and saved, then found again with Previous.
''' </summary>
Public Class Registry_Tests

    <Fact>
    Public Sub A_wedding_is_refused_without_its_names_then_two_are_saved_and_the_first_found_again()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(39, "marriage",
                "|Peter|White|Sue|01/05/2026|Eve Witness|Fay Witness",
                "Smith|John|Brown|Mary|12/03/2026|Ann Witness|Bob Witness",
                "Jones|Peter|White|Sue|20/06/2026|Cat Witness|Dan Witness")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            ' The code refuses a wedding without the groom's surname, and keeps it on screen.
            Assert.Contains("MESSAGE Unable to save this Wedding Record until you have entered a 'Groom's Surname'", output)
            Dim rows = run.Query("SELECT [Groom_Surname], [Bride_Surname], [Witness1], [Witness2] FROM [Tbl_Registry_Marriage_Table] ORDER BY [Marriage_Record_id]")
            Assert.Equal({"Smith Brown Ann Witness Bob Witness", "Jones White Cat Witness Dan Witness"}, rows.Select(Function(r) String.Join(" ", r)))
            Assert.Contains("PREVIOUS Smith & Brown Ann Witness", output)
        End Using
    End Sub
End Class
