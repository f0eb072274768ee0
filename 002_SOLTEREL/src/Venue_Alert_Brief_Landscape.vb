' Builds a landscape report of venue bookings from rows loaded into a grid. ReportStart sets up
' the layout, loads the booking rows and resets the cursor. Each FetchData call then advances pos
' and signals end of data once it passes the last row, and Detail1_Format copies the row at pos
' into the labels. The three fields are shared state, so ReportStart must run before any fetch.
Imports GrapeCity.ActiveReports
Partial Public Class Venue_Alert_Brief_Landscape
    ''' <summary>
    ''' Starts at -1 so the first fetch moves it to row 0.
    ''' </summary>
    Dim pos As Int32 = -1
    Dim Data_G As New DataGridView
    Dim Report_Finished As Integer

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 1, 0, Me.Title, Me.Logo, Me.Header_line, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Detail1, Me.ReportHeader1, Me.PageFooter1, Me.Report_Name, Me.Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
        Report_Desc.Text = "Venue: " + PassG
        Data_G = Datagridview_Global
        ' The grid rows must be loaded here, before the first FetchData reads Rows.Count.
        Venue_Report_Data.Report_All_Booking_Retrieve(Data_G, 0)
        Report_Finished = 0
        pos = -1
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        pos += 1
        ' With 3 rows, the fourth call makes pos 3, which is past the last index of 2, so EOF is
        ' set.
        If pos > Data_G.Rows.Count - 1 Then
            eArgs.EOF = True
            Report_Finished = -1
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Me.Title, Me.Logo, Me.Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' After EOF, pos equals Rows.Count, so the labels are cleared instead of reading a row
        ' that does not exist.
        If Report_Finished = -1 Then
            Alert_Label.Text = ""
            Start_Label.Text = ""
            Finish_Label.Text = ""
            room_Label.Text = ""
            Booking_Label.Text = ""
            Contact_Label.Text = ""
            Event_Label.Text = ""
        Else
            Dim data As String = ""
            ' Cell 16 holds a count, so a value of 1 shows "1 day" and a value of 4 shows "4
            ' days".
            If Data_G.Rows(pos).Cells(16).Value = 1 Then
                data = Data_G.Rows(pos).Cells(16).Value & " day"
            Else
                data = Data_G.Rows(pos).Cells(16).Value & " days"
            End If
            Alert_Label.Text = data
            Booking_Label.Text = Data_G.Rows(pos).Cells(1).Value
            Start_Label.Text = Data_G.Rows(pos).Cells(2).Value
            Finish_Label.Text = Data_G.Rows(pos).Cells(3).Value
            room_Label.Text = Data_G.Rows(pos).Cells(4).Value
            Event_Label.Text = Data_G.Rows(pos).Cells(5).Value
            Contact_Label.Text = Data_G.Rows(pos).Cells(6).Value
        End If
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
    End Sub
End Class
