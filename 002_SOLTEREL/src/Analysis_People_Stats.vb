''' <summary>
''' People statistics (139): of the report's selection (Master_Table), the families and people, the adults
''' (positions 1 and 2, as the name lists place them) and children, and who has a birth date, with counts and
''' shares and the average age of those whose birth year is known (as at PassB, as Birthday_sub works ages).
''' </summary>
Public Class Analysis_People_Stats
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {3})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Dim families As Integer, last_family As Integer = -1
        Dim people, adults, dated, aged, age_total As Integer
        For Each master As DataRow In Master_Table.Rows
            If master.Item(2) <> last_family Then
                last_family = master.Item(2)
                families += 1
            End If
            people += 1
            If Val(master.Item(4)) < 3 Then adults += 1
            Dim bday As String = ""
            Retrieve_Birthdate(master.Item(3), Val(master.Item(4)), bday)
            If Len(bday) > 0 Then
                dated += 1
                If Right(bday, 4) <> "XXXX" AndAlso IsDate(PassB) Then
                    aged += 1
                    age_total += Workout_Age(bday, CDate(PassB))
                End If
            End If
        Next
        Stat_Rows = New List(Of String())
        Stat_Rows.Add(New String() {"Families", CStr(families), ""})
        Add_Stat("People", people, people)
        Add_Stat("Adults", adults, people)
        Add_Stat("Children", people - adults, people)
        Add_Stat("With a birth date", dated, people)
        Add_Stat("Without a birth date", people - dated, people)
        If aged > 0 Then Stat_Rows.Add(New String() {"Average age", CStr(Math.Round(age_total / aged, 1)), ""})
    End Sub
End Class
