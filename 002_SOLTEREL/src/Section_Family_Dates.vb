' Builds and feeds a subreport section that lists the family dates for the current report surname.
' At report start it collects the Dummy_Key of every family-date row that passes the suppression
' check into F_key. It then lays out the section once, from the shared
' Startup_Shutdown.Sub_Objects settings for Active_Sub. Each FetchData call advances the shared
' position pos through F_key, finds the matching row in dataset table "U", and fills the date,
' description and tag boxes, signalling EOF after the last key. With no keys, and when
' Subs_Activate_only_if_data(13) is False, it emits a single blank row so the section still
' appears.
Partial Public Class Section_Family_Dates
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Setup_Header sizes and positions these header controls from numbered Sub_Objects slots.
    ''' </summary>
    Private WithEvents Header2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects60 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects59 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects58 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects57 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects56 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    End Sub

    Private Sub Floating_Status_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Check_date holds the formatted date text; z is late-bound, so z.length and z(0)(...)
        ' resolve at run time against the DataRow array that Select returns.
        Dim Check_date As String, z As Object

        Try
            ' EOF 0 means another detail row follows; only the end branch below sets it to -1.
            eArgs.EOF = 0

10:         If UBound(F_key) = -1 AndAlso Startup_Shutdown.Custom.Subs_Activate_only_if_data(13) = False Then
                ' With an empty key list, and the section not limited to rows with data, F_key
                ' gets one slot and pos is set to 2. The next fetch raises pos to 3, finds it
                ' above UBound 0 and ends, giving exactly one detail row with blank date,
                ' description and tag boxes.
                ReDim F_key(0) : pos = 2
                Objects2.Text = ""
                Objects3.Text = ""
                Objects4.Text = ""
                Exit Sub

            Else

                ' Moves to the next key; pos keeps its value between calls, and after a run that
                ' ended through the EOF branch it starts at -1, so the first increment reaches
                ' index 0.
                pos += 1
                ' Ends when the keys are used up or the family-dates section is switched off (-1);
                ' resetting pos to -1 lets a later run begin again at index 0.
                If pos > UBound(F_key) Or Startup_Shutdown.Custom_Section_Deactive_Family_Dates = -1 Then

                    eArgs.EOF = -1 : pos = -1
                    Exit Sub
                End If
            End If

            ' Finds the dataset row whose Dummy_Key equals the current key; the key is written
            ' unquoted into the filter text, so it must form a valid literal in a DataTable.Select
            ' expression.
            z = Startup_Shutdown.DtsetMV0.Tables("U").Select("Dummy_Key =" & F_key(pos))
            If z.length > 0 Then

                Check_date = Date_Short_Time(Vrow(z(0)("family_date")))

                ' A formatted date containing "1800" has its last four characters replaced, e.g.
                ' "03/14/1800" becomes "03/14/XXXX"; this assumes the year sits at the end of the
                ' text.
                If InStr(1, Check_date, "1800") > 0 Then Check_date = Left1(Check_date, Len(Check_date) - 4) & "XXXX"
                Objects2.Text = Check_date
                Objects3.Text = Vrow(z(0)("date_description"))
                ' A tagged date gets an "X" mark in the third box; an untagged one clears it, so
                ' no mark carries over from the previous row.
                If Vrow(z(0)("family_date_tagged")) = True Then

                    Objects4.Text = "X"

                Else
                    Objects4.Text = ""
                End If
            End If
        Catch ex As Exception

            ' Errors are reported through err with a context text rather than thrown, and the
            ' fetch returns with EOF left at 0, so the engine asks for another row.
            err("Custom Report - Section Sub Fetch Data", ex, "", 0)

        End Try
    End Sub

    Private Sub Floating_Status_Sub_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

    End Sub

    Private Sub Floating_Status_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Try
            ' Starts from an empty array (UBound -1), which is the state FetchData tests to choose
            ' the blank-row case.
            ReDim F_key(-1)

            ' Rows of table "U" for the report's surname are the candidates, and F_key keeps them
            ' in the order they come back.
            For Each dRow As Object In Family_Data_Reports.Family_Table_Data("U", "surname_id=" & Startup_Shutdown.Report_surname_id)

                If (Suppress_family_date_check(Mrow(dRow, "family_date_id")) = 0) Then

                    ' Grows the array by one per kept row: UBound -1 becomes 0 for the first key
                    ' and 1 for the second.
                    ReDim Preserve F_key(UBound(F_key) + 1)

                    F_key(UBound(F_key)) = Mrow(dRow, "Dummy_Key")
                End If

            Next
            ' The layout is built while ReportStart is still running, so it is in place before the
            ' first FetchData.
            Setup_Custom_Sub()

        Catch ex As Exception
            err("Custom Report - Section Sub Fetch Data", ex, "", 0)
        End Try
    End Sub
    Private Sub Setup_Custom_Sub()

        ' Dont_Activate_build is set to -1 before the build runs, so the layout is attempted only
        ' once while the flag stays -1, even if a step below throws.
        If Not (Dont_Activate_build = -1) Then

            Dont_Activate_build = -1

            Try
                ' Compensation comes first, then the print width and detail settings, then the
                ' objects and the header; the two height routines run last, after every control
                ' has been positioned.
                Work_Sub_Report_Compensation()

                PrintWidth = Startup_Shutdown.Custom_Section_Print_Width
                Detail1.CanGrow() = True
                Detail1.CanShrink() = True

                Setup_Objects()
                Setup_Header()
                Custom_Find_Height_Of_Detail_Area(Me, Detail1)
                Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)

            Catch ex As Exception

                err("Custom Report - Setup Section Sub", ex, "", 0)

            End Try
        End If

    End Sub

    Public Sub Work_Sub_Report_Compensation()

        Startup_Shutdown.Custom_Report_Compansation = 0
        If Startup_Shutdown.Sub_Objects(Active_Sub, 0).status = -1 Then

            ' When slot 0 of the active subreport is enabled (status -1), the compensation is its
            ' top plus its height, e.g. Top 10 and Height 25 give 35; otherwise
            ' Sub_Report_Compensation is not assigned here.
            Sub_Report_Compensation = Startup_Shutdown.Sub_Objects(Active_Sub, 0).Top + Startup_Shutdown.Sub_Objects(Active_Sub, 0).Height
        End If

    End Sub

    Public Sub Setup_Header()
        Try

            ' Slot 0 describes the group header itself: its height is stored in pixels and
            ' converted to inches for the section, and its grow and shrink settings are copied
            ' over.
            If Startup_Shutdown.Sub_Objects(Active_Sub, 0).status = -1 Then

                GroupHeader1.Height = PixelToInches(Startup_Shutdown.Sub_Objects(Active_Sub, 0).Height)

                GroupHeader1.CanGrow() = Startup_Shutdown.Sub_Objects(Active_Sub, 0).Can_Grow
                GroupHeader1.CanShrink() = Startup_Shutdown.Sub_Objects(Active_Sub, 0).Can_Shrink


            End If

            ' Slot indexes are fixed by kind: 0–4 are labels Header1–Header5, 5–9 are frames
            ' Header6–Header10, 10–14 are horizontal lines Header11–Header15, and 15–24 are
            ' vertical lines Header16–Header25. Slot 0 therefore feeds both the header area and
            ' the first label.
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header1, 0)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header2, 1)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header3, 2)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header4, 3)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header5, 4)

            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header6, 5)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header7, 6)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header8, 7)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header9, 8)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header10, 9)

            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header11, 10)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header12, 11)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header13, 12)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header14, 13)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header15, 14)

            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header16, 15)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header17, 16)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header18, 17)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header19, 18)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header20, 19)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header21, 20)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header22, 21)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header23, 22)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header24, 23)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header25, 24)

            ' Stacking order is set only after every header control has been configured.
            Setup_SectionSub_Header_Detail_Z_Order()

        Catch ex As Exception
            err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try
    End Sub


End Class
