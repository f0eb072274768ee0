''' <summary>
''' A modal options dialog for building an emailed roster, working on shared roster flags where -1
''' means on and 0 means off. Load copies those flags into the radio buttons, checkboxes and button
''' icons. Cancel and Process copy most control states back into the flags. Cancel sets pass1 to -1,
''' while Process leaves it at the 0 set on Load and closes only when the duties and dates selected
''' on Email_Roster fit the chosen layout. The setup, team, contact and title buttons open
''' sub-dialogs and then refresh their icons from the flags those dialogs leave behind.
''' </summary>
Public Class Email_Roster_Options
    '// IDENTIFICATION  : Pre Roster Create Options
    Dim loaded As Integer
    Private Sub Email_Roster_Options_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Email_Roster_Options_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form's Tag is used as the help key, so it must be set for F1-style help to find this
        ' form's topic.
        Dim KeyString As String = Me.Tag
        Help_Setup.LoadHelpKey(e, KeyString)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        ' The two scaling helpers bracket InitializeComponent, one called before it and one after,
        ' so the designer's controls exist by the time the second runs.
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Email_Roster_Options_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        'Loads help for this form
        Help_Setup.LoadHelp(Me)

        ' Marks the dialog as not cancelled, and Process leaves it that way; only Cancel changes
        ' it to -1.
        pass1 = 0 'Finished

        ' When pass2 is -1 the add-church option is hidden, though its checked state below is
        ' still loaded and saved.
        If pass2 = -1 Then
            Add_church.Visible = False
        Else
            Add_church.Visible = True
        End If

        ' 0 selects Design1 and any other value selects Design2, which Process maps back to 0 or
        ' -1 respectively.
        If Roster_Design_Duty_Top = 0 Then
            Design1.Checked = True
        Else
            Design2.Checked = True
        End If

        If Roster_Contact_Active = 0 Then
            Btn_Contact.Image = My.Resources.Contact_Phone
        Else
            Btn_Contact.Image = My.Resources.Contact_Phone_Active
        End If


        ' sets the setup button icon to active if set
        If Roster_Setup_Active = -1 Then
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_Active
        Else
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_None
        End If


        ' sets the setup button icon to active if set
        If Roster_Team_Active = -1 Then
            Btn_Team_Setup.Image = My.Resources.Team_Setup_Active
        Else
            Btn_Team_Setup.Image = My.Resources.Team_Setup_None
        End If

        ' sets users last choice for displaying on the screen
        If Roster_Personal_Show_All_Duties = -1 Then
            All_Duties.Checked = True
        Else
            Only_Duties.Checked = True
        End If

        ' Normalises the flag so any value other than -1 becomes 0, and sets the tagged checkbox to match.
        If Roster_Filter_active = -1 Then
            Roster_Filter_active = -1
            Display_Tagged.Checked = True
        Else
            Roster_Filter_active = 0
            Display_Tagged.Checked = False
        End If

        If Roster_Personal_Show_All_Events = -1 Then
            All_events.Checked = True
        Else
            All_events.Checked = False
        End If

        ' Trim makes a whitespace-only title count as empty, so it shows the inactive icon.
        If Len(Trim(Report_title)) > 0 Then
            btn_title.Image = My.Resources.Email_Title_Active
        Else
            btn_title.Image = My.Resources.Email_Title_none
        End If

        ' Any nonzero value ticks the box, and on exit it is written back as -1.
        If Roster_Email_Add_church_roster = 0 Then
            Add_church.Checked = False
        Else
            Add_church.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Saves the duties, tagged, events and church choices but not the design choice here; a design
    ''' change made after Shown has already been stored by the CheckedChanged handlers.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        '// Sets filters for exit
        If All_Duties.Checked = True Then
            Roster_Personal_Show_All_Duties = -1
        Else
            Roster_Personal_Show_All_Duties = 0
        End If

        If Display_Tagged.Checked = True Then
            Roster_Filter_active = -1
        Else
            Roster_Filter_active = 0

        End If
        If All_events.Checked = True Then
            Roster_Personal_Show_All_Events = -1
        Else
            Roster_Personal_Show_All_Events = 0
        End If

        If Add_church.Checked = True Then
            Roster_Email_Add_church_roster = -1
        Else
            Roster_Email_Add_church_roster = 0
        End If

        pass1 = -1 'Complete

        Me.Close()

    End Sub

    Private Sub btn_Help_Click(sender As System.Object, e As System.EventArgs) Handles btn_Help.Click

        'Loads help for this item
        Help_Setup.LoadHelpButton(Me.Tag)

    End Sub

    Private Sub btn_Roster_Setup_Click(sender As System.Object, e As System.EventArgs) Handles btn_Roster_Setup.Click

        ' Cleared before the dialog opens so the icon afterwards shows only whether that dialog
        ' set the flag again.
        Roster_Setup_Active = 0
        Pre_Flight_Roster_Setup.ShowDialog()

        ' sets the setup buttton icon to active if set
        If Roster_Setup_Active = 0 Then
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_None
        Else
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_Active
        End If

    End Sub

    ''' <summary>
    ''' The flags are written before validation, so a failed check below still keeps the user's
    ''' choices while the form stays open.
    ''' </summary>
    Private Sub btn_Process_Click(sender As System.Object, e As System.EventArgs) Handles btn_Process.Click

        '// Sets filters for exit
        If All_Duties.Checked = True Then
            Roster_Personal_Show_All_Duties = -1
        Else
            Roster_Personal_Show_All_Duties = 0
        End If

        If Display_Tagged.Checked = True Then
            Roster_Filter_active = -1
        Else
            Roster_Filter_active = 0

        End If
        If All_events.Checked = True Then
            Roster_Personal_Show_All_Events = -1
        Else
            Roster_Personal_Show_All_Events = 0
        End If

        If Design1.Checked = True Then
            Roster_Design_Duty_Top = 0
        Else
            Roster_Design_Duty_Top = -1
        End If

        If Add_church.Checked = True Then
            Roster_Email_Add_church_roster = -1
        Else
            Roster_Email_Add_church_roster = 0
        End If

        'checks that the number of duties selected can be displayed on the screen or not

        Dim startingIndex As Integer
        Dim endingIndex As Integer
        Dim Dates_Selected As Integer
        ' If reading either selection throws, Dates_Selected stays 0 and every date-range check
        ' below passes.
        Try
            startingIndex = Email_Roster.start.SelectedIndex  'User Start Date
            endingIndex = Email_Roster.Finish.SelectedIndex ' User End Date

            'makes sure that the starting and ending date is the right way around
            If startingIndex > endingIndex Then
                ' Puts the lower index first. For example start 10 and finish 4 become 4 and 10,
                ' giving 10 - 4 + 1 = 7 dates.
                Swap_Number(startingIndex, endingIndex)
            End If

            Dates_Selected = endingIndex - startingIndex + 1 'the number of dates that are to be used

        Catch ex As Exception

        End Try

        ' Design1 puts duties across the top, allowing at most 30 duties and 300 dates. Design2
        ' swaps the limits to 300 duties and 30 dates. For example, 45 checked duties are rejected
        ' under Design1 but accepted under Design2.
        If Design1.Checked = True Then


            ' Checks Duties

            If Email_Roster.Duty.CheckedItems.Count > 30 Then
                MsgBox("Only a maximum of 30 duties is available to be displayed across the top of the report, please deselect some duties.", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            ' Checks Length of dates selected

            If Dates_Selected > 300 Then
                MsgBox("The Roster can only display up to 300 dates at a time with dates running down the side of the report, please reduce the date range for creating this roster.", MsgBoxStyle.Information, pc)
                Exit Sub
            End If

        Else

            ' Checks Duties

            If Email_Roster.Duty.CheckedItems.Count > 300 Then
                MsgBox("Only a maximum of 300 duties is available to be displayed with duties running down the side of the report, please deselect some duties.", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            ' Checks Length of dates selected

            If Dates_Selected > 30 Then
                MsgBox("The Roster can only display up to 30 dates running across the top of the report, please reduce the date range for creating this roster.", MsgBoxStyle.Information, pc)
                Exit Sub
            End If

        End If
        ' Reached only when both limits for the chosen layout are satisfied.
        Me.Close()

    End Sub

    Private Sub Btn_Team_Setup_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Team_Setup.Click

        ' Reset before the team dialog so a still-zero flag afterwards shows the inactive icon.
        Roster_Team_Active = 0
        Pre_Flight_Roster_Team_Setup.ShowDialog()

        ' sets the setup buttton icon to active if set
        If Roster_Team_Active = 0 Then
            Btn_Team_Setup.Image = My.Resources.Team_Setup_None
        Else
            Btn_Team_Setup.Image = My.Resources.Team_Setup_Active
        End If

    End Sub

    Private Sub btn_title_Click(sender As System.Object, e As System.EventArgs) Handles btn_title.Click

        'Attributes
        Email_Title.ShowDialog()

        ' Re-reads the title after the dialog so the icon reflects whether a non-blank title now
        ' exists.
        If Len(Trim(Report_title)) > 0 Then
            btn_title.Image = My.Resources.Email_Title_Active
        Else
            btn_title.Image = My.Resources.Email_Title_none
        End If

    End Sub

    Private Sub Btn_Contact_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Contact.Click

        ' Unlike the setup and team buttons, the flag is not cleared first, so the icon keeps its
        ' earlier state unless the dialog changes Roster_Contact_Active.
        Pre_Flight_Roster_Contact_Setup.ShowDialog()

        If Roster_Contact_Active = 0 Then
            Btn_Contact.Image = My.Resources.Contact_Phone
        Else
            Btn_Contact.Image = My.Resources.Contact_Phone_Active
        End If


    End Sub

    Private Sub Design1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Design1.CheckedChanged

        ' Only the button that becomes checked writes the flag, so the matching unchecked event
        ' from Design2 changes nothing.
        If loaded Then
            If Design1.Checked Then
                Roster_Design_Duty_Top = 0
            End If
        End If

    End Sub

    Private Sub Design2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Design2.CheckedChanged

        ' This mirrors Design1 and stores -1 for the layout with dates across the top.
        If loaded Then
            If Design2.Checked Then
                Roster_Design_Duty_Top = -1
            End If
        End If

    End Sub

    Private Sub Email_Roster_Options_Shown(sender As System.Object, e As System.EventArgs) Handles Me.Shown

        ' Set before Roster_Load_Filters_Teams runs, so any design change from then on reaches the
        ' shared flag immediately.
        loaded = True
        Roster_Load_Filters_Teams()

    End Sub

End Class
