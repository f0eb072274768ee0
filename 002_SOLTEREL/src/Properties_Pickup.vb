''' <summary>
''' For a pickup adult, while Cloud_Active is True, passes Create_Cloud_People_Record code 15
''' (online) or 16 (offline), then "☺", then the id.
''' </summary>
Module Properties_Pickup
    Public Sub Delete_Cloud_Online_Pickup(ByVal adult_id As Integer)
        If Cloud_Active = True Then Create_Cloud_People_Record("15" + "☺" + CStr(adult_id))
    End Sub
    Public Sub Delete_Cloud_Offline_Pickup(ByVal Adult_id As Integer)
        If Cloud_Active = True Then Create_Cloud_People_Record("16" + "☺" + CStr(Adult_id))
    End Sub
End Module
