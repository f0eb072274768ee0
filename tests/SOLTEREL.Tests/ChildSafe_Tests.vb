''' <summary>
''' A teacher's child-safe records (Classroom, entry 51 → Manage Teachers → Child Safe) and the Child Safe
''' area's reports (entry 7), run in Areas_Host from 002's start on a training database holding Smith (John, Mary)
''' and Brown (Ann) and the compliance Youth Leaders (risks Low and High, the event Police Check Expires).
''' </summary>
Public Class ChildSafe_Tests

    Private Shared Function Compliance() As Areas_Run
        Dim run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith')")
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (2, 'Brown')")
        run.Execute("INSERT INTO [tbl_careplus_compliance] ([compliance_id], [compliance]) VALUES (1, 'Youth Leaders')")
        run.Execute("INSERT INTO [tbl_careplus_risk] ([compliance_id], [Risk_id], [Risk]) VALUES (1, 1, 'Low')")
        run.Execute("INSERT INTO [tbl_careplus_risk] ([compliance_id], [Risk_id], [Risk]) VALUES (1, 2, 'High')")
        run.Execute("INSERT INTO [tbl_careplus_event] ([compliance_id], [event_id], [event]) VALUES (1, 1, 'Police Check Expires')")
        Return run
    End Function

    <Fact>
    Public Sub A_teacher_s_child_safe_records_are_saved_on_close_and_loaded_back_a_wrong_date_refused()
        Using run = Compliance()
            run.Execute("INSERT INTO [tbl_sign_department] ([Department_id], [Department], [Admin_password]) VALUES (1, 'Sunday School', '1234')") ' the Classroom Manager set up
            run.Execute("INSERT INTO [tbl_sign_class] ([Class_id], [Department_id], [Class_G]) VALUES (1, 1, 'Juniors')")
            For Each teacher In {1, 3} ' John and Ann, as Create a Teacher leaves them
                run.Execute("INSERT INTO [tbl_Sign_Teacher] ([person_id], [Teacher_Id]) VALUES (?, ?)", teacher, teacher)
            Next
            Dim output As String = run.Run(51, "teacher safe", "Smith John|High|45/45/2027;2027-03-01", "Brown Ann|Low|2027-06-30")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("TEACHERS Smith John|Brown Ann", output)
            Assert.Contains("MESSAGE The entered date is not in a correct date format.", output)
            Assert.Matches("SAFE Child Safe Records For John Smith \| High \| Police Check Expires \S*2027\r?\n", output)
            Assert.Matches("SAFE Child Safe Records For Ann Brown \| Low \| Police Check Expires \S*2027\r?\n", output)
            Dim stored = run.Query("SELECT [person_id], [event_id], [event_date] FROM [tbl_careplus_store_event] ORDER BY [person_id]")
            Assert.Equal({"1 1 " & New Date(2027, 3, 1).ToString(), "3 1 " & New Date(2027, 6, 30).ToString()}, stored.Select(Function(r) String.Join(" ", r)))
            Assert.Equal({"1 2", "3 1"}, run.Query("SELECT [person_id], [risk_id] FROM [tbl_careplus_store_risk] ORDER BY [person_id]").Select(Function(r) String.Join(" ", r)))
        End Using
    End Sub

    <Fact>
    Public Sub A_child_safe_alert_shows_at_the_next_start_for_a_check_due_within_the_alert_s_days()
        Using run = Compliance()
            Dim records As String = run.Run(7, "childsafe", "Smith Mary|High|" & Today.AddDays(5).ToString("yyyy-MM-dd"), "Brown Ann|Low|" & Today.AddDays(30).ToString("yyyy-MM-dd"), "schedule|7")
            Assert.DoesNotContain("ERROR", records)
            Assert.Contains("ALERTS Youth Leaders;Police Check Expires;7", records)
            Dim start As String = run.Run(7)
            Assert.DoesNotContain("ERROR", start)
            Assert.Contains("CHILD SAFE ALERTS Youth Leaders\Police Check Expires 1", start) ' Mary's, not Ann's (due in 30 days)
        End Using
    End Sub

    ''' <summary>
    ''' On a church database (Main Menu > Load a New Church Database > Church 1, on which the program restarts),
    ''' Child Safe before its setup says so, refuses without a password and returns to the main menu, which opens it again.
    ''' </summary>
    <Fact>
    Public Sub Child_safe_before_its_setup_on_a_church_database_returns_to_a_usable_main_menu()
        Using run As New Areas_Run()
            run.Run(0, "church", "Church 1")
            Dim output As String = run.Run(7, "menu back")
            Assert.Contains("STARTED Church 1", output)
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Equal(2, Text.RegularExpressions.Regex.Matches(output, "MESSAGE Currently no Passwords have been configured").Count)
            Assert.Contains("MENU shown True", output)
        End Using
    End Sub

    ''' <summary>John (High, his check due 1 March 2027) and Ann (Low, 30 June 2027) on the compliance.</summary>
    Private Shared Function Records() As Areas_Run
        Dim run = Compliance()
        For Each p In {New With {.Id = 1, .Risk = 2, .Due = New Date(2027, 3, 1)}, New With {.Id = 3, .Risk = 1, .Due = New Date(2027, 6, 30)}}
            run.Execute("INSERT INTO [tbl_careplus_store_active_people] ([compliance_id], [person_id]) VALUES (1, ?)", p.Id)
            run.Execute("INSERT INTO [tbl_careplus_store_risk] ([compliance_id], [person_id], [risk_id]) VALUES (1, ?, ?)", p.Id, p.Risk)
            run.Execute("INSERT INTO [tbl_careplus_store_event] ([compliance_id], [event_id], [person_id], [event_date]) VALUES (1, 1, ?, ?)", p.Id, p.Due)
        Next
        Return run
    End Function

    <Fact>
    Public Sub The_child_safe_reports_print_the_records_of_the_two_people_a_report_not_chosen_refused()
        Using run = Records()
            Dim output As String = run.Run(7, "safe reports", "Build Child Safe Report", "Child Safe Statistics", "Build Child Safe Column Report", "standard:Check List 1", "Run Standard Pastoral Care Report", "standard:Names Report", "Run Standard Pastoral Care Report", "Run Standard Pastoral Care Report")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE Please select a report to run before continuing", output)
            Assert.Contains("PAGE 1 Brown|Ann|Low|Risk Rating :|06/30/2027|Police Check Expires:|Smith|John|High|Risk Rating :|03/01/2027|Police Check Expires:|Page: 1", output) ' 900
            Assert.Contains("PAGE 1 Child Safe Analysis Report|Total People Found|Amount|%|Amount|%|(Risk) Low|1|50|(Risk) High|1|50|(Event) Police Check Expires|2|100|Notes Attached |0|0|", output) ' 904
            Assert.Contains("PAGE 1 Brown|Ann|Low|06/30/2027|Smith|John|High|03/01/2027|Page: 1", output) ' 901, with the risk and event columns chosen
            Assert.Contains("PAGE 1 Check List 1|Brown|Ann|Smith|John|Page: 1", output) ' 902: a standard report of those with Child Safe records (Mary has none)
            Assert.Equal(2, Text.RegularExpressions.Regex.Matches(output, "PAGE 1 Brown\|Ann\|Smith\|John\|Page: 1").Count) ' 902 run again with its Names Report: the records both times
            Assert.Contains("SETUP CLOSED", output) ' 902's setup dialog takes its Close after the report (its data dialog ended while it was still the active one)
        End Using
    End Sub

    ''' <summary>
    ''' As a new user makes them (the Okafors by Add a Family, the compliance Kids Ministry Clearance in Setup > Child
    ''' Safe), a document chosen in the file dialog for Adaeze in Child Safe Documents is copied into the Child Safe folder under
    ''' its own file name and listed for her.
    ''' </summary>
    <Fact>
    Public Sub A_document_added_to_a_person_is_listed_and_its_file_is_in_the_child_safe_folder()
        Using run As New Areas_Run()
            Dim letter As String = run.Root & "Clearance.pdf"
            IO.File.WriteAllText(letter, "%PDF-1.4")
            Dim output As String = run.Run(0, "families", "Okafor|Adaeze|Emeka|okafor@church.test")
            output &= run.Run(31, "setup", "compliance:Kids Ministry Clearance", "risk:Low")
            output &= run.Run(7, "documents", "Okafor Adaeze", "Clearance letter", letter)
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("DOCUMENTS Clearance letter", output)
            Assert.True(IO.File.Exists(run.Data & "Training/CarePlus/Clearance.pdf"))
            Assert.Equal("Clearance.pdf Clearance letter", String.Join(" ", run.Query("SELECT [file_name], [file_title] FROM [tbl_careplus_store_document]").Single()))
        End Using
    End Sub
End Class
