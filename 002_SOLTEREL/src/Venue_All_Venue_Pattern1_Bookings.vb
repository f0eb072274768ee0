' Prints one detail band per booking row for a venue, reading cell values directly from a
' DataGridView. ReportStart applies the common layout, points Data_G at the global grid, passes
' that grid to the booking retrieval and resets the cursor state. FetchData moves pos forward one
' row at a time and raises EOF once it is past the last row. It also sets Report_Finished, so the
' Detail format handler blanks the band instead of indexing beyond the grid. Captions beside
' optional fields are shown or hidden per row, depending on whether the field has text.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class Venue_All_Venue_Pattern1_Bookings
    ' Begin Code for the Report Setup
    Private pos As Integer = -1
    Dim Data_G As New DataGridView
    ''' <summary>
    ''' 0 while rows remain and -1 once FetchData has reported EOF; Detail1_Format checks it before
    ''' reading any row.
    ''' </summary>
    Dim Report_Finished As Integer
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line,
                                  Footer_vision, Detail1, ReportHeader1, PageFooter1,
                                  Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()

        Report_Desc.Text = "Venue: " & PassG
        ' Replaces the grid made by the field initializer, so Data_G and the global name refer to
        ' the same grid object.
        Data_G = Datagridview_Global
        Report_All_Booking_Retrieve(Data_G, -1)
        ' Reset here so a report that runs again starts at row 0 with all captions shown, since
        ' the finished state hides them.
        Report_Finished = 0
        pos = -1

        l_Booking.Visible = True
        l_Start.Visible = True
        l_Finish.Visible = True
        l_Event.Visible = True
        l_Room.Visible = True
        l_Type.Visible = True
        l_Created.Visible = True
        l_Contact.Visible = True
        l_Admin.Visible = True
        l_Phone.Visible = True
        l_Mobile.Visible = True
        l_Email.Visible = True
        l_Notes.Visible = True

    End Sub
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        ' Incrementing before the test means that with 3 rows pos takes 0, 1 and 2 with EOF False,
        ' and 3 gives EOF; with an empty grid the first call already ends the report.
        pos = pos + 1
        If pos > Data_G.Rows.Count - 1 Then
            eArgs.EOF = True
            Report_Finished = -1

        Else
            ' Continue to open the report
            eArgs.EOF = False
        End If

    End Sub
    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    ' End Code for the Report Setup
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
        ' After EOF, pos is past the last row, so the band is emptied and every caption hidden
        ' rather than reading Rows(pos).
        If Report_Finished = -1 Then
            Booking_Label.Text = ""
            Start_Label.Text = ""
            Finish_Label.Text = ""
            Event_Label.Text = ""
            room_Label.Text = ""
            type_Label.Text = ""
            Created_Label.Text = ""
            contact_label.Text = ""
            Admin_label.Text = ""
            Phone_label.Text = ""
            Mobile_Label.Text = ""
            Email_label.Text = ""
            notes_label.Text = ""
            alert_Label.Text = ""
            l_Booking.Visible = False
            l_Start.Visible = False
            l_Finish.Visible = False
            l_Event.Visible = False
            l_Room.Visible = False
            l_Type.Visible = False
            l_Created.Visible = False
            l_Contact.Visible = False
            l_Admin.Visible = False
            l_Phone.Visible = False
            l_Mobile.Visible = False
            l_Email.Visible = False
            l_Notes.Visible = False
            l_Alert.Visible = False
            Exit Sub
        End If
        Created_Label.Text = Data_G.Rows(pos).Cells(0).Value
        Booking_Label.Text = Data_G.Rows(pos).Cells(1).Value
        Start_Label.Text = Data_G.Rows(pos).Cells(2).Value
        Finish_Label.Text = Data_G.Rows(pos).Cells(3).Value
        room_Label.Text = Data_G.Rows(pos).Cells(4).Value
        Event_Label.Text = Data_G.Rows(pos).Cells(5).Value
        type_Label.Text = Data_G.Rows(pos).Cells(8).Value
        ' Trimming first means a value of only spaces counts as empty and hides its caption; the
        ' same pattern applies to phone, mobile, email and notes.
        contact_label.Text = Trim(Data_G.Rows(pos).Cells(6).Value)
        If Len(contact_label.Text) > 0 Then
            l_Contact.Visible = True
        Else
            l_Contact.Visible = False
        End If
        Admin_label.Text = Data_G.Rows(pos).Cells(7).Value
        Phone_label.Text = Trim(Data_G.Rows(pos).Cells(9).Value)
        If Len(Phone_label.Text) > 0 Then
            l_Phone.Visible = True
        Else
            l_Phone.Visible = False
        End If
        Mobile_Label.Text = Trim(Data_G.Rows(pos).Cells(10).Value)
        If Len(Mobile_Label.Text) > 0 Then
            l_Mobile.Visible = True
        Else
            l_Mobile.Visible = False
        End If
        Email_label.Text = Trim(Data_G.Rows(pos).Cells(11).Value)
        If Len(Email_label.Text) > 0 Then
            l_Email.Visible = True
        Else
            l_Email.Visible = False
        End If
        notes_label.Text = Trim(Data_G.Rows(pos).Cells(15).Value)
        If Len(notes_label.Text) > 0 Then
            l_Notes.Visible = True
        Else
            l_Notes.Visible = False
        End If
        ' Val reads a leading number, so "2" or "2 alerts" shows the alert, while "0", "" or text
        ' starting with a letter gives 0 and clears the label.
        alert_Label.Text = Data_G.Rows(pos).Cells(16).Value
        If Val(alert_Label.Text) > 0 Then
            l_Alert.Visible = True
        Else
            alert_Label.Text = ""
            l_Alert.Visible = False
        End If
    End Sub
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader1.Format

    End Sub

End Class
