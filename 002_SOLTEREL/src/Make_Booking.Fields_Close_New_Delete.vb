' Event handlers for the booking form's fields and for its Close, New and Delete buttons. Almost
' every field edit calls Enable_Booking, and the enabled state of Btn_Book serves as the "unsaved
' changes" signal. Close and New both check that signal and can save first by clicking Btn_Book in
' code. Around that click they set save_book_from_Close_Finction and reset failed_saved, and stop
' if the save sets failed_saved to -1. Delete removes the Tbl_Venue_Booking row for
' Venue_Booking_Existing_Id, notifies Create_Cloud_Venue_Booking and resets the form through
' Reset_Booking.
Imports System.ComponentModel

Partial Public Class Make_Booking
    Inherits System.Windows.Forms.Form

    'Form Move & Escape Key Code. 
    Private Sub Booking_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Booking_Date.KeyDown
        ' Each KeyDown handler in this form passes the key event and the form to the shared
        ' Move_Return_Esc helper, so Return and Escape behave the same in every field.
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Booking_Date_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Booking_Date.ValueChanged
        Enable_Booking()
        ' Keeps the end date from falling before the start date, e.g. from 10 March with to 5
        ' March sets to to 10 March; the assignment raises Booking_Date_to_ValueChanged, which
        ' finds the dates equal and changes nothing further.
        If Booking_Date_to.Value < Booking_Date.Value Then Booking_Date_to.Value = Booking_Date.Value
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Dim close_form As Integer
        ' A user whose security_level(75) is -1 can only view records, so the form closes at once
        ' with no save prompt.
        If security_mode = -1 Then
            If security_level(75) = -1 Then
                pass1 = -1
                Me.Close()
                Exit Sub
            End If
        End If
        ' A zero Venue_Booking_Existing_Id means a booking not yet stored; an enabled Btn_Book
        ' means there are edits the user has not saved.
        If Venue_Booking_Existing_Id = 0 Then
            If Btn_Book.Enabled = True Then
                If MsgBox("Booking details you have entered have not been saved." & Carriage_R_D & "Would you like to save these changes before exiting?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, PC) = vbYes Then
                    ' The flag tells the Btn_Book handler it was started from here, and
                    ' failed_saved is reset so that only this save's result is read afterwards.
                    save_book_from_Close_Finction = -1
                    failed_saved = 0
                    Btn_Book.PerformClick()
                    save_book_from_Close_Finction = 0
                    ' A failed save leaves the form open so the entered details are not lost.
                    If failed_saved = -1 Then
                        Exit Sub
                    Else
                        close_form = -1
                        ' Jumps past the block for existing bookings, so a second prompt cannot
                        ' appear should the save have set Venue_Booking_Existing_Id.
                        GoTo skip_close_check
                    End If
                End If
            End If
        End If
        ' For a stored booking, answering No to the prompt discards the edits and the form still
        ' closes below.
        If Venue_Booking_Existing_Id > 0 Then
            If Btn_Book.Enabled = True Then
                If MsgBox("Changes have been made to this booking." & Carriage_R_D & "Would you like to save these changes before exiting?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, PC) = vbYes Then
                    save_book_from_Close_Finction = -1
                    failed_saved = 0
                    Btn_Book.PerformClick()
                    save_book_from_Close_Finction = 0
                    If failed_saved = -1 Then
                        Exit Sub
                    End If
                End If
            End If
        End If

skip_close_check:

        ' Every path that closes this form sets pass1 to -1 before calling Close.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Bk1_CheckedChanged(sender As Object, e As EventArgs) Handles Bk1.CheckedChanged

        Enable_Booking()
    End Sub

    Private Sub Bk2_CheckedChanged(sender As Object, e As EventArgs) Handles Bk2.CheckedChanged

        Enable_Booking()
    End Sub

    Private Sub Bk3_CheckedChanged(sender As Object, e As EventArgs) Handles Bk3.CheckedChanged

        Enable_Booking()
    End Sub

    Private Sub Bk4_CheckedChanged(sender As Object, e As EventArgs) Handles Bk4.CheckedChanged

        Enable_Booking()
    End Sub
    Private Sub Bk5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Bk5.CheckedChanged
        Enable_Booking()
    End Sub

    Private Sub Pattern_Available_Day_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Pattern_Available_Day.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Pattern_Available_Day_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pattern_Available_Day.SelectedIndexChanged
        Enable_Booking()
    End Sub
    ''' <summary>
    ''' ItemCheck is raised before the item's checked state changes, so Room_list.CheckedItems still
    ''' holds the old state while Enable_Booking runs.
    ''' </summary>
    Private Sub Room_list_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles Room_list.ItemCheck
        Enable_Booking()
    End Sub

    Private Sub Room_list_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Room_list.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Room_list_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Room_list.SelectedIndexChanged

    End Sub


    Private Sub Event_List_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Event_List.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Event_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Event_List.SelectedIndexChanged

    End Sub
    Private Sub Event_List_TextChanged(sender As Object, e As EventArgs) Handles Event_List.TextChanged

        Enable_Booking()
    End Sub

    Private Sub Administrator_List_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Administrator_List.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Administrator_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Administrator_List.SelectedIndexChanged

        Enable_Booking()
    End Sub

    Private Sub Created_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Created_Date.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Created_Date_Validating(sender As Object, e As CancelEventArgs) Handles Created_Date.Validating

    End Sub

    Private Sub Created_Date_ValueChanged(sender As Object, e As EventArgs) Handles Created_Date.ValueChanged
        Enable_Booking()
    End Sub

    Private Sub Contact_Surname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Contact_Surname.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Contact_Surname_TextChanged(sender As System.Object, e As System.EventArgs) Handles Contact_Surname.TextChanged
        Enable_Booking()
        ' Enable_Booking runs before Cap_Toggle, which is given the surname box itself.
        Cap_Toggle(Contact_Surname)
    End Sub

    Private Sub Contact_Given_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Contact_Given.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Contact_Given_TextChanged(sender As System.Object, e As System.EventArgs) Handles Contact_Given.TextChanged
        Enable_Booking()
        Cap_Toggle(Contact_Given)
    End Sub

    Private Sub Contact_Phone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Contact_Phone.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Contact_Phone_TextChanged(sender As System.Object, e As System.EventArgs) Handles Contact_Phone.TextChanged
        Enable_Booking()
    End Sub

    Private Sub Contact_Mobile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Contact_Mobile.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Contact_Mobile_TextChanged(sender As System.Object, e As System.EventArgs) Handles Contact_Mobile.TextChanged
        ' The SMS button needs a mobile number with at least one non-space character; a number
        ' made only of spaces leaves it disabled.
        If Len(Trim(Contact_Mobile.Text)) > 0 Then
            btn_address_sms.Enabled = True
        Else
            btn_address_sms.Enabled = False
        End If
        Enable_Booking()
    End Sub

    Private Sub Contact_Email_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Contact_Email.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Contact_Email_TextChanged(sender As System.Object, e As System.EventArgs) Handles Contact_Email.TextChanged

        ' The email button is enabled by the same rule, using the trimmed Contact_Email text.
        If Len(Trim(Contact_Email.Text)) > 0 Then
            btn_address_email.Enabled = True
        Else
            btn_address_email.Enabled = False
        End If
        Enable_Booking()
    End Sub

    Private Sub Contact_Notes_TextChanged(sender As System.Object, e As System.EventArgs) Handles Contact_Notes.TextChanged
        Enable_Booking()
    End Sub

    Private Sub Contact_Email_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Contact_Email.Validating
        ' An empty email is accepted. A non-empty one that Test_Email_Format rejects (returns 0)
        ' cancels validation, which keeps focus in the box until the address is fixed or cleared.
        If Len(Contact_Email.Text) > 0 Then
            If Test_Email_Format(Trim(Contact_Email.Text), 0) = 0 Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub btn_address_email_Click(sender As System.Object, e As System.EventArgs) Handles btn_address_email.Click
        ' The three fields are checked again here because the button is enabled by the email field
        ' alone, while the surname and given name may still be blank.
        If Len(Trim(Contact_Surname.Text)) = 0 Or Len(Trim(Contact_Given.Text)) = 0 Or Len(Trim(Contact_Email.Text)) = 0 Then
            MsgBox("To send a email you need to enter the persons Contact Surname, Contact Name and Contact Email address", vbInformation, PC)
            Exit Sub
        End If

        ' Email_Mode is set before the dialog opens, so C_Flexible_Email_Control can read it when
        ' it loads; ShowDialog blocks this form until that dialog closes.
        Email_Mode = 6
        C_Flexible_Email_Control.ShowDialog(Me)
    End Sub

    Private Sub btn_address_sms_Click(sender As System.Object, e As System.EventArgs) Handles btn_address_sms.Click
        If Len(Trim(Contact_Surname.Text)) = 0 Or Len(Trim(Contact_Given.Text)) = 0 Or Len(Trim(Contact_Mobile.Text)) = 0 Then
            MsgBox("To send a SMS you need to enter the persons Contact Surname, Contact Name and a Mobile Number", vbInformation, PC)
            Exit Sub
        End If
        ' Sms_Mode is set to 6 before the modal SMS dialog opens, in the same way as Email_Mode.
        Sms_Mode = 6
        C_Flexible_Sms_Control.ShowDialog(Me)
    End Sub

    Private Sub Btn_New_Click(sender As Object, e As EventArgs) Handles Btn_New.Click

        Try
            ' View-only users are refused before any prompt, so nothing is saved or cleared.
            If security_mode = -1 Then
                If security_level(75) = -1 Then
                    MsgBox("Unable to create any new bookings as your security access level only allows you to view records.", MsgBoxStyle.Information, PC)
                    Exit Sub
                End If
            End If
            ' Uses the same save-before-leaving steps as Btn_Close_Click, but a successful or
            ' declined save here goes on to clear the form instead of closing it.
            If Venue_Booking_Existing_Id = 0 Then
                If Btn_Book.Enabled = True Then
                    If MsgBox("Booking details you have entered have not been saved." & Carriage_R_D & "Do you wish to save these changes before clearing the records ready for a new booking?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, PC) = vbYes Then
                        save_book_from_Close_Finction = -1
                        failed_saved = 0
                        Btn_Book.PerformClick()
                        save_book_from_Close_Finction = 0
                        If failed_saved = -1 Then
                            Exit Sub
                        End If
                    End If
                End If
            End If
            If Venue_Booking_Existing_Id > 0 Then
                If Btn_Book.Enabled = True Then
                    If MsgBox("Changes have been made to this booking." & Carriage_R_D & "Do you wish to save these changes before clearing the records ready for a new booking?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, PC) = vbYes Then
                        save_book_from_Close_Finction = -1
                        failed_saved = 0
                        Btn_Book.PerformClick()
                        save_book_from_Close_Finction = 0
                        If failed_saved = -1 Then
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' The id is set to zero before Reset_Booking, so the cleared form is treated as a new,
            ' unsaved booking.
            Venue_Booking_Existing_Id = 0
            pass10 = -1 ' close make booking
            pass9 = -1 ' Redisplay make booking
            Call Reset_Booking()
            ' Btn_New stays disabled until something else re-enables it, because the form is
            ' already blank.
            Btn_New.Enabled = False

        Catch ex As Exception
            ' Any exception is handed to err with the label "Make Booking New", so it does not
            ' escape the click handler.
            err("Make Booking New", ex, "", 0)
        End Try

    End Sub


    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click

    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click

    End Sub

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles Label8.Click

    End Sub

    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click

    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub


    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Pattern_Book2_CheckedChanged(sender As Object, e As EventArgs) Handles Pattern_Book2.CheckedChanged

        ' Only checking this option changes the panels. Pattern 2 inputs and Btn_Booking_Pattern
        ' are enabled, while Pattern 1 and the single date range are disabled; unchecking it
        ' changes nothing here.
        If Pattern_Book2.Checked = True Then
            Enable_Booking()
            Pattern1_panel.Enabled = False
            Pattern2_panel.Enabled = True
            Btn_Booking_Pattern.Enabled = True
            Booking_Date.Enabled = False
            Booking_Date_to.Enabled = False
            Label22.Enabled = False
        End If
    End Sub

    Private Sub Pattern2_Week_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pattern2_Week.SelectedIndexChanged
        Enable_Booking()
    End Sub


    Private Sub Pattern2_Start_ValueChanged(sender As Object, e As EventArgs) Handles Pattern2_Start.ValueChanged
        ' Pt_2_Date_change is set only while loaded is -1, so date changes made when loaded holds
        ' any other value do not set it.
        If loaded = -1 Then
            Pt_2_Date_change = -1
        End If

        Enable_Booking()
        If Pattern2_Finish.Value < Pattern2_Start.Value Then Pattern2_Finish.Value = Pattern2_Start.Value ' Finish should never be before the start
    End Sub

    Private Sub Pattern2_Finish_ValueChanged(sender As Object, e As EventArgs) Handles Pattern2_Finish.ValueChanged
        Enable_Booking()
        ' The same rule is applied from both pickers, so whichever one changes, Pattern2_Finish
        ' ends up no earlier than Pattern2_Start.
        If Pattern2_Finish.Value < Pattern2_Start.Value Then Pattern2_Finish.Value = Pattern2_Start.Value ' Finish should never be before the start
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Try
            Dim DR As Integer
            If security_mode = -1 Then
                If security_level(75) = -1 Then
                    MsgBox("Unable to Delete Bookings as your security access level only allows you to view records.", MsgBoxStyle.Information, PC)
                    Exit Sub
                End If
            End If
            If Pattern_Book2.Checked = False And Pattern_Book2.Checked = False Then
                DR = MsgBox("Please Confirm that you wish to permanently remove this Booking.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo Or MsgBoxStyle.Question, PC)
            Else
                DR = MsgBox("Caution - This is a Pattern Booking you are about to delete." & Carriage_R_D & "Please Confirm that you wish to permanently remove this Booking.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo Or MsgBoxStyle.Question, PC)
            End If
            ' 7 is the value MsgBox returns for No, so declining leaves the booking untouched.
            If DR = 7 Then Exit Sub
            ' Selects the rows whose Booking_Id matches the open booking; a MaxRowSE of -1 means
            ' none were found, and then there is nothing to delete or save.
            Call OpenSE("SELECT * FROM [Tbl_Venue_Booking] WHERE [Booking_Id] = " & Venue_Booking_Existing_Id & ";")
            If MaxRowSE > -1 Then
                Call DeleteAllRowsSE()
                Call SaveSE()
            End If
            ' The cloud call is made whether or not a local row was found, passing the booking id
            ' after the "3☺" prefix.
            Create_Cloud_Venue_Booking("3☺" & Venue_Booking_Existing_Id)

            pass10 = -1 ' close make booking
            pass9 = -1 ' Redisplay make booking
            ' The form is reset before the success message is shown, so the deleted booking's
            ' details are already cleared when the user sees it.
            Call Reset_Booking()

            MsgBox("Success! Booking Deleted", MsgBoxStyle.Information, PC)

        Catch ex As Exception
            ' Failures anywhere in the delete, including the database calls, are handed to err
            ' instead of leaving the form.
            err("Make Booking Delete", ex, "", 0)
        End Try

    End Sub

    Private Sub Reminder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Reminder.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Reminder_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Reminder.KeyPress
        'Ensure Only Numbers are entered in box.
        Numbers_Only(e, 0)
    End Sub

    Private Sub Reminder_TextChanged(sender As System.Object, e As System.EventArgs) Handles Reminder.TextChanged
        Enable_Booking()
    End Sub

    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click

    End Sub

    Private Sub Pattern2_Day_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pattern2_Day.SelectedIndexChanged

        Enable_Booking()
        ' Enable_Booking runs before Set_Start_End_Date on each change of the chosen day.
        Set_Start_End_Date()
    End Sub

    Private Sub Select_All_Click(sender As Object, e As EventArgs) Handles Select_All.Click
        ' Each item whose state changes raises ItemCheck, so Enable_Booking runs once per changed
        ' room; an empty list skips the loop.
        For lb3 As Integer = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(lb3, True)
        Next lb3

    End Sub

    Private Sub Unselect_Click(sender As Object, e As EventArgs) Handles Unselect.Click
        ' Clears every room in the same way, and again runs Enable_Booking through ItemCheck for
        ' each room that was checked.
        For lb3 As Integer = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(lb3, False)
        Next lb3

    End Sub

    Private Sub Booking_Date_to_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Booking_Date_to.KeyDown
        Move_Return_Esc(e, Me)
    End Sub
    Private Sub Booking_Date_to_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Booking_Date_to.ValueChanged
        Enable_Booking()

        ' Raising the end date here re-triggers this handler once, and the second pass finds the
        ' dates equal and stops.
        If Booking_Date_to.Value < Booking_Date.Value Then Booking_Date_to.Value = Booking_Date.Value

    End Sub

    Private Sub Make_Booking_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

    End Sub

End Class
