''' <summary>Issue 23 (and 11): the email windows, each worked from 002's start (Areas_Host).</summary>
Public Class Email_Tests

    ''' <summary>The Choir group (Mary, Bob) of the training database, each with a personal email address.</summary>
    Private Shared Function Choir() As Areas_Run
        Dim run As New Areas_Run({"Smith", "John", "Mary"}, {"Jones", "Bob"})
        Process.Start("ln", "-s Letter " & run.Data & "Training/letter").WaitForExit() ' the letters' folder as the email windows spell it (start.sh links it)
        run.Execute("INSERT INTO [tbl_group_setup] ([Group_Id], [group1]) VALUES (1, 'Choir')")
        For Each member In {New Object() {2, 1, "mary@church.test", "0411 111 111"}, New Object() {3, 2, "bob@church.test", "0422 222 222"}}
            run.Execute("INSERT INTO [tbl_group] ([Group_ID], [Person_ID], [surname_id]) VALUES (1, ?, ?)", member(0), member(1))
            run.Execute("UPDATE [tbl_personal_details] SET [Personal_Email] = ?, [Mobile_Phone] = ? WHERE [Person_ID] = ?", member(2), member(3), member(0))
        Next
        Return run
    End Function

    ''' <summary>
    ''' The main window's groups panel hands the chosen group to the flexible email and SMS windows (issue 11: they open
    ''' without error), which load its people as they open: a line a person with the address or mobile found for each.
    ''' </summary>
    <Fact>
    Public Sub The_groups_panel_opens_the_flexible_email_and_sms_windows_with_the_groups_people()
        Using run = Choir()
            Dim output As String = run.Run(0, "group email")
            Assert.Contains("ROW True|Personal Email|Smith|Mary|mary@church.test", output)
            Assert.Contains("ROW True|Personal Email|Jones|Bob|bob@church.test", output)
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            output = run.Run(0, "group sms")
            Assert.Contains("ROW True|Personal Mobile|Smith|Mary|0411 111 111", output)
            Assert.Contains("ROW True|Personal Mobile|Jones|Bob|0422 222 222", output)
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
        End Using
    End Sub
End Class
