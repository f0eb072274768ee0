''' <summary>
''' Defines a section report that lists one venue's bookings from a grid of rows. ReportStart sets
''' up the page, fills Data_G through Report_All_Booking_Retrieve, resets the row cursor and shows
''' every caption. Each FetchData call moves pos forward one row and signals end of data once pos
''' passes the last row, also setting Report_Finished. Detail1_Format copies cells of row pos into
''' labels and hides captions whose values are blank. It blanks everything once Report_Finished is
''' set, so ReportStart must run before the fetch and format events that share pos.
''' </summary>
Public Class Venue_All_Venue_Pattern2_Bookings

    ''' <summary>
    ''' Row cursor into Data_G; starting at -1 lets the first FetchData increment land on row 0.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Replaced in ReportStart by the Datagridview_Global reference, so Detail1_Format reads
    ''' whatever rows that grid holds.
    ''' </summary>
    Dim Data_G As New DataGridView
    ''' <summary>
    ''' 0 while rows remain; FetchData sets -1 once the cursor runs past the last row.
    ''' </summary>
    Dim Report_Finished As Integer

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        '*******************************************************************************************
        'Used to populate the header
        '*******************************************************************************************
        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Setup_Report_Data_Tables()

        Report_Desc.Text = "Venue: " & PassG
        '*******************************************************************************************
        'Read records here
        '*******************************************************************************************
        Data_G = Datagridview_Global
        Call Report_All_Booking_Retrieve(Data_G, -1)
        ' Both are reset here so a rerun of the report starts again from row 0 with the flag
        ' cleared.
        Report_Finished = 0
        pos = -1

        ' Captions are made visible again because Detail1_Format may have hidden them for a blank
        ' field or at the end of data.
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

        ' Only when Selected_report_To_run equals 1311 is the report name text replaced here.
        If Selected_report_To_run = 1311 Then
            Report_Name.Text = "Pattern 2 Expired Bookings"
        End If
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        '******************************************************************************************
        '*****************LOOPING CODE STARTS HERE*************************************************
        '******************************************************************************************
        pos = pos + 1
        ' With 3 rows, pos takes the values 0, 1 and 2 with EOF False; on the fourth call pos is 3
        ' > 2, so EOF is set. With an empty grid, the first call already ends the data, because 0
        ' > -1.
        If pos > Data_G.Rows.Count - 1 Then
            eArgs.EOF = True
            Report_Finished = -1
            Exit Sub
        End If
        eArgs.EOF = False
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        ' Runs on each page footer format, so every page gets its own number.
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' When the data has ended, all values are cleared and all captions hidden, so the last
        ' row's text is not printed again.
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

        ' The cell indexes do not follow label order: 4 is room, 5 event, 8 type, 6 contact and 7
        ' admin. Cells 12 to 14 are never read.
        Created_Label.Text = Data_G.Rows(pos).Cells(0).Value
        Booking_Label.Text = Data_G.Rows(pos).Cells(1).Value
        Start_Label.Text = Data_G.Rows(pos).Cells(2).Value
        Finish_Label.Text = Data_G.Rows(pos).Cells(3).Value

        room_Label.Text = Data_G.Rows(pos).Cells(4).Value
        Event_Label.Text = Data_G.Rows(pos).Cells(5).Value
        type_Label.Text = Data_G.Rows(pos).Cells(8).Value

        ' Trim runs before the length test, so a contact made only of spaces counts as empty and
        ' its caption is hidden. The admin caption is not toggled per row.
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

        ' Val turns text such as "2" into 2, which shows the alert. "0", blank or non-numeric text
        ' gives 0, so the label is cleared and its caption hidden.
        alert_Label.Text = Data_G.Rows(pos).Cells(16).Value
        If Val(alert_Label.Text) > 0 Then
            l_Alert.Visible = True
        Else
            alert_Label.Text = ""
            l_Alert.Visible = False
        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub

End Class
