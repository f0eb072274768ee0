''' <summary>
''' Builds a landscape report for the venue named in PassG, with one detail row for each row of a
''' shared grid. ReportStart lays out the page, fills the grid through Report_All_Booking_Retrieve
''' and resets the cursor. Each FetchData moves pos forward one row and ends the report once it
''' passes the last row. Detail1_Format then copies the current row's seven cells into labels.
''' </summary>
Public Class Venue_All_Venue_Brief_Landscape
    ''' <summary>
    ''' Starts at -1 so the first fetch moves to row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Data_G As DataGridView = New DataGridView


    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()
        Report_Desc.Text = "Venue: " & PassG

        ' Data_G now refers to the shared Datagridview_Global, so the retrieve fills that grid.
        Data_G = Datagridview_Global
        Report_All_Booking_Retrieve(Data_G, 0)
        Report_Finished = 0
        ' Resetting here lets a rerun start again from row 0.
        pos = -1

    End Sub

    Dim Report_Finished As Integer
    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData

        pos = pos + 1
        ' With 3 rows, fetches give pos 0, 1 and 2; the fourth gives pos 3, which is more than 2,
        ' and ends the report. An empty grid ends on the first fetch.
        If pos > (Data_G.Rows.Count - 1) Then
            eArgs.EOF = True
            Report_Finished = -1
            Exit Sub
        End If
        eArgs.EOF = False

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' Once the end is flagged, pos is past the last row, so the labels are cleared instead of
        ' read.
        If Report_Finished = -1 Then
            Date_Label.Text = ""
            Start_Label.Text = ""
            Finish_Label.Text = ""
            room_Label.Text = ""
            Booking_Label.Text = ""
            Contact_Label.Text = ""
            Event_Label.Text = ""
        Else
            Date_Label.Text = Data_G.Rows(pos).Cells(0).Value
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
