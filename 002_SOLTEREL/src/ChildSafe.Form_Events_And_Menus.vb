Partial Public Class ChildSafe
    Inherits System.Windows.Forms.Form

    Private WithEvents Audit1 As System.Windows.Forms.DataGridView
    Private WithEvents Audit2 As System.Windows.Forms.DataGridView


    Private Sub CarePlus_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        ' Update the cooresponding maintenance screen to match the selected person
        If Report_Preview_Activated = -1 Then
            Report_Preview_Activated = 0
            Load_CarePlus_Preview(-1)
        End If

    End Sub

    Private Sub CarePlus_EnabledChanged(sender As Object, e As System.EventArgs) Handles Me.EnabledChanged
    End Sub

    ''' <summary>
    ''' Closing runs in a fixed order. It validates, then saves, then stamps the security exit, then
    ''' closes the helper windows, unlocks and returns to the main menu. A failed validation cancels
    ''' the close before any of these steps, so the form stays open with its edits unsaved and the
    ''' security log still open.
    ''' </summary>
    Private Sub CarePlus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Test_Validate returns -1 when the record fails validation, and setting e.Cancel keeps
        ' the form open.
        If Test_Validate() = -1 Then
            e.Cancel = True
            Exit Sub
        End If

        ' A change value of -1 marks unsaved edits. The save runs before the security stamp and
        ' the unlock, so the record is written while this session still holds it.
        If change = -1 Then
            ' possibly save the changes in the record before closing
            Save_Record(Current_person_id)
        End If

        ' Stamping the exit time before unlocking means the log entry is closed while the record
        ' is still held by this session.
        update_security()

        ' Close wizard windows if not already closed
        Close_Preflight_Windows()

        Unlock_network()

        ' Return to the main menu form in a flexible manner
        Return_To_Main_Menu(Me)

    End Sub
    Public Sub Close_Preflight_Windows()
        ' Resume Next lets every Dispose run even when a helper window was never opened or is
        ' already gone. Because of this, the three filter flags below are always reset.
        On Error Resume Next
        Preflight_Birthdate_Filter.Dispose()
        ChildSafe_Load_Records.Dispose()
        PreFlight_Build_ChildSafe_Report.Dispose()
        PreFlight_Date_Filters.Dispose()
        PreFlight_Columns_Report.Dispose()
        PreFlight_Statistics_Filters.Dispose()
        PreFlight_Export_Report.Dispose()
        Preflight_Expired_Events.Dispose()
        ' These flags are cleared along with the windows, so the next report starts without the
        ' old birthdate or date filters.
        Hidden_Birth = 0
        CarePlus_Date_Filter_Active = 0
        CarePlus_Dates_Active = 0

    End Sub
    Public Sub update_security()
        ' With Resume Next, a failed open, edit or save is skipped silently and the close still
        ' goes ahead.
        On Error Resume Next

        ' A value of 0 means no security entry is held for this session, so there is nothing to
        ' stamp.
        If careplus_security_memory = 0 Then Exit Sub
        OpenSE("SELECT * FROM [tbl_careplus_security_archive] WHERE [security_id] = " & careplus_security_memory & ";")

        ' MaxRowSE is the highest row index, so -1 means the security id matched no row and
        ' nothing is written or synced.
        If MaxRowSE > -1 Then
            ' Writes the current time into the Exit field of row 0, the single row matched by
            ' security_id.
            EditSE("Exit", 0, Now())
            SaveSE()

            ' The cloud copy is only updated after the local save, and only when cloud sync is on
            ' (-1). The 2 is passed as the update type along with the same security id.
            If Cloud_Active = -1 Then Create_Cloud_CarePlus_Security_Update(2, user_name, careplus_security_memory)
        End If

    End Sub
    Private Sub CarePlus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' activate the help option with the F1 Function key
        LoadHelpKey(e, Me.Tag)
    End Sub
    Private Sub ToolStripButton_Help_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton_Help.Click
        ' add the help file by clicking on the Help button
        LoadHelpButton(Me.Tag)
    End Sub
    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        ' close the window by the toolbar close button
        Me.Close()

    End Sub
    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Family.Click
        ' Developer's Toolbox - Advanced family search
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Groups.Click
        ' Developer's Toolbox - Groups (Posse)
        Group_Activate()

    End Sub
    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Manual.Click
        ' Developer's Toolbox - Open Manual (specific page)
        Toolbox_Manual_specific_page(2)

    End Sub
    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ' Developer's Toolbox - Quick Navigation
        ToolBox_Navigate(Me, 7)
    End Sub
    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Exit.Click
        ' Developer's Toolbox - Exit to main database
        Toolbox_Close()

    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Exit this menu through the menu
        Me.Close()

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Load up the about help selection
        ToolBox_Help(Me.Tag, 1)  ' load the about help file
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ' Load up the help contents selection
        ToolBox_Help(Me.Tag, 2)  ' load the contents help file
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ' Load up the help index selection
        ToolBox_Help(Me.Tag, 3)  ' load the index help file
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ' Load up the user's manual help selection
        ToolBox_Help(Me.Tag, 4)  ' load the user's manual help file
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ' Load up the about help selection
        ToolBox_Help(Me.Tag, 5)  ' load the help file for the help category selected
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        ' Call up the mini date screen on the bottom right of the screen
        Quick_Date_Activate()
    End Sub
    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As System.EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ' Call up the mini scribble pad on the bottom right of the screen
        ToolBox_Scribble_Pad()
    End Sub

End Class
