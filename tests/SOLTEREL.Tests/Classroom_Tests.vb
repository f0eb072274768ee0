''' <summary>
''' The Classroom Manager (main-menu entry 51) and its settings (Setup "Classroom Manager", 52), run in
''' Areas_Host from 002's start.
''' </summary>
Public Class Classroom_Tests

    <Fact>
    Public Sub A_department_and_its_classes_are_set_up_then_students_are_linked_to_classes_and_pickups()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann", "Tom"})
            Dim output As String = run.Run(0, "classsetup", "Sunday School|Juniors,Seniors|1234")
            Assert.Contains("SETUP Sunday School: Juniors|Seniors", output)
            Assert.Contains("MESSAGE Please enter a 'Password to View P.I.N' before continuing", output)
            Assert.Equal({"Sunday School 1234 Juniors", "Sunday School 1234 Seniors"}, run.Query("SELECT d.[Department], d.[Admin_password], c.[Class_G] FROM [tbl_sign_department] AS d INNER JOIN [tbl_sign_class] AS c ON d.[Department_id] = c.[Department_id] ORDER BY c.[Class_G]").Select(Function(r) String.Join(" ", r)))
            For Each family In {({1, "Smith", "John"}), ({2, "Brown", "Ann"})} ' the families' rows, which the people lists read
                run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (?, ?, ?)", family(0), family(1), family(2))
            Next
            output = run.Run(51, "link", "Mary|Juniors|John", "Tom|Seniors|Ann")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE Please choose a student first before continuing to create a link", output)
            Assert.DoesNotContain("UNUSABLE", output) ' the students, classes and pickups reached on their steps' tabs
            Dim links = run.Query("SELECT p.[Name], c.[Class_G] FROM (([tbl_sign_link_class1] AS l INNER JOIN [tbl_sign_student_online] AS s ON l.[Student_ID] = s.[Student_Id]) INNER JOIN [tbl_people] AS p ON s.[person_id] = p.[Person_ID]) INNER JOIN [tbl_sign_class] AS c ON l.[Class_Id] = c.[Class_id] ORDER BY p.[Name]")
            Assert.Equal({"Mary Juniors", "Tom Seniors"}, links.Select(Function(r) r(0) & " " & r(1)))
            Dim pickups = run.Query("SELECT p.[Name], a.[Name] FROM (([tbl_sign_link_pickup1] AS l INNER JOIN [tbl_sign_student_online] AS s ON l.[Student_ID] = s.[Student_Id]) INNER JOIN [tbl_people] AS p ON s.[person_id] = p.[Person_ID]) INNER JOIN ([tbl_sign_parent_online] AS o INNER JOIN [tbl_people] AS a ON o.[Person_id] = a.[Person_ID]) ON l.[Adult_Id] = o.[Adult_ID] ORDER BY p.[Name]")
            Assert.Equal({"Mary John", "Tom Ann"}, pickups.Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub A_pickup_person_signs_a_child_in_with_their_PIN_after_a_wrong_one_then_out()
        Using run As New Areas_Run({"Smith", "John", "Mary"})
            Linked(run)
            Dim output As String = run.Run(51, "signin", "9999", "4321", "out 4321")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE The Entered P.I.N. is Incorrect.", output)
            Assert.Matches("PICKUP Drop Off Mode .*Mary", output)
            Assert.Matches("PICKUP Pickup Mode .*Mary", output)
            Assert.Contains("MESSAGE Student(s) are yet to be selected for signing out", output)
            Dim signed = run.Query("SELECT [Student_ID], [Class_Id], [Sign_In], [Pickup_In], [Sign_Out], [Pickup_Out] FROM [tbl_sign_online]")
            Assert.Equal("1 1", signed(0)(0) & " " & signed(0)(1))
            Assert.Contains("John", CStr(signed(0)(3)))
            Assert.Equal(Today, CDate(signed(0)(2)).Date)
            Assert.Equal(Today, CDate(signed(0)(4)).Date)
            Assert.Contains("John", CStr(signed(0)(5)))
            output = run.Run(51, "signin on", "2020-01-01") ' a new date, then Close P.I.N. Entry at once closes the PIN window
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("DIALOG E_Sign_PIN_Pickup", output)
            Assert.Contains("DONE", output)
        End Using
    End Sub
    <Fact>
    Public Sub The_PIN_manager_opens_behind_the_admin_password_and_saves_a_changed_PIN()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann", "Tom"})
            Linked(run)
            Dim output As String = run.Run(51, "pins", "0000|1234", "John|5678")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Incorrect Password Entered.", output)
            Assert.Contains("MESSAGE Please select at least one class before running this report", output)
            Assert.Matches("PINS Brown +Ann 8765\|Smith +John 4321", output)
            Assert.Equal({"1 5678", "2 8765"}, run.Query("SELECT [Adult_ID], [PIN] FROM [tbl_sign_parent_online] ORDER BY [Adult_ID]").Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub The_pickup_id_manager_saves_a_changed_id()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann", "Tom"})
            Linked(run)
            run.Execute("UPDATE [tbl_sign_parent_online] SET [Pickup_ID] = 'B2' WHERE [Adult_ID] = 2")
            Dim output As String = run.Run(51, "pickupids", "", "John|S1")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("PINS Brown +Ann B2\|Smith +John $", output.Replace(vbCr, "").Split(CChar(vbLf)).First(Function(l) l.StartsWith("PINS")))
            Assert.Equal({"1 S1", "2 B2"}, run.Query("SELECT [Adult_ID], [Pickup_ID] FROM [tbl_sign_parent_online] ORDER BY [Adult_ID]").Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub A_check_list_prints_the_students_of_the_classes_chosen()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann", "Tom"})
            Linked(run)
            Dim output As String = run.Run(51, "creport", "Students/Check Lists/Check List 1")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Please select at least one class before running this report", output)
            Assert.Contains("PAGE 1 Check List 1|Brown|Tom|Smith|Mary|Page: 1", output)
        End Using
    End Sub

    <Fact>
    Public Sub Two_people_are_made_teachers_of_a_class()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann", "Tom"})
            Linked(run)
            Dim output As String = run.Run(51, "teachers", "Smith John", "Brown Ann")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE Please select the person who is to become a teacher", output)
            Assert.Equal({"1 1", "3 1"}, run.Query("SELECT t.[person_id], c.[Class_id] FROM [tbl_Sign_Teacher] AS t LEFT JOIN [Tbl_Sign_Teacher_Class] AS c ON t.[Teacher_Id] = c.[Teacher_Id] ORDER BY t.[person_id]").Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub A_family_check_list_from_Create_Reports_lists_each_family()
        Using run = Report_Tests.Families({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            Dim output As String = run.Run(9, "create", "Check List 1")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1: Check List 1|Brown|Ann|Smith|John|Smith|Mary|Page: 1", output)
        End Using
    End Sub

    ''' <summary>
    ''' Mary, with a medical alert, signed in and out from the Sign In / Out list loaded for a new date (the alerts are
    ''' read as whole numbers), picked up by John with his PIN after a wrong one.
    ''' </summary>
    <Fact>
    Public Sub A_student_with_a_medical_alert_is_signed_in_and_out_by_her_pickups_PIN()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "signin", "9999", "5678", "out 5678")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE The Entered P.I.N. is Incorrect.", output)
            Assert.Contains("PICKUP Drop Off Mode Juniors \ Smith Mary Medical Alert", output)
            Assert.Contains("PICKUP Pickup Mode Juniors \ Smith Mary Medical Alert", output)
            Dim signed = run.Query("SELECT s.[Medical], o.[Sign_In], o.[Pickup_In], o.[Sign_Out], o.[Pickup_Out] FROM [tbl_sign_online] AS o INNER JOIN [tbl_sign_student_online] AS s ON o.[Student_ID] = s.[Student_Id]")
            Assert.Equal(1, signed.Single()(0))
            Assert.Equal(Today, CDate(signed(0)(1)).Date)
            Assert.Equal(Today, CDate(signed(0)(3)).Date)
            Assert.Contains("John", CStr(signed(0)(2)) & CStr(signed(0)(4)))
        End Using
    End Sub

    ''' <summary>Bulk Pickup Email lists each class's pickup people, and queues the mail to them.</summary>
    <Fact>
    Public Sub Bulk_pickup_email_lists_the_linked_pickup_people_and_queues_their_mail()
        Using run As New Areas_Run()
            Email_Tests.Email_Setup(run)
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "bulk email", "Picnic", "Bring a hat.")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("RECIPIENTS True Juniors \\ Smith +Mary Smith +John smith@church\.test\|Seniors \\ Brown +Tom Brown +Ann brown@church\.test\| +MISSING \n", output)
            Assert.Matches("RECIPIENTS False Smith +Mary Smith +John smith@church\.test\| +MISSING \n", output) ' Juniors
            Assert.Matches("QUEUED Smith +John <smith@church\.test>\|Picnic\|Bring a hat\.\|", output)
            Assert.DoesNotContain("QUEUED Brown", output)
        End Using
    End Sub

    ''' <summary>
    ''' On the Link window, a visiting student made with New Visitor (its window filled and Created), opened by a
    ''' double-click on it in the list and deleted; a visiting pickup person made with that tab's New Visitor, opened by
    ''' Properties and deleted; the other properties buttons open their windows (the pickup's twice, the student's, the
    ''' class's twice); a linked student chosen shows her class ticked, and her pickup's window the student he picks up.
    ''' </summary>
    <Fact>
    Public Sub Visitors_are_added_opened_and_deleted_on_the_Link_window_and_its_properties_buttons_open_their_windows()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "class visitors", "Green|Lucy", "White|Bob").Replace(vbCr, "")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Matches("MESSAGE Success! +The Student file has now been created", output)
            Assert.Contains("VISITING Green Lucy" & vbLf, output)
            Assert.Contains("VISITOR Lucy Green Properties...", output) ' opened by the double-click
            Assert.Contains("MESSAGE Green Lucy has been removed", output)
            Assert.Contains("VISITING " & vbLf, output)
            Assert.Contains("PICKUP VISITING White Bob TICKED White Bob" & vbLf, output)
            Assert.Contains("VISITOR Bob White Properties...", output)
            Assert.Contains("MESSAGE White Bob has been removed", output)
            Assert.Contains("PICKUP VISITING " & vbLf, output)
            Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(output, "PICKS UP Smith +Mary\n").Count) ' John, from All Families and from Mary's family
            Assert.Contains("DIALOG Property_Student_OnLine ", output)
            Assert.Contains("CLASSES Juniors" & vbLf, output) ' Mary's class, linked by Made_By_Hand
            Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(output, "DIALOG Manage_Teacher ").Count)
            Assert.Empty(run.Query("SELECT * FROM [tbl_sign_student_offline]"))
            Assert.Empty(run.Query("SELECT * FROM [tbl_sign_parent_offline]"))
        End Using
    End Sub

    ''' <summary>
    ''' John and Ann, made teachers of Juniors by Create a Teacher, are listed by Manage > Teachers filtered to
    ''' Teachers in a Class, and by Class Teacher on Mary, a Juniors student.
    ''' </summary>
    <Fact>
    Public Sub The_teachers_of_a_class_are_listed_in_Manage_Teachers_and_by_Class_Teacher()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "teachers", "Smith John", "Brown Ann")
            output &= run.Run(51, "class teachers", "Sunday School", "Mary")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("TEACHERS Teachers in a Class: Smith John|Brown Ann" & vbLf, output.Replace(vbCr, ""))
            Assert.Contains("CLASS TEACHERS Teachers of Mary Smith's class 'Juniors': John Smith|Ann Brown" & vbLf, output.Replace(vbCr, ""))
        End Using
    End Sub

    ''' <summary>
    ''' Teacher Details for John and Ann, teachers of Juniors made by Create a Teacher, lists both, and the
    ''' manager goes on.
    ''' </summary>
    <Fact>
    Public Sub Teacher_details_lists_the_teachers_and_the_manager_goes_on()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "teachers", "Smith John", "Brown Ann")
            output &= run.Run(51, "creport", "Teachers/Teacher Details")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("STRANDED", output)
            Assert.Contains("PAGE 1 Teachers Report|Brown Ann|Smith John|Page: 1", output)
        End Using
    End Sub

    ''' <summary>
    ''' Class Attendance Statistics after Mary is signed in and out counts that sign-in date.
    ''' </summary>
    <Fact>
    Public Sub Class_attendance_statistics_count_the_sign_in_dates()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "signin", "5678", "out 5678")
            output &= run.Run(51, "creport", "Class/Class Attendance Statistics")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1 Class Statistics  (1 Record)|", output)
            Assert.Contains("|Class|Average|Max|Min|Juniors|1|1|1|Seniors|0|0|0|", output)
        End Using
    End Sub

    ''' <summary>Class Details shows Mary's Medical Alert under Juniors and Tom's Custody Alert under Seniors.</summary>
    <Fact>
    Public Sub Class_details_show_each_students_alerts_the_medical_alert_included()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "creport", "Class/Class Details")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("|Smith Mary|Alerts:|(Medical Alert)|", output)
            Assert.Contains("|Brown Tom|Alerts:|(Custody Alert)|", output)
        End Using
    End Sub

    ''' <summary>Class Portraits 1 for all classes shows Mary under Juniors and John, her teacher made by Create a Teacher.</summary>
    <Fact>
    Public Sub Class_portraits_show_the_classes_students_and_teachers()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "teachers", "Smith John")
            output &= run.Run(51, "creport", "Class/Portraits/Class Portraits 1 (5 per row)")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("PAGE 1 Class Portrait Report|Juniors|Teachers|Smith|John|Students|Smith|Mary|Seniors|", output)
        End Using
    End Sub

    ''' <summary>Teacher / Student lists Mary under John, her class Juniors' teacher made by Create a Teacher.</summary>
    <Fact>
    Public Sub Teacher_student_lists_the_students_of_each_teachers_class()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "teachers", "Smith John")
            output &= run.Run(51, "creport", "Teachers/Teacher / Student")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1 Teacher / Student Report|Smith John|Smith Mary|Page: 1", output)
        End Using
    End Sub

    ''' <summary>Student Attendance Status, after Mary is signed in and out, counts her sign-in over all dates.</summary>
    <Fact>
    Public Sub Student_attendance_status_counts_the_sign_ins()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "signin", "5678", "out 5678")
            output &= run.Run(51, "creport", "Students/Attendance Records/Student Attendance Status")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("\|Students Signed Both In and Out\|Total = 1\|[0-9/]+ \\ Juniors \\ Smith Mary\|Students Only Signed In\|Total = 0\|", output)
        End Using
    End Sub

    ''' <summary>
    ''' Mary signed in and out on 1/1/2020, then Mary and a visiting student (Lucy) today; Delete Data's Specific
    ''' Date for today takes today's sign-in records with it and keeps 1/1/2020's.
    ''' </summary>
    <Fact>
    Public Sub Deleting_a_sign_in_date_deletes_its_sign_in_records_and_keeps_the_other_dates()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "signin on", "2020-01-01", "5678", "out 5678")
            output &= run.Run(51, "link", "Green Lucy (v)|Juniors|John")
            output &= run.Run(51, "signin", "5678", "out 5678")
            Assert.Equal(2, run.Query("SELECT * FROM [tbl_sign_online]").Count)
            output &= run.Run(51, "delete date", Today.ToString("MM/dd/yyyy"))
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("MESSAGE Success! +Deletion now completed", output)
            Assert.Equal({"2020-01-01"}, run.Query("SELECT d.[Sign_Date] FROM [tbl_sign_online] AS o INNER JOIN [tbl_sign_date] AS d ON o.[Sign_Date_ID] = d.[Sign_date_Id]").Select(Function(r) CDate(r(0)).ToString("yyyy-MM-dd")))
            Assert.Equal(1, run.Query("SELECT * FROM [tbl_sign_online]").Count)
            Assert.Empty(run.Query("SELECT * FROM [tbl_sign_offline]"))
        End Using
    End Sub

    ''' <summary>
    ''' As a new user makes them: the Smiths (John, Mary) and Browns (Ann, Tom) by Add a Family, the Sunday School with Juniors
    ''' and Seniors, Mary (medical alert) in Juniors picked up by John, Tom (custody alert) in Seniors by Ann, John's PIN 5678.
    ''' </summary>
    Private Shared Sub Made_By_Hand(run As Areas_Run)
        Dim output As String = run.Run(0, "families", "Smith|John|Mary|smith@church.test", "Brown|Ann|Tom|brown@church.test")
        output &= run.Run(0, "classsetup", "Sunday School|Juniors,Seniors|1234")
        output &= run.Run(51, "link", "Mary|Juniors|John|Medical", "Tom|Seniors|Ann|Custody_Alert")
        output &= run.Run(51, "pins", "1234", "John|5678")
        Assert.DoesNotContain("ERROR", output)
        Assert.DoesNotContain("UNUSABLE", output)
    End Sub

    ''' <summary>Mary (and Tom, where the Browns are there) linked to Juniors with John (Ann) to pick them up, as Create Link leaves them; John's PIN is 4321, Ann's 8765.</summary>
    Private Shared Sub Linked(run As Areas_Run)
        run.Execute("INSERT INTO [tbl_sign_department] ([Department_id], [Department], [Admin_password]) VALUES (1, 'Sunday School', '1234')")
        run.Execute("INSERT INTO [tbl_sign_class] ([Class_id], [Department_id], [Class_G]) VALUES (1, 1, 'Juniors')")
        For Each family In run.Query("SELECT p.[Surname_ID], d.[Surname], p.[Name], p.[Person_ID] FROM [tbl_people] AS p INNER JOIN [tbl_personal_details] AS d ON p.[Person_ID] = d.[Person_ID] WHERE p.[Position1] = 1")
            Dim id As Integer = CInt(family(0))
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (?, ?, ?)", id, family(1), family(2))
            run.Execute("INSERT INTO [tbl_sign_student_online] ([person_id], [Student_Id]) VALUES (?, ?)", CInt(family(3)) + 1, id)
            run.Execute("INSERT INTO [tbl_sign_link_class1] ([Class_Id], [Department_ID], [Student_ID]) VALUES (1, 1, ?)", id)
            run.Execute("INSERT INTO [tbl_sign_parent_online] ([Person_id], [Adult_ID], [PIN]) VALUES (?, ?, ?)", family(3), id, If(id = 1, "4321", "8765"))
            run.Execute("INSERT INTO [tbl_sign_link_pickup1] ([Adult_Id], [Student_ID]) VALUES (?, ?)", id, id)
        Next
    End Sub

    ''' <summary>Classroom Manager opened before its setup says so and returns to the main menu, which opens it again.</summary>
    <Fact>
    Public Sub Classroom_Manager_before_its_setup_returns_to_a_usable_main_menu()
        Using run As New Areas_Run()
            Dim output As String = run.Run(51, "menu back")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(output, "MESSAGE Classroom Manager is yet to be setup").Count)
            Assert.Contains("MENU shown True", output)
        End Using
    End Sub

    ''' <summary>
    ''' On the Link window's Class List, Juniors chosen lists its teacher John (made by Create a Teacher) and its
    ''' student Mary, whose properties open from their buttons; after a Create, Juniors chosen again opens Class Properties.
    ''' </summary>
    <Fact>
    Public Sub A_class_chosen_in_the_Link_windows_Class_List_lists_its_teacher_and_students_and_opens_after_a_Create()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Assert.DoesNotContain("ERROR", run.Run(51, "teachers", "Smith John"))
            Dim output As String = run.Run(51, "class list", "Juniors", "Mary")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Matches("CLASS LIST Juniors TEACHERS Smith +John STUDENTS Smith +Mary\r?\n", output)
            Assert.Contains("DIALOG Property_Teacher_Edit ", output)
            Assert.Contains("DIALOG Property_Student_OnLine ", output)
            Assert.Matches("MESSAGE Success!(.|\n)*DIALOG Manage_Teacher ", output) ' after the Create
        End Using
    End Sub

    ''' <summary>
    ''' A visiting student made with the Link window's New Visitor and linked to Juniors, picked up by John, is
    ''' listed by Sign In / Out with Mary and Tom and signed in and out with
    ''' Mary by John's PIN, in her class.
    ''' </summary>
    <Fact>
    Public Sub A_visiting_student_linked_to_a_class_is_signed_in_and_out_with_a_familys_student()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "link", "Green Lucy (v)|Juniors|John")
            output &= run.Run(51, "signin", "5678", "out 5678")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("SIGN LIST Juniors \ Green Lucy (v)|Juniors \ Smith Mary|Seniors \ Brown Tom", output)
            Assert.Contains("PICKUP Pickup Mode Juniors \ Green Lucy (v) |Juniors \ Smith Mary Medical Alert", output)
            For Each table In {"offline", "online"} ' Lucy's times, then Mary's
                Dim signed = run.Query("SELECT c.[Class_G], o.[Sign_In], o.[Sign_Out], o.[Pickup_Out] FROM [tbl_sign_" & table & "] AS o INNER JOIN [tbl_sign_class] AS c ON o.[Class_ID] = c.[Class_id]").Single()
                Assert.Equal("Juniors John Smith", signed(0) & " " & signed(3))
                Assert.Equal(Today, CDate(signed(1)).Date)
                Assert.Equal(Today, CDate(signed(2)).Date)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' A visiting student (Lucy) linked to Seniors with a visiting pickup person (Bob), both made with the Link
    ''' window's New Visitor: Pickup Details run for Seniors lists Bob with the pickup people,
    ''' and only Seniors' pickups: not John, who picks up Juniors' Mary.
    ''' </summary>
    <Fact>
    Public Sub A_visiting_pickup_person_is_listed_in_the_pickup_report_of_his_visiting_students_class()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "link", "Green Lucy (v)|Seniors|White Bob (v)")
            output &= run.Run(51, "creport", "Pickups/Pickup Details", "Seniors")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1 Pickup Report - 'Seniors'|Brown  Ann|White  Bob (v)|Page: 1", output)
        End Using
    End Sub

    ''' <summary>
    ''' The Classroom Manager's Load for the Sunday School, with a visiting student (Lucy, made with the Link
    ''' window's New Visitor) in Seniors, lists her with the students the Link window linked; Juniors' check list run for the department lists Mary.
    ''' </summary>
    <Fact>
    Public Sub The_Classroom_Managers_Load_lists_a_departments_family_and_visiting_students()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "link", "Green Lucy (v)|Seniors|John")
            output &= run.Run(51, "load", "Sunday School")
            output &= run.Run(51, "creport", "Students/Check Lists/Check List 1", "Juniors", "Sunday School")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.DoesNotContain("STRANDED", output)
            Assert.Contains("LOADED Brown Tom \ Seniors|Green Lucy (v) \ Seniors|Smith Mary \ Juniors" & vbLf, output.Replace(vbCr, ""))
            Assert.Contains("PAGE 1 Check List 1|Smith|Mary|Page: 1", output)
        End Using
    End Sub

    ''' <summary>A name tag made in Global Settings > Name Tag; BarCode 8 (Name Tag) for Juniors then shows Mary.</summary>
    <Fact>
    Public Sub A_name_tag_made_in_Global_Settings_prints_a_classes_students_in_BarCode_8()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(33, "name tag", "Kids Tag")
            output &= run.Run(51, "creport", "Students/Student BarCode/BarCode 8 (Name Tag)", "Juniors")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("PAGE 1 Smith\|Mary\|1S\r?\n", output) ' her tag alone, at the width typed (80 mm)
            Assert.Contains("EDGE 1 3.149606 ", output)
        End Using
    End Sub

    ''' <summary>
    ''' Manage > Class Student Participation, with Mary in Juniors and Tom in Seniors made by hand, lists both with
    ''' View All as it opens, and Tom with Seniors chosen.
    ''' </summary>
    <Fact>
    Public Sub Class_student_participation_lists_all_classes_students_and_those_of_a_class_chosen()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "participation", "Seniors").Replace(vbCr, "")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Matches("PARTICIPATION True Brown +Tom\|Smith +Mary\n", output)
            Assert.Matches("PARTICIPATION Seniors Brown +Tom\n", output)
        End Using
    End Sub

    ''' <summary>
    ''' Class Student Participation shows Mary's Medical alert (made by hand) as Medical and Tom's Custody alert as
    ''' Custody; Family Violence ticked on Mary and Tom chosen saves Mary's alerts each in its own column.
    ''' </summary>
    <Fact>
    Public Sub Class_student_participation_shows_and_saves_each_students_medical_and_custody_alerts_in_their_own_boxes()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "participation", "Seniors", "Mary|Violence", "Tom").Replace(vbCr, "")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("ALERTS Smith +Mary Medical True Custody False\n", output)
            Assert.Matches("ALERTS Brown +Tom Medical False Custody True\n", output)
            Dim mary = run.Query("SELECT s.[Medical], s.[Custody_Alert], s.[Family_Violence] FROM [tbl_sign_student_online] AS s INNER JOIN [tbl_people] AS p ON s.[person_id] = p.[Person_ID] WHERE p.[Name] = 'Mary'").Single()
            Assert.Equal("1 0 1", String.Join(" ", mary.Select(Function(v) CInt(v))))
        End Using
    End Sub

    ''' <summary>
    ''' Class Student Participation saves a visiting student's alerts: Family Violence ticked on Lucy (made with the
    ''' Link window's New Visitor) and Tom chosen leaves her with that alert alone.
    ''' </summary>
    <Fact>
    Public Sub Class_student_participation_saves_a_visiting_students_alerts()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "link", "Green Lucy (v)|Juniors|John")
            output &= run.Run(51, "participation", "Seniors", "Lucy|Violence", "Tom")
            Assert.DoesNotContain("ERROR", output)
            Dim lucy = run.Query("SELECT [Medical], [Custody_Alert], [Family_Violence] FROM [tbl_sign_student_offline]").Single()
            Assert.Equal("0 0 1", String.Join(" ", lucy.Select(Function(v) CInt(v))))
        End Using
    End Sub

    ''' <summary>Class Student Participation closed by its title bar saves first: Family Violence ticked on Mary is kept.</summary>
    <Fact>
    Public Sub Class_student_participation_closed_by_its_title_bar_saves_the_alert_ticked()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Assert.DoesNotContain("ERROR", run.Run(51, "participation", "title bar", "Mary|Violence"))
            Assert.Equal(1, CInt(run.Query("SELECT s.[Family_Violence] FROM [tbl_sign_student_online] AS s INNER JOIN [tbl_people] AS p ON s.[person_id] = p.[Person_ID] WHERE p.[Name] = 'Mary'").Single()(0)))
        End Using
    End Sub

    ''' <summary>
    ''' Class Student Participation, a visiting student (Lucy, made with the Link window's New Visitor) deleted in her
    ''' Properties: the list reloaded without her leaves no student chosen and the alerts panel clear.
    ''' </summary>
    <Fact>
    Public Sub Class_student_participation_clears_the_alerts_once_the_student_is_deleted_in_her_properties()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "link", "Green Lucy (v)|Juniors|John")
            output &= run.Run(51, "participation", "Seniors", "Lucy|Btn_Student_Properties|Btn_Delete_Student")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PANEL -1 Custody False Protection False Violence False", output)
        End Using
    End Sub

    ''' <summary>
    ''' Sign In/Out with its load options cancelled closes and leaves the Classroom Manager usable: Sign In/Out opens
    ''' again.
    ''' </summary>
    <Fact>
    Public Sub Cancelled_sign_in_load_options_leave_the_Classroom_Manager_usable()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "signin cancel")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Equal(2, System.Text.RegularExpressions.Regex.Matches(output, "LOAD OPTIONS cancelled").Count)
        End Using
    End Sub

    ''' <summary>
    ''' Move To Church DB for a visiting pickup person (Bob, made with the Link window's New Visitor) offers both
    ''' families, the Smiths last with one adult, and moves him into the Smiths.
    ''' </summary>
    <Fact>
    Public Sub A_visiting_pickup_person_is_moved_into_the_last_family_offered()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "link", "Green Lucy (v)|Seniors|White Bob (v)")
            output &= run.Run(51, "move pickup", "Bob", "Smith")
            Assert.DoesNotContain("ERROR", output)
            Assert.Matches("FAMILIES Brown A\|Smith J\r?\n", output)
            Assert.Equal("Smith", run.Query("SELECT s.[Surname] FROM [tbl_people] AS p INNER JOIN [tbl_surname] AS s ON p.[Surname_ID] = s.[Surname_ID] WHERE p.[Name] = 'Bob'").Single()(0))
        End Using
    End Sub

    ''' <summary>In network mode, Move To Church DB for a visiting student (Lucy) and a visiting pickup person (Bob), made with the Link window's New Visitor, moves each into the Smiths.</summary>
    <Fact>
    Public Sub In_network_mode_a_visiting_student_and_pickup_person_are_moved_into_the_family_chosen()
        Using run As New Areas_Run()
            Made_By_Hand(run)
            Dim output As String = run.Run(51, "link", "Green Lucy (v)|Seniors|White Bob (v)")
            Dim shared_folder As String = run.Root & "server"
            Directory.CreateDirectory(shared_folder)
            output &= run.Run(37, "network folder", shared_folder)
            output &= run.Run(51, "move student", "Lucy", "Smith")
            output &= run.Run(51, "move pickup", "Bob", "Smith")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("MESSAGE Unable to access this family file", output)
            Dim moved = Job_Host_Run.Query(shared_folder & "/PC_14/Training/" & Global.SOLTEREL.Startup_Shutdown.Family_DB, "SELECT p.[Name], s.[Surname] FROM [tbl_people] AS p INNER JOIN [tbl_surname] AS s ON p.[Surname_ID] = s.[Surname_ID] WHERE p.[Name] IN ('Lucy', 'Bob') ORDER BY p.[Name]")
            Assert.Equal("Bob Smith|Lucy Smith", String.Join("|", moved.Select(Function(r) r(0) & " " & r(1)))) ' in the network's database
        End Using
    End Sub
End Class
