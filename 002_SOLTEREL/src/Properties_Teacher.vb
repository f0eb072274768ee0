''' <summary>
''' Passes "17☺" plus the teacher id, only while Cloud_Active is True.
''' </summary>
Module Properties_Teacher
    Public Sub Delete_Cloud_Teacher(ByVal Teacher_Id As Integer)
        If Cloud_Active = True Then Create_Cloud_People_Record("17" + "☺" + CStr(Teacher_Id))
    End Sub
End Module
