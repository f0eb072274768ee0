''' <summary>
''' Issue 15: the Roll, Financial Records and Weekly Statistics areas and their setup, worked from 002's start
''' (Areas_Host) on a fresh installation whose training database holds Smith (John, Mary) and Brown (Ann).
''' </summary>
Public Class Roll_Finance_Weekly_Tests

    Private Shared Function Line(output As String, head As String) As String
        Return output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault(Function(l) l.StartsWith(head & " "))
    End Function

    ''' <summary>The installation with Smith (John, Mary) and Brown (Ann), their surnames filed as the people list reads them.</summary>
    Private Shared Function Families() As Areas_Run
        Dim run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith')")
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (2, 'Brown')")
        Directory.CreateDirectory(run.Data & "Training/custom") ' the training installation's custom reports
        Return run
    End Function

    <Fact>
    Public Sub Roll_marks_two_people_present_or_absent_on_a_new_date_and_reopens_them()
        Using run = Families()
            run.Execute("INSERT INTO [tbl_roll_project] ([Roll_project_id], [Roll_project], [Position1]) VALUES (1, 'Sunday', 1)")
            run.Execute("INSERT INTO [tbl_roll_setup] ([roll_project_id], [service1], [service2], [absent1], [Location1], [Location2], [Location8]) VALUES (1, 'Morning', 'Evening', 'Sick', '1', '2', '3')")
            Dim output = run.Run(3, "roll", "2026-12-13", "0|1", "1|2")
            Assert.DoesNotContain("ERROR", output)
            Assert.Equal("EVENTS Morning|Evening|Sick", Line(output, "EVENTS"))
            Assert.Contains("MESSAGE Please select a person", output)
            Assert.Equal("MARKED 2 present, 1 absent", Line(output, "MARKED"))
            Assert.Equal("REOPENED Brown Ann|Smith Mary / Smith John", Line(output, "REOPENED"))
            Dim rows = run.Query("SELECT [person_id], [Attendance] FROM [tbl_roll_attendance] ORDER BY [person_id]")
            Assert.Equal("2:32896|3:640", String.Join("|", rows.Select(Function(r) r(0) & ":" & r(1))))
        End Using
    End Sub

    <Fact>
    Public Sub Finance_records_giving_by_PIN_for_two_people_and_reopens_the_total()
        Using run = Families()
            run.Execute("INSERT INTO [tbl_finance_project] ([finance_project_id], [finance_project], [Position1]) VALUES (1, 'Offering', 1)")
            For Each pin In {({1, 101}), ({2, 102}), ({3, 103})}
                run.Execute("INSERT INTO [tbl_pin] ([Person_id], [personal_pin]) VALUES (?, ?)", pin(0), pin(1))
            Next
            Dim output = run.Run(4, "finance", "2026-12-13", "103|20", "999|5", "101|12.50")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Unable to find the P.I.N. number entered", output)
            Assert.Equal("REOPENED Smith John;101;12.50|Smith Mary;102;|Brown Ann;103;20.00 / Total received for 12/13/2026 = 32.50", Line(output, "REOPENED").Replace("¤", "").Replace("$", ""))
            Assert.Equal("1:12.5|3:20", String.Join("|", run.Query("SELECT [person_id], [Data] FROM [tbl_finance_data] ORDER BY [person_id]").Select(Function(r) r(0) & ":" & r(1))))
        End Using
    End Sub
End Class
