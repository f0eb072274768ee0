''' <summary>
''' Condition statistics (140): of the report's selection (Master_Table), the families by their condition
''' (active, privacy, prospect, archive) and the people by their flags (active, privacy, prospect, archive,
''' contact, deceased), with counts and shares, as the dashboard's condition analysis counts them.
''' </summary>
Public Class Analysis_Condition_Stats
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {20, 21})
    End Sub

    Protected Overrides Sub Open_Tables()
        MyBase.Open_Tables()
        Dim families(3) As Integer, family_total As Integer, last_family As Integer = -1
        Dim flags = {"active", "Privacy", "Prospect", "Archive", "Contact", "Decease"}
        Dim people(5) As Integer, people_total As Integer
        For Each master As DataRow In Master_Table.Rows
            Dim family_id As Integer = master.Item(2)
            If family_id <> last_family Then
                last_family = family_id
                family_total += 1
                For Each row As DataRow In Family_Table_Data("A", "Surname_id=" & family_id)
                    Dim condition As Integer = Val(Mrow(row, "Condition"))
                    If condition >= 0 AndAlso condition <= 3 Then families(condition) += 1
                Next
            End If
            people_total += 1
            For Each row As DataRow In Family_Table_Data("B", "person_id=" & master.Item(3))
                For i = 0 To flags.Length - 1
                    If Val(Mrow(row, flags(i))) = 1 Then people(i) += 1
                Next
            Next
        Next
        Stat_Rows = New List(Of String())
        Dim family_names = {"Active", "Privacy", "Prospect", "Archive"}
        For i = 0 To 3
            Add_Stat("Families " & family_names(i), families(i), family_total)
        Next
        Dim people_names = {"Active", "Privacy", "Prospect", "Archive", "Contact", "Deceased"}
        For i = 0 To 5
            Add_Stat("People " & people_names(i), people(i), people_total)
        Next
    End Sub
End Class
