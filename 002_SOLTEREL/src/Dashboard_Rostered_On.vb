''' <summary>
''' Lists, newest first, each date one person was rostered on for a given roster project and duty.
''' Load styles the grid and titles it from PassB; Shown then queries through OpenSV using pass1,
''' pass2, pass3 and the condition text in PassA, and reads each row back by index through ViewSV.
''' </summary>
Public Class Dashboard_Rostered_On
    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub

    Private Sub Dashboard_Rostered_On_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Dashboard_Rostered_On_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Common_Scaling.Change_To_Arial_10_Font(attend)
        Display_Field_A.Text = "Specific Event \ Duty Rostered on for " + PassB
        ' Column order is date, project, duty, matching the Rows.Add call in Shown.
        attend.Columns(0).DefaultCellStyle.BackColor = Color.LightYellow
        attend.Columns(1).DefaultCellStyle.BackColor = Color.LightCyan
        attend.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
        ' Header visual styles must be off or the header BackColor is ignored.
        attend.EnableHeadersVisualStyles = False
        attend.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
    End Sub

    Private Sub Dashboard_Rostered_On_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Dim temp As String
        Dim temp2 As String
        Try
            OpenSV("SELECT * FROM [qry_roster_participation_sub] WHERE [roster_Project_id] = " + CStr(pass3) + " AND [Duty_Id] =" + CStr(pass2) + " AND " +
                    PassA + " AND [person_id]=" + CStr(pass1) + " ORDER BY Date1 DESC;")
            ' MaxRowSV is the last row index, so -1 means no rows.
            If MaxRowSV > -1 Then
                For i = 0 To MaxRowSV
                    temp = Common_Dates.Date_Short_Time(CStr(ViewSV("date1", i)))
                    temp2 = Roster_Module.Duty_Fix(CStr(ViewSV("duty", i)))
                    attend.Rows.Add(temp, ViewSV("roster_project", i), temp2)
                Next
            End If
            ' Clears the grid's automatic selection of the first row.
            If attend.CurrentRow IsNot Nothing AndAlso attend.CurrentRow.Index > -1 Then attend.Rows(attend.CurrentRow.Index).Selected = False

        Catch ex As Exception
            temp = ""
            ' Rows added before a failure stay in the grid.
            Error_Control.err("Dashboard Roster_ON Load", ex, temp, 0)
        End Try
    End Sub

    Private Sub Display_Field_A_Click(sender As Object, e As EventArgs) Handles Display_Field_A.Click

    End Sub

    Private Sub attend_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles attend.CellContentClick

    End Sub
End Class
