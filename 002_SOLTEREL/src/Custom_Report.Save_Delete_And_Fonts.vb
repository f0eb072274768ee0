' Handles the Custom_Report form's file actions and bulk formatting: saving, saving under a new
' name, deleting the current report file, and reapplying text properties and background colours to
' every visible element. Both save handlers settle the report name in PassA, either by reusing
' Current_file or by asking through the Custom_save dialog, and then call custom_Save_Report. That
' method picks the .CFR or .CsR extension, copies on-screen control geometry into the Objects
' records, recalculates sub-object and header positions, writes the file and can send a zipped
' copy to the Dropbox folder used for the cloud. Current_file is the shared state: saving sets it,
' the File menu enables Delete only when it is set, and deleting builds its paths from it. Objects
' and ObjectArray are indexed in parallel, and fixed indices from 100 to 107 are tested for
' special report elements.
Imports System.IO
Imports Custom_Report.Custom_Structure

Partial Public Class Custom_Report
    Inherits Form

    Structure Dimensions
        Dim Height As Integer
        Dim width As Integer
        Dim Top As Integer
        Dim Left As Integer

    End Structure

    ''' <summary>
    ''' Recomputes special-object positions only when at least one of Objects 100, 101, 102 or 104
    ''' has status -1; otherwise the button does nothing.
    ''' </summary>
    Private Sub Refresh_button_Click(sender As Object, e As EventArgs) Handles Refresh_button.Click


        'Used specifically for reports such as Long-Term-Contact report, Absence report 1 & 2, Membership 1 & 2 etc

        'does not display, just places data into array called below


        If Objects(100).status = -1 Or Objects(101).status = -1 Or Objects(102).status = -1 Or Objects(104).status = -1 Then

            Work_out_Special_Objects_positions(2)

        End If



    End Sub

    Private Sub Objects9_Click(sender As Object, e As EventArgs) Handles Objects9.Click

    End Sub

    Private Sub ToolStripButton1_All_Font_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_All_Font.Click
        Dim Final_Backcolor As String

        Custom_Report_All_Properties.ShowDialog()

        ' Changes are applied only when pass2 is -1 after the modal dialog closes; any other value
        ' leaves every element untouched.
        If pass2 = -1 Then

            For I = 0 To UBound(ObjectArray)

                ' Line elements and hidden elements are skipped, so their properties and colours
                ' stay as they were.
                If ObjectArray(I).Tag.ToString = "VLINE" Or ObjectArray(I).Tag.ToString = "HLINE" Then
                    Continue For
                End If
                If ObjectArray(I).Visible = False Then

                    Continue For

                End If
                Reset_Text_Properties(I, Objects, ObjectArray)

                ' The stored fill colour keeps the word Transparent while the control is painted
                ' white; for example FillColor "transparent" gives a White BackColor, and
                ' "LightBlue" gives LightBlue.
                Object_background_colour_memory(I) = Objects(I).FillColor

                If UCase(Object_background_colour_memory(I)) = "TRANSPARENT" Then

                    Final_Backcolor = "White"

                Else
                    Final_Backcolor = Object_background_colour_memory(I)

                End If

                ' An empty fill name leaves the control's BackColor unchanged; otherwise the name
                ' is resolved with Color.FromName.
                If Len(Final_Backcolor) > 0 Then

                    Dim col As Color = Color.FromName(Final_Backcolor)
                    ObjectArray(I).BackColor = col

                End If

            Next

        End If


    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        Dim Action As Integer
        Dim address As String
        Dim filename_2 As String

        ' Nothing is touched unless the user answers Yes.
        Action = MsgBox("Please confirm deletion of this 'Custom Report'", vbQuestion + vbYesNo, Pc)

        If Action = vbNo Then
            Exit Sub
        End If

        address = ""

        ' With no current file name there is nothing to delete, and the handler returns silently
        ' after the confirmation.
        If Len(Current_file) > 0 Then
            ' .CsR is checked before .CFR, so if both exist only the .CsR file is deleted. If
            ' neither exists, address stays "" and File.Delete throws, which the Try below
            ' reports.
            If File.Exists(Custom_Report_Path & Current_file & ".CsR") Then
                address = Custom_Report_Path & Current_file & ".CsR"
            ElseIf File.Exists(Custom_Report_Path & Current_file & ".CFR") Then
                address = Custom_Report_Path & Current_file & ".CFR"
            End If

            ' The matching .crp preview file lives under Preview_Path_User rather than
            ' Custom_Report_Path, and a failure deleting it is ignored.
            filename_2 = (Preview_Path_User & Current_file & ".crp")

            ' Each delete has its own Try. When the report file cannot be removed, a message is
            ' shown and the form is left as it is.
            Try
                File.Delete(address)
            Catch ex As Exception
                MsgBox("Unable to delete this 'Custom Report'." & Carriage_R_D & ex.Message, vbInformation, Pc)
                Exit Sub
            End Try

            Try
                File.Delete(filename_2)
            Catch ex As Exception

            End Try

            ' Custom_Change is cleared before the New button handler is invoked with Dummy as its
            ' event args.
            Custom_Change = 0


            ToolStripButton_New_Click(sender, Dummy)

        End If

    End Sub

    ''' <summary>
    ''' Runs when the File menu is clicked, so Delete is enabled only while a report name is held in
    ''' Current_file.
    ''' </summary>
    Private Sub FileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileToolStripMenuItem.Click
        If Len(Current_file) > 0 Then
            DeleteToolStripMenuItem.Enabled = True
        Else
            DeleteToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)

    End Sub

    Private Sub Custom_Save_Record_Click(sender As Object, e As EventArgs) Handles Custom_Save_Record.Click
        Try

            ' A True result from Any_objects_Visible is treated as nothing to save; save_canceled
            ' is set True on this path and also when the name dialog returns pass1 = 0.
            If Any_objects_Visible() = True Then

                MsgBox("Currently no objects exists on this 'Custom Report' to save", vbInformation, Pc)
                save_canceled = True


                Exit Sub


            End If


            ' A report that already has a name is saved over by copying Current_file into PassA,
            ' which custom_Save_Report uses for the file name; an unnamed report goes through
            ' Custom_save with pass1 = 2.
            If Len(Current_file) > 0 Then
                PassA = Current_file
            Else
                pass1 = 2
                ' The dialog is disposed right after it closes; a pass1 of 0 afterwards marks a
                ' cancel.
                Custom_save.ShowDialog() : Custom_save.Dispose()

                If pass1 = 0 Then
                    save_canceled = True
                    Exit Sub
                End If

            End If

