' Prints a venue's booking calendar as an ActiveReports section report, one detail section per row
' of a shared DataGridView. ReportStart prepares the layout, fills the grid through
' Venue_Report_Data and resets the row cursor. Each FetchData call moves the cursor forward one
' row and signals end of data once it passes the last row. Detail1_Format then copies that row's
' cells into labels, and it blanks them once the finished flag is set. The cursor pos, the grid
' Data_G and Report_Finished are the state these handlers share.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports

Public Class Venue_Calendar_Full

#Region "variables"

    Dim Dt_Temp As Date
    ''' <summary>
    ''' Starts at -1 so that the first FetchData moves it to row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Data_G As New DataGridView
    ''' <summary>
    ''' 0 while rows remain and -1 once FetchData has run past the last row.
    ''' </summary>
    Dim Report_Finished As Integer


#End Region

#Region "functions"

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart


        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)


        Report_Setup.Setup_Report_Data_Tables()

        Report_Desc.Text = "Venue: " & Startup_Shutdown.PassG


        ' Data_G points at the global grid, so the retrieve call below fills the grid this report
        ' reads.
        Data_G = Startup_Shutdown.Datagridview_Global
        Venue_Report_Data.Report_Calendar_Retrieve(Data_G, -1)

        ' Resetting the flag and cursor here lets a new run begin at row 0 again.
        Report_Finished = 0
        pos = -1

        ' Captions are shown again here because the end-of-data branch of Detail1_Format hides
        ' them.
        l_Date.Visible = True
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
        ' With 3 rows, pos takes the values 0, 1 and 2 as data, and reaching 3 sets EOF.
        If pos > (Data_G.Rows.Count - 1) Then
            eArgs.EOF = True
            Report_Finished = -1
        Else
            eArgs.EOF = False
        End If

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint

        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' At this point pos equals the row count, so the blanking runs and the method returns
        ' before any row is indexed.
        If Report_Finished = -1 Then
            Date_Label.Text = ""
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

            l_Date.Visible = False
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
            Exit Sub
        End If

        ' Column 0 must convert with CDate, and its weekday name is shown beside the date.
        Dt_Temp = CDate(Data_G.Rows(pos).Cells(0).Value)
        Booking_day.Text = Dt_Temp.DayOfWeek.ToString

        Date_Label.Text = CStr(Data_G.Rows(pos).Cells(0).Value)
        Start_Label.Text = CStr(Data_G.Rows(pos).Cells(1).Value)
        Finish_Label.Text = CStr(Data_G.Rows(pos).Cells(2).Value)
        room_Label.Text = CStr(Data_G.Rows(pos).Cells(4).Value)
        Event_Label.Text = CStr(Data_G.Rows(pos).Cells(5).Value)
        type_Label.Text = CStr(Data_G.Rows(pos).Cells(9).Value)
        Created_Label.Text = CStr(Data_G.Rows(pos).Cells(8).Value)
        contact_label.Text = CStr(Data_G.Rows(pos).Cells(6).Value)
        ' Each optional caption is shown only when its value is non-empty. Phone, mobile, email
        ' and notes are trimmed first, so blank values also hide their captions, while contact is
        ' not trimmed.
        If Len(contact_label.Text) > 0 Then l_Contact.Visible = True Else l_Contact.Visible = False
        Admin_label.Text = CStr(Data_G.Rows(pos).Cells(7).Value)
        Phone_label.Text = Trim(CStr(Data_G.Rows(pos).Cells(10).Value))
        If Len(Phone_label.Text) > 0 Then l_Phone.Visible = True Else l_Phone.Visible = False
        Mobile_Label.Text = Trim(CStr(Data_G.Rows(pos).Cells(11).Value))
        If Len(Mobile_Label.Text) > 0 Then l_Mobile.Visible = True Else l_Mobile.Visible = False
        Email_label.Text = Trim(CStr(Data_G.Rows(pos).Cells(12).Value))
        If Len(Email_label.Text) > 0 Then l_Email.Visible = True Else l_Email.Visible = False
        notes_label.Text = Trim(CStr(Data_G.Rows(pos).Cells(16).Value))
        If Len(notes_label.Text) > 0 Then l_Notes.Visible = True Else l_Notes.Visible = False

    End Sub


    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub
#End Region

End Class
