''' <summary>
''' Picks the criteria whose members Group_Load gathers for Group_To_Group: statuses, groups, active and
''' potential ministries, medical, relationship, individual dates, additional fields and the SMS and email
''' lists. Load sets pass1 to -1 and closes; Cancel sets it to 0. The ticks stay while the form lives, so a
''' reload starts from the last choice.
''' </summary>
Public Class Group_Selection
    Inherits System.Windows.Forms.Form

    Friend WithEvents Status As New CheckedListBox
    Friend WithEvents in_group As New CheckedListBox
    Friend WithEvents Ministry_active As New CheckedListBox
    Friend WithEvents ministry_potential As New CheckedListBox
    Friend WithEvents medical As New CheckedListBox
    Friend WithEvents Relationship As New CheckedListBox
    Friend WithEvents in_date As New CheckedListBox
    Friend WithEvents Flexi As New CheckedListBox
    Friend WithEvents Sms_list As New CheckedListBox
    Friend WithEvents Email_List As New CheckedListBox
    Friend WithEvents btn_Load As New Button With {.Text = "&Load", .Width = 90}
    Friend WithEvents btn_Cancel As New Button With {.Text = "&Cancel", .Width = 90}

    Private loaded As Integer

    Public Sub New()
        Text = "Select Groups"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(5 * 190 + 20, 2 * 190 + 60)
        Dim lists() As CheckedListBox = {Status, in_group, Ministry_active, ministry_potential, medical, Relationship, in_date, Flexi, Sms_list, Email_List}
        Dim titles() As String = {"Status", "Individual Groups", "Active Ministries", "Potential Ministries", "Medical", "Relationships", "Individual Dates", "Additional Fields", "SMS Lists", "Email Lists"}
        For i As Integer = 0 To lists.Length - 1
            Dim x As Integer = 10 + (i Mod 5) * 190, y As Integer = 10 + (i \ 5) * 190
            Controls.Add(New Label With {.Text = titles(i), .Location = New Point(x, y), .AutoSize = True})
            lists(i).CheckOnClick = True
            lists(i).SetBounds(x, y + 18, 180, 160)
            Controls.Add(lists(i))
        Next
        btn_Load.Location = New Point(ClientSize.Width - 200, ClientSize.Height - 35)
        btn_Cancel.Location = New Point(ClientSize.Width - 100, ClientSize.Height - 35)
        Controls.AddRange({btn_Load, btn_Cancel})
        AcceptButton = btn_Load
        CancelButton = btn_Cancel
    End Sub

    Private Sub Group_Selection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If loaded <> 0 Then Exit Sub
        loaded = -1
        Open_Family_DB.Open_Family_Setups()
        Open_Family_DB.load_in_editor_setups(0, Status, "status", "status_id")
        Open_Family_DB.load_in_editor_setups(1, in_group, "group1", "group_id")
        Open_Family_DB.load_in_editor_setups(2, Ministry_active, "ministry", "ministry_id")
        Open_Family_DB.load_in_editor_setups(2, ministry_potential, "ministry", "ministry_id")
        Open_Family_DB.load_in_editor_setups(3, medical, "medical", "medical_id")
        Open_Family_DB.load_in_editor_setups(4, Relationship, "relationship", "relationship_id")
        Open_Family_DB.load_in_editor_setups(5, in_date, "date_description", "in_date_id")
        Open_Family_DB.load_in_editor_setups(6, Flexi, "flexi", "flexi_id")
        Open_Family_DB.load_in_editor_setups(7, Sms_list, "list_name", "list_id")
        Open_Family_DB.load_in_editor_setups(8, Email_List, "list_name", "list_id")
    End Sub

    Private Sub btn_Load_Click(sender As Object, e As EventArgs) Handles btn_Load.Click
        pass1 = -1
        Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = 0
        Close()
    End Sub
End Class