60:
            custom_Save_Report()


        Catch ex As Exception
            Dim add_info As String = ""
            err("Custom Report Save", ex, add_info)

        End Try
    End Sub

    Private Sub Custom_Save_As_Click(sender As Object, e As EventArgs) Handles Custom_Save_As.Click
        Try

            If Any_objects_Visible() = True Then

                MsgBox("Currently no objects exists on this 'Custom Report' to save", vbInformation, Pc)
                save_canceled = True
                Exit Sub


            End If

            ' Unlike Save, Save As shows the name dialog even when Current_file is set.
            pass1 = 2
            Custom_save.ShowDialog() : Custom_save.Dispose()

            If pass1 = 0 Then
                save_canceled = True
                Exit Sub
            End If


            custom_Save_Report()

60:

        Catch ex As Exception
            Dim add_info As String = ""
            err("Custom Report Save B", ex, add_info)

        End Try
    End Sub

    Private Sub custom_Save_Report()
        Dim FR_Report As Integer
        Dim Financial_report_custom As Integer

        Dim Report_Filename As String
        Dim Type As String

        Try

            ' When network_available is 0 the save stops silently: no file is written and
            ' save_canceled is not set.
            If Common_Networking.network_available = 0 Then

                Exit Sub

            End If

            'First check the objects 
            If Objects(105).status = -1 Or Objects(106).status = -1 Or Objects(107).status = -1 Then
                'Financial Reporting objects
                FR_Report = -1
                ' Any of Objects 105, 106 or 107 with status -1 makes the report financial, so
                ' PassA = "Weekly" becomes Custom_Report_Path & "Weekly.CFR"; otherwise the same
                ' name gets .CsR. Type keeps the extension for naming the cloud copy.
                Report_Filename = (Custom_Report_Path & PassA & ".CFR")
                Type = ".CFR"

            Else
                Report_Filename = (Custom_Report_Path & PassA & ".CsR")
                Type = ".CsR"

            End If

            ' Current_file and the caption are updated before the write, so they show the new name
            ' even if saving throws afterwards.
            Current_file = PassA

            Me.Text = Caption_title & " " & "(" & Current_file & ")"

            ' Live control positions and sizes are copied into the Objects records index for
            ' index, so the saved layout matches the screen; the loop runs to the top of
            ' ObjectArray, so Objects needs at least as many entries.
            For I = 0 To UBound(ObjectArray)

                Objects(I).Top = ObjectArray(I).Top
                Objects(I).Left = ObjectArray(I).Left
                Objects(I).Height = ObjectArray(I).Height
                Objects(I).width = ObjectArray(I).Width


            Next


            ' Sub-object and header positions are recalculated from these fresh values before
            ' Save_Custom_Report writes Custom, Objects and ObjectArray to Report_Filename.
            Work_out_sub_objects_position()
            Work_out_Headers_object_positions()

            Save_Custom_Report(Custom, Objects, ObjectArray, Report_Filename)


            ' The financial-area notice follows a .CFR save, when FR_Report was set to -1.
            If Financial_report_custom = 0 Then
                If FR_Report = -1 Then
                    MsgBox("The report just saved is a 'Financial Records' report, these reports can only be accessed within the 'Financial Records' area of Pastoral Care.", vbInformation, Pc)
                End If
            End If

            ' Custom_Change is cleared only after the write and the cloud change update have run,
            ' so an exception before this point leaves it set.
            Cloud_Custom_Reports_Change_Update()
            Custom_Change = 0

            ' In cloud mode with Cloud_Reports_Active = 0 the user is only told the report stays
            ' local; otherwise they may choose to send it to the church office.
            If Cloud_Active = True Then
                If Cloud_Reports_Active = 0 Then

                    MsgBox("Unable to add this Custom Report to the Cloud network." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Custom Reports enabled within its setup area." & Carriage_R_D & "To enable Custom Reports over the Cloud network request the church office to enable this option in the Cloud Host program." & Carriage_R_D & "This Report will now be saved locally on this workstation.", vbInformation, Pc)

                Else

                    If MsgBox("Currently you are in Cloud mode and this Custom Report has been saved locally" & Carriage_R_D & "Would you like this Custom Report also updated at the church office?", vbQuestion + vbYesNo, Pc) = vbYes Then

                        Try

                            ' An existing file with the same name and extension in the guest edit
                            ' folder is removed before the zipped copy is made. Any failure here
                            ' shows the Upload folder path but leaves the local save in place.
                            If File.Exists(Drop_Box_Guest_Edit_File_Folder & PassA & Type) Then

                                File.Delete(Drop_Box_Guest_Edit_File_Folder & PassA & Type)

                            End If

                            Zip_Up_file_Custom(Report_Filename, (PassA & Type))

                        Catch ex As Exception
                            MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", vbInformation, Pc)

                        End Try

                    End If

                End If

            End If

60:

        Catch ex As Exception
            Dim add_info As String = ""
            err("Custom Report Save2", ex, add_info)

        End Try

    End Sub


    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click

        Venue_Booking_Activate()

    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click

        ' Tutor_Location is set before the help call, which receives topic 7 for this form.
        Tutor_Location(0) = 16
        Tutor_Location(1) = 2
        ToolBox_Help(Me.Tag, 7)

    End Sub
End Class
