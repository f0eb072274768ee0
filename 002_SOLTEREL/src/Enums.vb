''' <summary>
''' The enumerations that the report code names. Their values are the numbers that the other
''' reports test for the same settings: Class_Room_Tagging_filter 1 student, 2 adult, 3 teacher;
''' a record's Mode 1 a pickup of the family structure (tables D and P), any other an individual
''' one (table I); Sign_Class_Filter_Type 0 a class filter; SubReports the index of a custom
''' report's sub report in its Subs_ arrays, as Custom_Report_Builder numbers them (11 family groups).
''' </summary>
Public Module Enums

    Public Enum Class_Room_Tagging_Filter_Types
        Students = 1
        Adults = 2
        Teachers = 3
    End Enum

    Public Enum State
        Pickup = 1
    End Enum

    Public Enum Class_Student_Filter
        Class_Filter = 0
    End Enum

    Public Enum SubReports
        Family_Group = 11
    End Enum

End Module
