''' <summary>
''' The roll's attendance codes. A person's attendance on a roll date is one number: 128 marks a person
''' on the roll with no code yet, and each code 1 to 11 set (services 1-7, absences 8-11) adds bit 7 + n
''' to it. 0 is no roll record. The code names, their use and display order come from the roll project's
''' Tbl_roll_setup row (project pass2).
''' </summary>
Module Roll_Module

    Private Const No_Code As Integer = 128

    ''' <summary>Sets flags(n) to -1 for each code n (1 to 11) held in value, and 0 otherwise.</summary>
    Public Sub convert_roll_from_decimal(ByRef flags() As Integer, ByVal value As Integer)
        If flags Is Nothing OrElse UBound(flags) < 11 Then ReDim Preserve flags(11)
        For n As Integer = 1 To 11
            flags(n) = If((value And (1 << (7 + n))) <> 0, -1, 0)
        Next
    End Sub

    ''' <summary>The number for the codes n whose flags(n) is -1 (128 when none is).</summary>
    Public Sub convert_roll_to_decimal(ByVal attendance As Object, ByVal flags() As Integer, ByRef value As Integer)
        value = No_Code
        For n As Integer = 1 To Math.Min(11, UBound(flags))
            If flags(n) = -1 Then value = value Or (1 << (7 + n))
        Next
    End Sub

    ''' <summary>
    ''' Fills, for each code 1 to 11 of the roll project pass2: its name, -1 when it is in use (it has a
    ''' name) and its display position (Location1 to Location11). With no setup row all stay empty.
    ''' </summary>
    Public Sub load_in_Roll_attendance_Details(ByRef attend_Name() As String, ByRef attend_active() As Integer, ByRef Roll_location() As Integer)
        Dim columns() As String = {"", "service1", "service2", "service3", "service4", "service5", "service6", "service7", "absent1", "absent2", "absent3", "absent4"}
        ReDim attend_Name(11)
        ReDim attend_active(11)
        ReDim Roll_location(11)
        OpenSV6("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & Val(pass2) & ";")
        If MaxRowSV6 < 0 Then Exit Sub
        For n As Integer = 1 To 11
            attend_Name(n) = CStr(ViewSV6(columns(n), 0) & "")
            attend_active(n) = If(Len(Trim(attend_Name(n))) > 0, -1, 0)
            Roll_location(n) = CInt(Val(ViewSV6("Location" & n, 0) & ""))
        Next
    End Sub
End Module
