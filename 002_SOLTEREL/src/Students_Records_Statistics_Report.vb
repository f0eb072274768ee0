''' <summary>
''' Student attendance statistics, display 1 (1578): a student a row from the class selection (Master_Table),
''' how many of the chosen sign-in dates (tbl_Sign_Date where PassB) the student signed in on, on-line or
''' off-line (Tbl_Sign_Online and Tbl_Sign_Offline, a sign-in after 2000 counting, as Class_Statisitics_Report
''' counts a class's attendance), and the share of those dates. Display 2 adds the average sign-in and
''' sign-out times.
''' </summary>
Public Class Students_Records_Statistics_Report
    Inherits People_List_Report

    Protected Show_Times As Boolean

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
        Adds_To_Send_List = False
    End Sub

    Protected Overrides Sub Open_Tables()
        Setup_Report_Data_Tables()
        OpenSV2("SELECT * FROM [tbl_Sign_Date] Where " & PassB)
        OpenSV3("Tbl_Sign_Online")
        OpenSV4("Tbl_Sign_Offline")
        Report_Name.Text = "Student Attendance Statistics " & PassD & " (" & (MaxRowSV2 + 1) & " dates)"
    End Sub

    Protected Overrides Function Next_Row() As Boolean
        pos += 1
        If pos > Master_Table.Rows.Count - 1 Then Return False
        Dim student As DataRow = Master_Table.Rows(pos)
        surname.Text = student.Item("Surname")
        Adult_name.Text = student.Item("Name")
        children_Name.Text = ""
        Dim days As Integer, ins As New List(Of Double), outs As New List(Of Double)
        For d = 0 To MaxRowSV2
            Dim present As Boolean = False
            Dim filter As String = "Sign_Date_id=" & Str(ViewSV2("Sign_date_id", d)) & " And Student_ID=" & Str(Val(student.Item("Student_Id")))
            For Each sign As DataRow In Dtset_S_V3.Tables(0).Select(filter).Concat(Dtset_S_V4.Tables(0).Select(filter))
                Dim sign_in As Date = Mrow(sign, "Sign_In")
                If sign_in.Year <= 2000 Then Continue For
                present = True
                ins.Add(sign_in.TimeOfDay.TotalMinutes)
                Dim sign_out As Date = Mrow(sign, "Sign_Out")
                If sign_out.Year > 2000 Then outs.Add(sign_out.TimeOfDay.TotalMinutes)
            Next
            If present Then days += 1
        Next
        Dim line As String = "Attended " & days & " of " & (MaxRowSV2 + 1) & " (" & Percentage_Calc(days, MaxRowSV2 + 1) & "%)"
        If Show_Times Then
            If ins.Count > 0 Then line &= "    Average sign in " & TimeSpan.FromMinutes(Math.Round(ins.Average())).ToString("hh\:mm")
            If outs.Count > 0 Then line &= "    Average sign out " & TimeSpan.FromMinutes(Math.Round(outs.Average())).ToString("hh\:mm")
        End If
        Details.Text = line
        Return True
    End Function
End Class
