' Lists one person's roll entries with the names of those who attended each one. ReportStart fills
' per-slot name, active and position arrays, then opens a query of the person's rolls for the
' project and date range. FetchData then reads the loaded rows by index, printing each roll date
' and the attended names in position order.
Option Strict Off
Option Explicit On

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Export
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Extensibility

Imports SOLTEREL.Common_Dates
Imports SOLTEREL.Startup_Shutdown
Imports SOLTEREL.DB_Family_View_Single
Imports SOLTEREL.Roll_Module

''' <summary>
''' Summary description for Roll_Individual_Analysis_sub.
''' </summary>
Public Class Roll_Individual_Analysis_sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

    End Sub

    Dim attend_Name(11) As String
    Dim attend_active(11) As Integer
    Dim attendance_found(11) As Integer
    Dim Roll_location(11) As Integer

    ''' <summary>
    ''' Starts at -1 so the first increment reads row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub Roll_Individual_Analysis_sub_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

        pos += 1

        ' Rows run from 0 to MaxRowSV inclusive, so passing MaxRowSV ends the data.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            Exit Sub
        Else
            eArgs.EOF = False

            Date_e.Text = Date_Short_Time(ViewSV("roll_date", pos))

            attend.Text = ""

            ' Clears the previous row's flags before this row's attendance value is decoded into
            ' them.
            ReDim attendance_found(11)

            convert_roll_from_decimal(attendance_found, ViewSV("attendance", pos))

            ' The outer loop walks display positions and the inner loop walks slots, so a slot
            ' placed at position 1 is listed first. Index 0 is never read.
            For row As Integer = 1 To 11
                For location As Integer = 1 To 11

                    If Roll_location(location) = row Then

                        If attend_active(location) = True Then
                            If attendance_found(location) = True Then

                                ' Each name gets a trailing ", ", so the last name also ends with
                                ' one.
                                attend.Text += attend_Name(location) + ", "
                            End If
                        End If

                    End If
                Next


            Next

        End If

    End Sub

    Private Sub Roll_Individual_Analysis_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' The three slot arrays must be filled here, before any FetchData call reads them.
        load_in_Roll_attendance_Details(attend_Name, attend_active, Roll_location)

        ' The date range is inclusive at both ends.
        Dim rollquery As String = "SELECT * FROM [qry_roll_load_attendance] WHERE " &
                "[roll_project_id]=" & pass2 & " AND (([roll_date] >=#" & Report_lower_Date & "#) AND " &
                "([roll_date] <=#" & Report_Upper_Date & "#)) AND ([person_id]=" & pass4 & ");"

        OpenSV(rollquery)

    End Sub
End Class
