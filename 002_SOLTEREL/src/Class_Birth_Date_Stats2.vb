''' <summary>
''' Student birth date analysis on the 0 to 21 scale (1611, the birth date dialog's second age scale): of the
''' class selection (Master_Table: people by Person_Id from table C, students by Student_Id from table B, as
''' Class_Birth_Date_Stats1 reads them), how many are each age from 0 to 20 and 21 or over on the date the
''' dialog gave (PassB), with shares of those with a known birth date, and how many have none or no year.
''' </summary>
Public Class Class_Birth_Date_Stats2
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
        Adds_To_Send_List = False
    End Sub

    Protected Overrides Sub Open_Tables()
        Table_Switch(1) = -1
        Table_Switch(2) = -1
        Setup_Class_Report_Data_Tables()
        Dim as_at As Date = CDate(PassB)
        Dim ages(21) As Integer, no_date As Integer, no_year As Integer
        For Each master As DataRow In Master_Table.Rows
            Dim rows() As DataRow
            If CInt(master.Item("Mode")) = 1 Then
                rows = DtsetMV0.Tables("C").Select("person_id=" & Str(master.Item("Person_Id")))
            Else
                rows = DtsetMV0.Tables("B").Select("Student_id=" & Str(master.Item("Student_Id")))
            End If
            Dim birth As String = If(rows.Length > 0, Date_Short_Time(Mrow(rows(0), "birthdate")), "")
            If Len(birth) = 0 Then
                no_date += 1
            ElseIf InStr(birth, "1800") > 0 Then
                no_year += 1
            Else
                ages(Math.Max(0, Math.Min(21, Workout_Age(birth, as_at)))) += 1
            End If
        Next
        Dim dated As Integer = Master_Table.Rows.Count - no_date
        Stat_Rows = New List(Of String())
        For age = 0 To 21
            Add_Stat(If(age = 21, "21 +", CStr(age)), ages(age), dated)
        Next
        Add_Stat("Year unknown", no_year, dated)
        Stat_Rows.Add(New String() {"No birth date", CStr(no_date), ""})
    End Sub
End Class
