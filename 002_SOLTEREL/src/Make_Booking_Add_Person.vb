''' <summary>
''' Picks the contact person of a booking: the family person chooser of the registry, with its
''' returns (pass3 = -1 when cancelled, else pass1 the person id). Nothing is preselected, as the
''' booking forms use pass4 and pass5 for other things.
''' </summary>
Public Class Make_Booking_Add_Person
    Inherits Registry_Family_Add

    Protected Overrides ReadOnly Property Preselect As Boolean
        Get
            Return False
        End Get
    End Property
End Class
