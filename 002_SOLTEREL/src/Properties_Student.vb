''' <summary>
''' Same pattern for students with codes 13 (online) and 14 (offline); for example, id 42 gives
''' "13☺42". Nothing is passed unless Cloud_Active is True.
''' </summary>
Module Properties_Student
    Public Sub Delete_Cloud_Online_Student(ByVal student_id As Integer)
        If Cloud_Active = True Then Create_Cloud_People_Record("13" + "☺" + CStr(student_id))
    End Sub
    Public Sub Delete_Cloud_Offline_Student(ByVal student_id As Integer)
        If Cloud_Active = True Then Create_Cloud_People_Record("14" + "☺" + CStr(student_id))
    End Sub
End Module
