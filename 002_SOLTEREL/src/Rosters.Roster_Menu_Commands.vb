' Part of the Rosters form that keeps the four people and team list boxes to a single selection
' and enables only the buttons that fit it, and that opens the roster's modal dialogs from menu
' and toolbar items. Before a dialog opens, handlers put the selected project and duty indexes or
' item values into the shared variables pass1, pass2, pass3, PassA and PassB. When the dialog
' closes, many handlers test whether pass1 is -1 and, if so, refresh the duty view or reload the
' roster dates. Flags here use -1 for on and 0 for off, and Clear_Roster_filters uses them to
' dispose any open filter forms. Two preferences are saved as the presence or absence of a marker
' file under local_settings.
Partial Public Class Rosters
    Inherits System.Windows.Forms.Form

#Region "listbox selects"

    Private Sub selected_people_SelectedIndexChanged(sender As Object, e As EventArgs) Handles selected_people.SelectedIndexChanged
        ' Nothing changes while adding_comment is -1, so the current button states stay as they
        ' are during comment entry.
        If adding_comment = -1 Then Exit Sub
        ' Clearing another list's selection raises this event with index -1; leaving here stops
        ' that clearing from resetting the buttons a second time.
        If selected_people.SelectedIndex = -1 Then Exit Sub

        ' Setting the other three lists to -1 leaves only one list with a selection; their own
        ' handlers fire but exit on their -1 check.
        available_people.SelectedIndex = -1
        available_teams.SelectedIndex = -1
        selected_Teams.SelectedIndex = -1

        ' A selected person can be removed or have stats shown, while every add action and team
        ' action is turned off.
        btn_add_people.Enabled = False
        btn_remove_people.Enabled = True
        btn_stats.Enabled = True

        auto_analysis.Enabled = False
        btn_add_team.Enabled = False
        btn_remove_team.Enabled = False

        If selected_people.SelectedIndex > -1 Then
            Dim dummy As Object

            ' Comment editing is allowed only when ListItemD returns 0 for this list when called
            ' with -1; any other value disables the button.
            dummy = CommonClass.ListItemD(selected_people, -1)
            If dummy = 0 Then
                Edit_Comments.Enabled = True
            Else
                Edit_Comments.Enabled = False
            End If
        Else
            Edit_Comments.Enabled = False
        End If
    End Sub

    Private Sub available_teams_DoubleClick(sender As Object, e As EventArgs) Handles available_teams.DoubleClick
        ' PerformClick sends the double-click through the add button's own Click handler, so both
        ' gestures run the same code.
        btn_add_team.PerformClick()
    End Sub

    Private Sub available_teams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles available_teams.SelectedIndexChanged
        ' This handler has no adding_comment guard, so selecting an available team changes the
        ' buttons even during comment entry.
        If available_teams.SelectedIndex = -1 Then Exit Sub

        available_people.SelectedIndex = -1
        selected_people.SelectedIndex = -1
        selected_Teams.SelectedIndex = -1

        btn_add_people.Enabled = False
        btn_remove_people.Enabled = False
        btn_stats.Enabled = False

        ' An available team can be added or analysed, but nothing can be removed.
        auto_analysis.Enabled = True
        btn_add_team.Enabled = True
        btn_remove_team.Enabled = False

        Edit_Comments.Enabled = False
    End Sub

    Private Sub selected_Teams_DoubleClick(sender As Object, e As EventArgs) Handles selected_Teams.DoubleClick
        btn_remove_team.PerformClick()
    End Sub

    Private Sub selected_Teams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles selected_Teams.SelectedIndexChanged
        ' This uses the same guards as the selected-people handler: no change during comment
        ' entry, and none when the event only reports a cleared selection.
        If adding_comment = -1 Then Exit Sub
        If selected_Teams.SelectedIndex = -1 Then Exit Sub

        available_people.SelectedIndex = -1
        selected_people.SelectedIndex = -1
        available_teams.SelectedIndex = -1

        btn_add_people.Enabled = False
        btn_remove_people.Enabled = False
        btn_stats.Enabled = False

        ' A selected team can be removed or analysed, and adding is disabled.
        auto_analysis.Enabled = True
        btn_add_team.Enabled = False
        btn_remove_team.Enabled = True

        Edit_Comments.Enabled = False
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Set_Absences.Click
        ' The absence dialog receives the selected date's description and the project and duty
        ' indexes through shared variables before it is shown modally.
        PassA = CommonClass.ListDesc(Select_date, -1)
        pass1 = Project.SelectedIndex
        pass2 = Select_duty.SelectedIndex
        Roster_Absence.ShowDialog()
    End Sub


    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Set_Associations.Click
        pass1 = Project.SelectedIndex
        pass2 = Select_duty.SelectedIndex
        Roster_Association.ShowDialog()
    End Sub

    Private Sub CopyDutiesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CopyDutiesToolStripMenuItem_Copy_Duties.Click
        pass1 = Project.SelectedIndex
        pass2 = Select_duty.SelectedIndex
        Roster_Copy_Duties.ShowDialog()
        ' pass1 starts as the project index, so the refresh runs if the dialog sets pass1 to -1,
        ' or if no project was selected and the dialog leaves it alone. For example, project index
        ' 2 gives no refresh unless the dialog changes pass1 to -1.
        If pass1 = -1 Then
            Call Select_duty_SelectedIndexChanged(sender, Dummy)
        End If
    End Sub

    Public Sub Clear_Roster_filters()
        ' The method does nothing unless a format filter is active. Each of the four filter forms
        ' is disposed only when its own flag is -1, and that flag is then set to 0, so a second
        ' call does not dispose the same form again.
        If Format_Filter_Active = -1 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None

            Format_Filter_Active = 0
            If Format_data_on = -1 Then
                Format_Filters_Data.Dispose()
                Format_data_on = 0
            End If
            If Format_more_on = -1 Then
                Format_Filters_More.Dispose()
                Format_more_on = 0
            End If
            If Format_filters_on = -1 Then
                Format_Filters.Dispose()
                Format_filters_on = 0
            End If
            If Format_tagging_on = -1 Then
                Format_Filters_Tagging.Dispose()
                Format_tagging_on = 0
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Add_Participants.Click
        ' Filters are cleared before the dialog, so it opens without roster filters, and again
        ' afterwards, so filters set during the dialog do not carry over to the roster.
        Clear_Roster_filters()

        pass1 = Project.SelectedIndex
        pass2 = Select_duty.SelectedIndex
        Roster_Add_Participants1.ShowDialog(Me)

        Clear_Roster_filters()
        If pass1 = -1 Then Call Select_duty_SelectedIndexChanged(sender, Dummy)
    End Sub

    Private Sub ToolStripButton_Filters_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Filters.Click
        Format_Filters.ShowDialog()
        ' The toolbar icon shows "active" if any one of the three filter flags is not 0.
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If
        If Format_Load_Now = -1 Then
            ' The flag is reset before the reprocess call, so one request from the dialog causes
            ' exactly one reprocess.
            Format_Load_Now = 0

            Call ToolStripButton_process_Click(sender, Dummy)
        End If
    End Sub

    Private Sub ToolStripMenuItem_Add_Teams_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Add_Teams.Click
        pass1 = Project.SelectedIndex
        pass2 = Select_duty.SelectedIndex
        Roster_Add_Teams.ShowDialog()
        If pass1 = -1 Then
            Call Select_duty_SelectedIndexChanged(sender, Dummy)
        End If
    End Sub

    Private Sub EditDutiesToolStripMenuItem_Edit_Duty_Click(sender As Object, e As EventArgs) Handles EditDutiesToolStripMenuItem_Edit_Duty.Click
        Clear_Roster_filters()

        If Project.Items.Count > -1 Then
            ' pass1 holds a one-based project position here: index 0 becomes 1, and no selection
            ' (-1) becomes 0.
            pass1 = Project.SelectedIndex + 1
        Else
            pass1 = 0
        End If

        Roster_Add_Participants2.ShowDialog(Me)

        Clear_Roster_filters()
        ' The duty view is refreshed only when the dialog sets pass1 to -1, because this handler
        ' never gives pass1 a value of -1 itself.
        If pass1 = -1 Then
            Call Select_duty_SelectedIndexChanged(sender, Dummy)
        End If
    End Sub

    Private Sub ToolStripMenuItem13_Rules_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13_Rules.Click
        Roster_Duty_Rules.ShowDialog()
    End Sub

    Private Sub BuildRosterDatesToolStripMenuItem_Build_Dates_Click(sender As Object, e As EventArgs) Handles BuildRosterDatesToolStripMenuItem_Build_Dates.Click

        ' pass2 tells Build Dates the state of Panel1: 0 when the panel is disabled, -1 when it is
        ' enabled.
        If Panel1.Enabled = False Then
            pass2 = 0
        Else
            pass2 = -1
        End If
        pass1 = Project.SelectedIndex
        Roster_Build_Dates.ShowDialog()
        ' After dates are built, the refresh reloads through the Load button handler rather than
        ' by reselecting the duty.
        If pass1 = -1 Then
            Call ToolStripButton_Load_Click_1(sender, Dummy)
        End If
    End Sub

    Private Sub ToolStripMenuItem_Auto_Build_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Auto_Build.Click
        pass1 = Project.SelectedIndex
        Roster_Auto_Build.ShowDialog()
        If pass1 = -1 Then
            Call Select_duty_SelectedIndexChanged(sender, Dummy)
        End If
    End Sub

    Private Sub ToolStripMenuItem_View_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_View.Click
        ' pass2 carries the value ComboItemD returns for Project with -1, not the selected index.
        pass2 = Common_Combobox.ComboItemD(Project, -1)

        Call CursorBusy()

        Clear_Roster_filters()
        Roster_View.ShowDialog()
        Clear_Roster_filters()

        ' A -1 in pass1 after the view closes refreshes the duty and sets
        ' Roster_PreFlight_needs_Resetting to -1.
        If pass1 = -1 Then
            Call Select_duty_SelectedIndexChanged(sender, Dummy)
            Roster_PreFlight_needs_Resetting = -1
        End If
    End Sub

    Private Sub ToolStripMenuItem_Send_SMS_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Send_SMS.Click
        ' The SMS, email and availability-request dialogs each sit between two calls to
        ' Clear_Roster_filters, the same pattern used for Add Participants.
        Clear_Roster_filters()

        SMS_Reminder.ShowDialog()

        Clear_Roster_filters()
    End Sub

    Private Sub ToolStripMenuItem_Send_Email_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Send_Email.Click
        Clear_Roster_filters()

        Email_Reminder.ShowDialog()

        Clear_Roster_filters()
    End Sub

    Private Sub EmailPersonalRosterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmailPersonalRosterToolStripMenuItem.Click
        Clear_Roster_filters()

        Email_Roster.ShowDialog()

        Clear_Roster_filters()
    End Sub

    Private Sub ToolStripButton_format_Click(sender As Object, e As EventArgs) Handles ToolStripButton_format.Click
        ' Format_Page opens with Format_Window_Mode set to 4, and Format_Load_Now is then handled
        ' the same way as in the filters button handler.
        Format_Window_Mode = 4
        Format_Page.ShowDialog()

        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            ToolStripButton_process_Click(sender, Dummy)
        End If
    End Sub

    Private Sub DutyPropertiesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DutyPropertiesToolStripMenuItem.Click
        ' pass1 is set to 0 before the properties dialog opens.
        pass1 = 0
        Roster_Duty_Properties.ShowDialog()
    End Sub

    Private Sub ToolStripButton_history_Click(sender As Object, e As EventArgs) Handles ToolStripButton_history.Click
        Call CursorBusy()
        Roster_History.ShowDialog()
    End Sub

    Private Sub individual_surnames_CheckedChanged(sender As Object, e As EventArgs) Handles individual_surnames.CheckedChanged
        ' Roster_surnames follows the checkbox on every change, including during form load. The
        ' settings file is only written once loaded is not 0, so the values set at startup are not
        ' saved back.
        If individual_surnames.Checked = True Then
            Roster_surnames = -1
        Else
            Roster_surnames = 0
        End If
        If loaded = 0 Then Exit Sub

        Try
            ' The file marks that individual surnames are off. Unchecking writes the current time
            ' into it, and checking deletes it; only whether the file exists matters, not what it
            ' contains.
            If individual_surnames.Checked = False Then
                Dim sw As New IO.StreamWriter(Local_Path & "local_settings\Roster_Enable_Individual.dat")
                sw.Write(Now)
                sw.Close()
                sw.Dispose()
            Else
                If IO.File.Exists(Local_Path & "local_settings\Roster_Enable_Individual.dat") = True Then
                    IO.File.Delete(Local_Path & "local_settings\Roster_Enable_Individual.dat")
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btn_Date_Analysis_Click(sender As Object, e As EventArgs) Handles btn_Date_Analysis.Click
        ' Nothing happens without a selected date. pass1 is 1, PassB holds the date description
        ' and pass3 the item value of the selected project.
        If Select_date.SelectedIndex > -1 Then
            pass1 = 1
            PassB = CommonClass.ListDesc(Select_date, -1)
            pass3 = Common_Combobox.ComboItemD(Project, Project.SelectedIndex)
            Dashboard_Roster_Day.ShowDialog()
        End If
    End Sub

    Private Sub btn_Date_Analysis_DoubleClick(sender As Object, e As EventArgs) Handles btn_Date_Analysis.DoubleClick

    End Sub

    Private Sub EmailToRequestRosterAvailabilityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EmailToRequestRosterAvailabilityToolStripMenuItem.Click
        Clear_Roster_filters()
        Email_Duty_Participants.ShowDialog()
        Clear_Roster_filters()
    End Sub

    Private Sub Date_Order1_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Order1.CheckedChanged
        ' This runs on any change to Checked, in either direction. When Roster_Date_Direction.dat
        ' is missing, the date order is the one chosen by Date_Order1, and the dates are reloaded.
        If loaded = 0 Then Exit Sub

        Try
            If IO.File.Exists(Local_Path & "local_settings\Roster_Date_Direction.dat") = True Then
                IO.File.Delete(Local_Path & "local_settings\Roster_Date_Direction.dat")
            End If
        Catch ex As Exception
        End Try
        Call Load_Roster_Dates()
    End Sub

    Private Sub Date_Order2_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Order2.CheckedChanged
        ' Writing Roster_Date_Direction.dat records the order chosen by Date_Order2. Write errors
        ' are ignored, so the reload still runs even if the file was not saved.
        If loaded = 0 Then Exit Sub

        Try
            Dim sw As New IO.StreamWriter(Local_Path & "local_settings\Roster_Date_Direction.dat")
            sw.Write(Now)
            sw.Close()
            sw.Dispose()
        Catch ex As Exception
        End Try
        Call Load_Roster_Dates()
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1_Clear_Single_Absence.Click
        Roster_Clean_up_Absence.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem3_Clear_Roster_Duties_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3_Clear_Roster_Duties.Click
        ' pass1 gets the project index, and a value of -1 after the dialog refreshes the duty
        ' view.
        pass1 = Project.SelectedIndex
        Roster_Clearance.ShowDialog()
        If pass1 = -1 Then
            Call Select_duty_SelectedIndexChanged(sender, Dummy)
        End If
    End Sub


    Private Sub ToolStripMenuItem2_Remove_Dates_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2_Remove_Dates.Click
        ' pass1 carries the project's item value and pass2 its index. A -1 in pass1 after deletion
        ' reloads the roster and sets the preflight reset flag.
        pass1 = Common_Combobox.ComboItemD(Project, -1)
        pass2 = Project.SelectedIndex
        Roster_Delete_Dates.ShowDialog()
        If pass1 = -1 Then
            Call ToolStripButton_Load_Click_1(sender, Dummy)
            Roster_PreFlight_needs_Resetting = -1
        End If
    End Sub

    Private Sub RemoveDatesToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' The steps are the same as in ToolStripMenuItem2_Remove_Dates_Click.
        pass1 = Common_Combobox.ComboItemD(Project, -1)
        pass2 = Project.SelectedIndex
        Roster_Delete_Dates.ShowDialog()
        If pass1 = -1 Then
            Call ToolStripButton_Load_Click_1(sender, Dummy)
            Roster_PreFlight_needs_Resetting = -1
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Call Venue_Booking_Activate()
    End Sub

    Private Sub ToolStripMenuItem6_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Both Tutor_Location entries are set before ToolBox_Help is called with the form's Tag.
        Tutor_Location(0) = 8
        Tutor_Location(1) = 0

        Call ToolBox_Help(Me.Tag, 7)
    End Sub

    Private Sub Edit_Comments_Click(sender As Object, e As EventArgs) Handles Edit_Comments.Click
        ' passover is a local that is passed in with the date, duty and comment state together
        ' with the remove button and people list. Its value is not read after the call.
        Dim passover As Integer

        Call Update_Comments(Date_Id, adding_comment, Duty_Id, delete_Comment, btn_remove_people, selected_people, passover)
    End Sub

#End Region


End Class
