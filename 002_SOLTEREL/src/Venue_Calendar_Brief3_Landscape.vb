''' <summary>
''' Prints a landscape venue calendar as an ActiveReports section report, one detail record per row
''' of the shared DataGridView. ReportStart applies the common layout, shows the venue name, passes
''' the grid to Report_Calendar_Retrieve and resets the row cursor. FetchData advances that cursor
''' and ends the data once it passes the last row. Detail1_Format then copies the current row's
''' cells into the labels.
''' </summary>
Public Class Venue_Calendar_Brief3_Landscape

    ''' <summary>
    ''' Row cursor starts at -1 so that the first FetchData increments it to row 0.
    ''' </summary>
    Dim pos As Integer = -1

    Dim Data_G As New System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Set to -1 by FetchData once the rows run out, which tells Detail1_Format to blank its
    ''' labels.
    ''' </summary>
    Dim Report_Finished As Integer

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Call Setup_Report_Data_Tables()
        Report_Desc.Text = "Venue: " & PassG

        Data_G = Datagridview_Global
        Call Report_Calendar_Retrieve(Data_G, 0)

        Report_Finished = 0
        ' Resetting here lets a rerun of the report start again from row 0.
        pos = -1
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' With 3 rows, pos takes the values 0, 1 and 2 as records; the fourth call makes pos 3,
        ' which exceeds 2 and sets EOF.
        pos += 1
        If pos > Data_G.Rows.Count - 1 Then
            eArgs.EOF = True
            Report_Finished = -1
            Exit Sub
        Else
            eArgs.EOF = False
        End If

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' Once finished, pos is past the last row, so the row reads below must be skipped.
        If Report_Finished = -1 Then
            Date_Label.Text = ""
            Start_Label.Text = ""
            Finish_Label.Text = ""
            room_Label.Text = ""
            Event_Label.Text = ""

            Contact_label.Text = ""


            Exit Sub
        End If

        Date_Label.Text = Sort_Venue_Date(CDate(Data_G.Rows(pos).Cells(0).Value))
        Start_Label.Text = CStr(Data_G.Rows(pos).Cells(1).Value)
        Finish_Label.Text = CStr(Data_G.Rows(pos).Cells(2).Value)
        Dim rooms As String = CStr(Data_G.Rows(pos).Cells(4).Value)
        ' Non-breaking spaces keep each room name on one line, and Carriage_R separators become
        ' commas, giving "Room A, Hall B".
        rooms = rooms.Replace(" ", Chr(160))
        rooms = rooms.Replace(Carriage_R, ", ")
        room_Label.Text = rooms
        Event_Label.Text = CStr(Data_G.Rows(pos).Cells(5).Value)
        Contact_label.Text = CStr(Data_G.Rows(pos).Cells(6).Value)


    End Sub


    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub


End Class
