''' <summary>
''' Produces a section report that lists every booking for the venue named in
''' Startup_Shutdown.PassG, one booking per detail section. ReportStart lays out the page, copies
''' the shared global grid into Data_G and fills it with the booking rows. FetchData then moves the
''' shared pos cursor one row per record, and Detail1_Format copies that row's cells into labels.
''' When the rows run out, Report_Finished is set to -1, and any later detail pass blanks every
''' field instead of reading the grid.
''' </summary>
Public Class Venue_All_Venue_Full
    ''' <summary>
    ''' Starts at -1 so that the first FetchData increment points at row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Data_G As New DataGridView                  ' Need to capture this when run, because any activity on CH DATABASE screen interferes with the datasource
    ''' <summary>
    ''' Only 0 while rows remain and -1 after FetchData passes the last row.
    ''' </summary>
    Dim Report_Finished As Integer                  ' -1 is the report is finished

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Report_Setup.Setup_Report_Data_Tables()
        Report_Desc.Text = "Venue: " & Startup_Shutdown.PassG
        '  ************************************************
        ' Only section to change when modifying this report
        ' *************************************************
        Data_G = Startup_Shutdown.Datagridview_Global
        ' Fills Data_G with booking rows, which FetchData and Detail1_Format then read by row
        ' index.
        Call Venue_Report_Data.Report_All_Booking_Retrieve(Data_G, -1)
        ' Both values are reset here so that each run of the report starts again at row 0 with the
        ' end flag cleared.
        Report_Finished = 0
        pos = -1
        ' Captions are turned back on here because the end-of-data branch in Detail1_Format hides
        ' them.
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
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos = pos + 1
        ' With 3 rows, calls give pos 0, 1 and 2 with EOF False, and the fourth call gives pos 3 >
        ' 2, so it ends. An empty grid ends on the first call, because 0 > -1.
        If pos > Data_G.Rows.Count - 1 Then
            eArgs.EOF = True
            Report_Finished = -1
        Else
            eArgs.EOF = False
        End If
    End Sub 'FetchData
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' Once the data has ended, every label is blanked and every caption hidden, so no values
        ' from the previous row are printed.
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
        Else
            ' Cells are read by fixed column position, so the grid's column order must match these
            ' indices.
            Created_Label.Text = Data_G.Rows.Item(pos).Cells(0).Value
            Booking_Label.Text = Data_G.Rows.Item(pos).Cells(1).Value
            Start_Label.Text = Data_G.Rows.Item(pos).Cells(2).Value
            Finish_Label.Text = Data_G.Rows.Item(pos).Cells(3).Value
            room_Label.Text = Data_G.Rows.Item(pos).Cells(4).Value
            Event_Label.Text = Data_G.Rows.Item(pos).Cells(5).Value
            type_Label.Text = Data_G.Rows.Item(pos).Cells(8).Value
            ' The value is trimmed so that whitespace-only text counts as empty and its caption is
            ' hidden.
            contact_label.Text = Trim(Data_G.Rows.Item(pos).Cells(6).Value)
            If Len(contact_label.Text) > 0 Then l_Contact.Visible = True Else l_Contact.Visible = False
            Admin_label.Text = Data_G.Rows.Item(pos).Cells(7).Value
            Phone_label.Text = Trim(Data_G.Rows.Item(pos).Cells(9).Value)
            If Len(Phone_label.Text) > 0 Then l_Phone.Visible = True Else l_Phone.Visible = False
            Mobile_Label.Text = Trim(Data_G.Rows.Item(pos).Cells(10).Value)
            If Len(Mobile_Label.Text) > 0 Then l_Mobile.Visible = True Else l_Mobile.Visible = False
            Email_label.Text = Trim(Data_G.Rows.Item(pos).Cells(11).Value)
            If Len(Email_label.Text) > 0 Then l_Email.Visible = True Else l_Email.Visible = False
            notes_label.Text = Trim(Data_G.Rows.Item(pos).Cells(15).Value)
            If Len(notes_label.Text) > 0 Then l_Notes.Visible = True Else l_Notes.Visible = False
            alert_Label.Text = Data_G.Rows.Item(pos).Cells(16).Value
            ' Val turns text that is empty, zero or not numeric into 0. So "2" shows the alert,
            ' while "0" or "abc" clears it and hides its caption.
            If Val(alert_Label.Text) > 0 Then
                l_Alert.Visible = True
            Else
                alert_Label.Text = ""
                l_Alert.Visible = False
            End If
        End If
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub
End Class
