' Builds a section report with one detail block per row of a booking grid. ReportStart fills the
' shared grid through Venue_Report_Data, resets the row cursor and shows the captions again.
' FetchData then moves the cursor one row per call and signals end of data once it passes the last
' row. Detail1_Format copies the row at the cursor into the labels, hiding the caption of any
' optional field that is empty. The Report_Finished flag passes the end-of-data state from
' FetchData to Detail1_Format, so the order ReportStart, FetchData, Format must hold.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Venue_All_Venue_Expired_Bookings
    ''' <summary>
    ''' Row cursor into Data_G. It starts at -1 so that the first FetchData increment lands on row
    ''' 0.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Data_G As New DataGridView
    ''' <summary>
    ''' Set to 0 while rows remain and to -1 once FetchData has run past the last row.
    ''' Detail1_Format reads it to decide whether to fill or blank the labels.
    ''' </summary>
    Dim Report_Finished As Integer
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0) 'Parameters are to set the line positions so should not need to be changed.
        Call Report_Setup.Setup_Report_Data_Tables()
        'Venue Field
        Report_Desc.Text = "Venue: " & PassG
        ' From here on Data_G refers to the shared grid, so the retrieve call below fills the rows
        ' that FetchData and Detail1_Format walk by index.
        Data_G = Datagridview_Global
        Call Venue_Report_Data.Report_All_Booking_Retrieve(Data_G, -1)                                                      'Get All bookings at all venues, fixed event type and expired date
        ' These resets let a second run of the same report instance start again at row 0 with the
        ' flag cleared.
        Report_Finished = 0
        pos = -1
        'Make sure Labels are visible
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
    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos = pos + 1                                                                                'Position points to first or next record of relevant data 
        ' For example, with 3 rows the calls give pos 0, 1 and 2 with EOF False, and the fourth
        ' call gives pos 3 > 2, which ends the data. With no rows the first call gives 0 > -1, so
        ' the report ends at once.
        If pos > (Data_G.Rows.Count - 1) Then
            eArgs.EOF = True                                                                         '-1 means No Data avilable
            Report_Finished = -1
            Exit Sub
        End If
        eArgs.EOF = False

    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Runs on every page footer, so each page gets its own number.
        Call Report_Setup.Report_Page_Number(Page_Number, Me) 'New_Page_Number
    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line) 'Sets Logo on report and defines line location based on the height of the logo.
    End Sub
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim x As Double

        ' Blanks every label and hides every caption, so a detail block formatted after the end of
        ' data shows no leftover values from the last row.
        If Report_Finished = -1 Then ' No more data available.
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

            ' Grid columns do not follow label order. Cells 0 to 11, 15 and 16 are read, and
            ' columns 12 to 14 are not used here.
            Created_Label.Text = CStr(Data_G.Rows(pos).Cells(0).Value)
            Booking_Label.Text = CStr(Data_G.Rows(pos).Cells(1).Value)
            Start_Label.Text = CStr(Data_G.Rows(pos).Cells(2).Value)
            Finish_Label.Text = CStr(Data_G.Rows(pos).Cells(3).Value)
            room_Label.Text = CStr(Data_G.Rows(pos).Cells(4).Value)
            Event_Label.Text = CStr(Data_G.Rows(pos).Cells(5).Value)
            type_Label.Text = CStr(Data_G.Rows(pos).Cells(8).Value)
            ' Trim makes a whitespace-only value count as empty, which hides its caption.
            contact_label.Text = Trim(CStr(Data_G.Rows(pos).Cells(6).Value))
            If Len(contact_label.Text) > 0 Then
                l_Contact.Visible = True
            Else
                l_Contact.Visible = False
            End If
            Admin_label.Text = CStr(Data_G.Rows(pos).Cells(7).Value)
            Phone_label.Text = Trim(CStr(Data_G.Rows(pos).Cells(9).Value))
            If Len(Phone_label.Text) > 0 Then
                l_Phone.Visible = True
            Else
                l_Phone.Visible = False
            End If
            Mobile_Label.Text = Trim(CStr(Data_G.Rows(pos).Cells(10).Value))
            If Len(Mobile_Label.Text) > 0 Then
                l_Mobile.Visible = True
            Else
                l_Mobile.Visible = False
            End If
            Email_label.Text = Trim(CStr(Data_G.Rows(pos).Cells(11).Value))
            If Len(Email_label.Text) > 0 Then
                l_Email.Visible = True
            Else
                l_Email.Visible = False
            End If
            notes_label.Text = Trim(CStr(Data_G.Rows(pos).Cells(15).Value))
            If Len(notes_label.Text) > 0 Then
                l_Notes.Visible = True
            Else
                l_Notes.Visible = False
            End If
            alert_Label.Text = CStr(Data_G.Rows(pos).Cells(16).Value)
            ' Val parses the leading number. For example, "2" gives 2 and shows the alert, while
            ' "0" or text such as "none" gives 0, which clears the text and hides the caption.
            x = Val(alert_Label.Text)
            If x > 0 Then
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
