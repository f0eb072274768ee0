''' <summary>
''' Reads the Duty checked list on the form held in Access_Form_PreFlight_Involment, which must be
''' assigned before any function here is called. The count function returns the last valid index,
''' not the number of items. The selected function returns -1 for a checked item and 0 for an
''' unchecked one. Item data and descriptions come from CommonClass helpers.
''' </summary>
Module Involvment_Not_Module
    Friend Access_Form_PreFlight_Involment As Pre_Flight_Roster_Involvment
    Function PreFlight_Involvment_duty_Count() As Integer
        PreFlight_Involvment_duty_Count = Access_Form_PreFlight_Involment.Duty.Items.Count - 1
    End Function

    Function PreFlight_Involvment_duty_Selected(ByVal x As Integer) As Integer
        If Access_Form_PreFlight_Involment.Duty.GetItemChecked(x) Then
            PreFlight_Involvment_duty_Selected = -1
        Else
            PreFlight_Involvment_duty_Selected = 0
        End If
    End Function

    Function PreFlight_Involvment_duty_Item_Data(ByVal x As Integer) As Integer
        PreFlight_Involvment_duty_Item_Data = CommonClass.ListItemD(Access_Form_PreFlight_Involment.Duty, x)
    End Function

    Public Function PreFlight_Involvment_duty_In_Play(ByVal x As Integer) As String
        PreFlight_Involvment_duty_In_Play = CommonClass.ListDesc(Access_Form_PreFlight_Involment.Duty, x)
    End Function
End Module
