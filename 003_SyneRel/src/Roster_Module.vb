''' <summary>
''' Turns a date string whose year, month and day are separated by '#' into a Date.
''' </summary>
Module Roster_Module
    Function Roster_Fix_Date(Get_Date_Start As String) As Date
        New_Data2 = Get_Date_Start.Split("#")
        Return New Date(Val(New_Data2(0)), Val(New_Data2(1)), Val(New_Data2(2)))
    End Function
End Module
