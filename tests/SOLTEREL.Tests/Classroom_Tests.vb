''' <summary>
''' Issue 18: the Classroom Manager (main-menu entry 51) and its settings (Setup "Classroom Manager", 52), run in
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
            Process.Start("ln", "-s Letter " & run.Data & "Training/letter").WaitForExit() ' the spelling the report tree reads
            output = run.Run(51, "link", "Mary|Juniors|John", "Tom|Seniors|Ann")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE Please choose a student first before continuing to create a link", output)
            Dim links = run.Query("SELECT p.[Name], c.[Class_G] FROM (([tbl_sign_link_class1] AS l INNER JOIN [tbl_sign_student_online] AS s ON l.[Student_ID] = s.[Student_Id]) INNER JOIN [tbl_people] AS p ON s.[person_id] = p.[Person_ID]) INNER JOIN [tbl_sign_class] AS c ON l.[Class_Id] = c.[Class_id] ORDER BY p.[Name]")
            Assert.Equal({"Mary Juniors", "Tom Seniors"}, links.Select(Function(r) r(0) & " " & r(1)))
            Dim pickups = run.Query("SELECT p.[Name], a.[Name] FROM (([tbl_sign_link_pickup1] AS l INNER JOIN [tbl_sign_student_online] AS s ON l.[Student_ID] = s.[Student_Id]) INNER JOIN [tbl_people] AS p ON s.[person_id] = p.[Person_ID]) INNER JOIN ([tbl_sign_parent_online] AS o INNER JOIN [tbl_people] AS a ON o.[Person_id] = a.[Person_ID]) ON l.[Adult_Id] = o.[Adult_ID] ORDER BY p.[Name]")
            Assert.Equal({"Mary John", "Tom Ann"}, pickups.Select(Function(r) r(0) & " " & r(1)))
        End Using
    End Sub

    <Fact>
    Public Sub A_pickup_person_signs_a_child_in_with_their_PIN_after_a_wrong_one()
        Using run As New Areas_Run({"Smith", "John", "Mary"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
            run.Execute("INSERT INTO [tbl_sign_department] ([Department_id], [Department], [Admin_password]) VALUES (1, 'Sunday School', '1234')")
            run.Execute("INSERT INTO [tbl_sign_class] ([Class_id], [Department_id], [Class_G]) VALUES (1, 1, 'Juniors')")
            ' Mary is linked to Juniors with John to pick her up, as Create Link leaves them; John's PIN is 4321
            run.Execute("INSERT INTO [tbl_sign_student_online] ([person_id], [Student_Id]) VALUES (2, 1)")
            run.Execute("INSERT INTO [tbl_sign_link_class1] ([Class_Id], [Department_ID], [Student_ID]) VALUES (1, 1, 1)")
            run.Execute("INSERT INTO [tbl_sign_parent_online] ([Person_id], [Adult_ID], [PIN]) VALUES (1, 1, '4321')")
            run.Execute("INSERT INTO [tbl_sign_link_pickup1] ([Adult_Id], [Student_ID]) VALUES (1, 1)")
            Process.Start("ln", "-s Letter " & run.Data & "Training/letter").WaitForExit()
            Dim output As String = run.Run(51, "signin", "9999", "4321")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("MESSAGE The Entered P.I.N. is Incorrect.", output)
            Assert.Matches("PICKUP .*Mary", output)
            Dim signed = run.Query("SELECT [Student_ID], [Class_Id], [Sign_In], [Pickup_In] FROM [tbl_sign_online]")
            Assert.Equal("1 1", signed(0)(0) & " " & signed(0)(1))
            Assert.Contains("John", CStr(signed(0)(3)))
            Assert.Equal(Today, CDate(signed(0)(2)).Date)
        End Using
    End Sub
End Class
