Imports GrapeCity.ActiveReports.SectionReportModel
''' <summary>
''' Group report with its leader and members' details (106): the group members report (Group_All_Details_with_Personal_Details2:
''' each group of the selection from qry_group_list, its members from qry_group_all through Team_Members_With_Personal_Sub2)
''' under the number the launcher gives it, with the group's leader, assistant leader and host and their phones, as the
''' Groups tab's group details window saves them (tbl_group_details), below the group's name.
''' </summary>
Public Class Group_with_Leader1
    Inherits Group_All_Details_with_Personal_Details2

    Private ReadOnly Leader_Details As New TextBox With {.Name = "Leader_Details", .Top = 0.6!, .Width = 10.7!, .Height = 0.2!, .Text = ""}

    Public Sub New()
        MyBase.New()
        Sections("PageHeader1").Controls.Add(Leader_Details)
        AddHandler Sections("PageHeader1").BeforePrint, AddressOf Leader_Details_BeforePrint
    End Sub

    ''' <summary>Once the page's Details have put its group's name in Group_Active: that group's details row.</summary>
    Private Sub Leader_Details_BeforePrint(sender As Object, e As EventArgs)
        Dim command As New OleDb.OleDbCommand("SELECT d.* FROM [tbl_group_details] AS d INNER JOIN [qry_group_list] AS g ON d.[Group_Id] = g.[group_id] WHERE g.[group1]=?;", adoconnection)
        command.Parameters.AddWithValue("@group1", CType(Sections("PageHeader1").Controls("Group_Active"), TextBox).Text)
        Dim rows As New DataTable
        If Wifi_Active = True Then Open_Family_Database()
        Using adapter As New OleDb.OleDbDataAdapter(command)
            adapter.Fill(rows)
        End Using
        If Wifi_Active = True Then Close_Family_Database()
        Leader_Details.Text = ""
        For Each row As DataRow In rows.Rows
            Leader_Details.Text = "Leader: " & Vrow(row("leader")) & " " & Vrow(row("leader_phone")) & "   Assistant Leader: " & Vrow(row("assistant_leader")) & " " &
                Vrow(row("assistant_leader_phone")) & "   Host: " & Vrow(row("host")) & " " & Vrow(row("host_phone"))
        Next
    End Sub
End Class
