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

End Class
