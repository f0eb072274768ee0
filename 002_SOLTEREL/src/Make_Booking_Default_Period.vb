''' <summary>
''' The list of usual booking lengths (Tbl_Venue_Default_Period), kept and chosen as in
''' Make_Booking_Default_Time: pass1 = -1 and PassA the period text when one is chosen.
''' </summary>
Public Class Make_Booking_Default_Period
    Inherits Make_Booking_Default_Time

    Protected Overrides ReadOnly Property Table_Name As String
        Get
            Return "Tbl_Venue_Default_Period"
        End Get
    End Property
    Protected Overrides ReadOnly Property Column_Name As String
        Get
            Return "Period_List"
        End Get
    End Property
End Class
