' Runs one ActiveReports section report through its lifecycle events, driven by the shared Objects
' and Header_Objects settings arrays, where an optional element is acted on only when its entry's
' status is -1. ReportStart saves memory state, works out the header compensation, builds the
' page, objects, subreports and header or footer sections, then sizes the sections. Each Detail1
' Format pass pulls records with the shared Pos until one passes three find checks, fills the
' receipt fields and the data, and queues email and SMS. FetchData hands Pos to
' Retrieve_Report_End, and ReportEnd disposes the subreports and restores memory saved at start.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class Custom_Report_Builder
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Runs once per detail row and may consume several records: it keeps advancing until one is
    ''' accepted, or until names run out, in which case the row is hidden and nothing is filled or
    ''' queued.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        Dim current_letter As String
        Dim D1 As Integer
        Dim D2 As Integer
        Dim D3 As Integer

        Try

            current_letter = ""
            ' Each pass fetches the next name; any find call returning -1 rejects that record and
            ' loops again, and only a record for which all three finds return something other than
            ' -1 leaves the loop, so the finds are tried in order and later ones are skipped once
            ' an earlier one rejects.
            Do
                ' Called on every pass, including records that are then rejected, so progress
                ' reflects records read rather than rows printed.
                If Objects(9).status = -1 Then
                    Portrait_Report_Monitor_Progress()
                End If
                '***********************************************************************************************

                If Retrieve_Report_Names2(D1, D2, Pos, 1, Objects1, Detail1, Alpha_Label, Objects2, Objects5) = -1 Then
                    Make_All_Objects_Invisible(Me)   '   Make All objects Invisible as we have run out of names; They will be made Visible when the have data
                    Exit Sub
                End If

                If Custom_Portrait_find(Alpha_Label, current_letter, Pos, Objects9) = -1 Then          '   Finds palette record containing trigger as set up on the report
                ElseIf Custom_Floating_Sub_Data_find(SubFloating, Alpha_Label, current_letter) = -1 Then
                ElseIf Custom_Section_Sub_Data_find(current_letter) = -1 Then
                Else
                    Exit Do
                End If

            Loop


            '*******************************************   Add receipt to the mailing  **********************************************************
            If Objects(103 + 2).status = -1 Or Objects(103 + 3).status = -1 Or Objects(103 + 4).status = -1 Then
                ' Only runs when at least one of Objects 105, 106 or 107 is on; with no from-date
                ' set the three fields show fixed captions instead of values.
                If Len(Receipt_From_Date) > 0 Then
                    ' Guards the listbox lookup: with 5 items, Pos 0 to 4 reads a description
                    ' while Pos 5 skips it, leaving Objects106 with whatever text it already had.
                    If Pos < Finance_Receipt_Listbox.Items.Count Then
                        Objects106.Text = ListDesc(Finance_Receipt_Listbox, Pos) '   Then get the Desc for that item
                    End If
                    Objects107.Text = Receipt_From_Date
                    Objects108.Text = Receipt_To_Date
                Else
                    Objects106.Text = "Receipt Amount"
                    Objects107.Text = "From Date"
                    Objects108.Text = "To Date"

                End If
            End If


            '************************************************************************************************************************
            Add_Data_To_Objects()
            Add_To_Email_SMS_Transfer_List(500, -1)       '   Send Email and send SMS AdHoc and Mail Merge
            ' An Alpha_Label already given text is kept; a blank one takes whatever current_letter
            ' holds after the find calls, and stays blank if that is empty.
            If Len(Alpha_Label.Text) = 0 Then
                If Len(current_letter) > 0 Then Alpha_Label.Text = current_letter
            End If


        Catch ex As Exception
            ' Exceptions are routed to err with the event name and the Format handler returns
            ' normally, so a failing row does not end the report here.
            err("Custom Report - Format", ex, "", 0)
        End Try


    End Sub

    ''' <summary>
    ''' The FetchEventArgs is how ActiveReports learns whether another detail pass follows; that
    ''' decision is left to Retrieve_Report_End using the same Pos that Detail1_Format advances.
    ''' </summary>
    Private Sub Custom_Report_Builder_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        Retrieve_Report_End(Pos, eArgs)
    End Sub

    Private Sub Custom_Report_Builder_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart

    End Sub
    ''' <summary>
    ''' Tears down in reverse of ReportStart: subreports are disposed first, then Load_Memory
    ''' restores what Save_Memory stored at start.
    ''' </summary>
    Private Sub Custom_Report_Builder_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        Try

            Dispose_Floating_sub()
            Dispose_Section_Subs()
            Load_Memory()


            ' The personal address subreport's document is disposed before the control itself, and
            ' the field is then set to Nothing so nothing later reaches the disposed control
            ' through it.
            If Objects(7).status = -1 Then
                Personal_Address_in_one_object.Document.Dispose()
                Personal_Address_in_one_object.Dispose()
                Personal_Address_in_one_object = Nothing
            End If


        Catch ex As Exception
            err("Custom Report - Report End", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: compensation and the saved memory come first, objects and subreports are
    ''' created before Setup_Header_Footer sizes the sections, and the three area heights are
    ''' measured only after those sections are set up.
    ''' </summary>
    Private Sub Custom_Report_Builder_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Try
            Custom_Page_Number_Alignment_position = -1   '   make this off lang
            ' Runs before the objects are built, so it reads the raw Objects(100) and Objects(101)
            ' sizes rather than anything altered later in this handler.
            Work_out_compensation()
            Save_Memory()
            Custom_Setup_Miscellaneous_options(Detail1)        '   Set some stuff up
            Custom_Build_Setup_Page(Me, Detail1)         '   Then Setup the report
            Create_Main_Report_Objects()
            Create_floating_Sub()
            Create_Personal_info_sub()

            Custom_SetUp_Alphabetical_Separator(Me, Alpha_Label)    '   Portrait should not have A-Z sorted so take this section off

            Custom_Page_footer_Setup()

            Custom_Floating_Open_Data.custom_Open_Data_files()

            Setup_Header_Footer()

            Custom_Find_Height_Of_Report_Page_Header_Area(Me, PageHeader1)
            Custom_Find_Height_Of_Report_Header_Area(Me, ReportHeader1)
            Custom_Find_Height_Of_Detail_Area(Me, Detail1)
            '*************************************************************
            If Objects(103).status = -1 Then
                ' Grows Detail1 so the floating subreport fits: with Top 1.0 and Height 2.5
                ' against a Detail1 height of 3.0, the height becomes 3.5; a taller Detail1 is
                ' left alone.
                If SubFloating.Top + SubFloating.Height > Detail1.Height Then
                    Detail1.Height = SubFloating.Top + SubFloating.Height
                End If
            End If
            ' Created after Detail1 reaches its final height, so the section subreport sees the
            ' enlarged area.
            Create_Section_Sub()
            Custom_Setup_Report_Line(Me, Detail1, Detail_Line)

        Catch ex As Exception
            err("Custom Report - Report Start", ex, "", 0)
        End Try
    End Sub
    '**************************************************************
    'procedure that works how much space is needed for address block
    Public Sub Work_out_compensation()

        ' Uses the raw Objects sizes, the same values Setup_Header_Footer converts with
        ' PixelToInches, so the result is in those unconverted units. Objects(101) is tested
        ' second and overwrites rather than adds: with report header Top 0 Height 120 and page
        ' header Top 10 Height 80, the result is 90, not 210.
        Custom_Report_Compansation = 0
        If Objects(100).status = -1 Then
            Custom_Report_Compansation = Objects(100).Top + Objects(100).Height
        End If

        If Objects(101).status = -1 Then
            Custom_Report_Compansation = Objects(101).Top + Objects(101).Height
        End If

    End Sub
    ''' <summary>
    ''' Objects 100, 101 and 102 map to ReportHeader1, PageHeader1 and PageFooter1; each enabled
    ''' section takes its height converted from pixels to inches plus its grow and shrink flags
    ''' before its contents are filled, and a disabled section keeps its designed settings.
    ''' </summary>
    Sub Setup_Header_Footer()

        If Objects(100).status = -1 Then
            ReportHeader1.Height = CommonFunction.PixelToInches(Objects(100).Height)
            ReportHeader1.CanGrow = Objects(100).Can_Grow
            ReportHeader1.CanShrink = Objects(100).Can_Shrink
            Setup_Header()
        End If

        If Objects(101).status = -1 Then
            PageHeader1.Height = CommonFunction.PixelToInches(Objects(101).Height)
            PageHeader1.CanGrow = Objects(101).Can_Grow
            PageHeader1.CanShrink = Objects(101).Can_Shrink
            Setup_Page_Header()
        End If


        If Objects(102).status = -1 Then
            PageFooter1.Height = CommonFunction.PixelToInches(Objects(102).Height)
            PageFooter1.CanGrow = Objects(102).Can_Grow
            PageFooter1.CanShrink = Objects(102).Can_Shrink
            Setup_Page_Footer()
        End If


    End Sub

    ''' <summary>
    ''' Header_Objects 0 to 28 map to Header1 to Header29 in fixed blocks: 0, 1 and 3 text objects,
    ''' 2 the logo, 4 to 8 frames, 9 to 13 labels, 14 to 18 horizontal lines and 19 to 28 vertical
    ''' lines. Layout is applied to all of them first, then content goes into entries 0 to 3, then
    ''' z-order is set.
    ''' </summary>
    Sub Setup_Header()

        Dim Logo As String
        Dim Report_Date As String
        Dim Date_String As String
        Dim Report_Vision As String


        Setup_Header_Report_Objects(Header1, 0)
        Setup_Header_Report_Objects(Header2, 1)
        Setup_Header_Logo(Header3, 2)
        Setup_Header_Report_Objects(Header4, 3)

        Setup_Header_Frame_Objects(Header5, 4)
        Setup_Header_Frame_Objects(Header6, 5)
        Setup_Header_Frame_Objects(Header7, 6)
        Setup_Header_Frame_Objects(Header8, 7)
        Setup_Header_Frame_Objects(Header9, 8)

        Setup_Header_Label_Objects(Header10, 9)
        Setup_Header_Label_Objects(Header11, 10)
        Setup_Header_Label_Objects(Header12, 11)
        Setup_Header_Label_Objects(Header13, 12)
        Setup_Header_Label_Objects(Header14, 13)


        Setup_Header_Horizontal_Line_Objects(Header15, 14)
        Setup_Header_Horizontal_Line_Objects(Header16, 15)
        Setup_Header_Horizontal_Line_Objects(Header17, 16)
        Setup_Header_Horizontal_Line_Objects(Header18, 17)
        Setup_Header_Horizontal_Line_Objects(Header19, 18)

        Setup_Header_Vertical_Line_Objects(Header20, 19)
        Setup_Header_Vertical_Line_Objects(Header21, 20)
        Setup_Header_Vertical_Line_Objects(Header22, 21)
        Setup_Header_Vertical_Line_Objects(Header23, 22)
        Setup_Header_Vertical_Line_Objects(Header24, 23)
        Setup_Header_Vertical_Line_Objects(Header25, 24)
        Setup_Header_Vertical_Line_Objects(Header26, 25)
        Setup_Header_Vertical_Line_Objects(Header27, 26)
        Setup_Header_Vertical_Line_Objects(Header28, 27)
        Setup_Header_Vertical_Line_Objects(Header29, 28)

        If Header_Objects(0).status = -1 Then
            Header1.Text = Engraved_Name
        End If
        If Header_Objects(1).status = -1 Then
            Header2.Text = vision
        End If
        If Header_Objects(2).status = -1 Then
            ' The FileStream is kept in the Logo_image1 field instead of being closed, since an
            ' Image made with FromStream needs its stream open for as long as the image is used; a
            ' missing file or a failed load simply leaves Header3 without an image.
            Logo = Logo_Path & Custom.Header_logo
            If System.IO.File.Exists(Logo) Then
                Try
                    Logo_image1 = New System.IO.FileStream(Logo, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    Header3.Image = System.Drawing.Image.FromStream(Logo_image1)
                Catch
                End Try
            End If
        End If

        If Header_Objects(3).status = -1 Then
            ' With Custom_Preview_Test at 0 the title is built from optional lines, each ending in
            ' Carriage_R, followed by the filters and the title; for example, with vision_reports
            ' True, title_church_mode 0 and title_date_mode 1 it reads vision, then the report
            ' date line, then filters and title. Any other value shows the bare Report_title.
            If Custom_Preview_Test = 0 Then

                Date_String = ""
                Report_Date = ""
                Report_Vision = ""

                If vision_reports = True Then Report_Vision = vision & Carriage_R
                If title_church_mode = 1 Then Date_String = Church_Registration_name & Carriage_R
                If title_date_mode = 1 Then Report_Date = "Report Date - " & Todays_Date() & Carriage_R
                Header4.Text = Report_Vision & Date_String & Report_Date & Format_filters_in_use & Report_title
            Else
                Header4.Text = Report_title
            End If
        End If

        ' Runs after every header object has its layout and content, so the stacking covers the
        ' final set of objects.
        Setup_Header_Z_Order()

    End Sub

    ''' <summary>
    ''' Same scheme as Setup_Header with Header_Objects 50 to 78 driving Page_Header1 to
    ''' Page_Header29; the logo comes from Custom.Page_logo and its stream stays open in
    ''' Logo_image2.
    ''' </summary>
    Sub Setup_Page_Header()
        Dim Logo As String
        Dim Report_Date As String
        Dim Date_String As String
        Dim Report_Vision As String


        Setup_Header_Report_Objects(Page_Header1, 50)
        Setup_Header_Report_Objects(Page_Header2, 51)
        Setup_Header_Logo(Page_Header3, 52)
        Setup_Header_Report_Objects(Page_Header4, 53)

        Setup_Header_Frame_Objects(Page_Header5, 54)
        Setup_Header_Frame_Objects(Page_Header6, 55)
        Setup_Header_Frame_Objects(Page_Header7, 56)
        Setup_Header_Frame_Objects(Page_Header8, 57)
        Setup_Header_Frame_Objects(Page_Header9, 58)

        Setup_Header_Label_Objects(Page_Header10, 59)
        Setup_Header_Label_Objects(Page_Header11, 60)
        Setup_Header_Label_Objects(Page_Header12, 61)
        Setup_Header_Label_Objects(Page_Header13, 62)
        Setup_Header_Label_Objects(Page_Header14, 63)


        Setup_Header_Horizontal_Line_Objects(Page_Header15, 64)
        Setup_Header_Horizontal_Line_Objects(Page_Header16, 65)
        Setup_Header_Horizontal_Line_Objects(Page_Header17, 66)
        Setup_Header_Horizontal_Line_Objects(Page_Header18, 67)
        Setup_Header_Horizontal_Line_Objects(Page_Header19, 68)

        Setup_Header_Vertical_Line_Objects(Page_Header20, 69)
        Setup_Header_Vertical_Line_Objects(Page_Header21, 70)
        Setup_Header_Vertical_Line_Objects(Page_Header22, 71)
        Setup_Header_Vertical_Line_Objects(Page_Header23, 72)
        Setup_Header_Vertical_Line_Objects(Page_Header24, 73)
        Setup_Header_Vertical_Line_Objects(Page_Header25, 74)
        Setup_Header_Vertical_Line_Objects(Page_Header26, 75)
        Setup_Header_Vertical_Line_Objects(Page_Header27, 76)
        Setup_Header_Vertical_Line_Objects(Page_Header28, 77)
        Setup_Header_Vertical_Line_Objects(Page_Header29, 78)

        If Header_Objects(50).status = -1 Then
            Page_Header1.Text = Engraved_Name
        End If
        If Header_Objects(51).status = -1 Then
            Page_Header2.Text = vision
        End If
        If Header_Objects(52).status = -1 Then
            Logo = Logo_Path & Custom.Page_logo
            If System.IO.File.Exists(Logo) Then
                Try
                    Logo_image2 = New System.IO.FileStream(Logo, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    Page_Header3.Image = System.Drawing.Image.FromStream(Logo_image2)
                Catch
                End Try
            End If
        End If

        ' Builds the page header title by the same rules as Header4, so a change to the title
        ' layout must be made in all three setup methods.
        If Header_Objects(53).status = -1 Then
            If Custom_Preview_Test = 0 Then
                Date_String = ""
                Report_Date = ""
                Report_Vision = ""

                If vision_reports = True Then Report_Vision = vision & Carriage_R
                If title_church_mode = 1 Then Date_String = Church_Registration_name & Carriage_R
                If title_date_mode = 1 Then Report_Date = "Report Date - " & Todays_Date() & Carriage_R
                Page_Header4.Text = Report_Vision & Date_String & Report_Date & Format_filters_in_use & Report_title
            Else
                Page_Header4.Text = Report_title
            End If
        End If
        Setup_Page_Header_Z_Order()
    End Sub


    ''' <summary>
    ''' Same scheme with Header_Objects 100 to 128 driving Footer_Header1 to Footer_Header29; these
    ''' indexes belong to Header_Objects and are not the Objects(100) to (102) section switches. The
    ''' logo comes from Custom.Footer_logo with its stream kept in Logo_image3.
    ''' </summary>
    Sub Setup_Page_Footer()
        Dim Logo As String
        Dim Report_Date As String
        Dim Date_String As String
        Dim Report_Vision As String


        Setup_Header_Report_Objects(Footer_Header1, 100)
        Setup_Header_Report_Objects(Footer_Header2, 101)
        Setup_Header_Logo(Footer_Header3, 102)
        Setup_Header_Report_Objects(Footer_Header4, 103)

        Setup_Header_Frame_Objects(Footer_Header5, 104)
        Setup_Header_Frame_Objects(Footer_Header6, 105)
        Setup_Header_Frame_Objects(Footer_Header7, 106)
        Setup_Header_Frame_Objects(Footer_Header8, 107)
        Setup_Header_Frame_Objects(Footer_Header9, 108)

        Setup_Header_Label_Objects(Footer_Header10, 109)
        Setup_Header_Label_Objects(Footer_Header11, 110)
        Setup_Header_Label_Objects(Footer_Header12, 111)
        Setup_Header_Label_Objects(Footer_Header13, 112)
        Setup_Header_Label_Objects(Footer_Header14, 113)


        Setup_Header_Horizontal_Line_Objects(Footer_Header15, 114)
        Setup_Header_Horizontal_Line_Objects(Footer_Header16, 115)
        Setup_Header_Horizontal_Line_Objects(Footer_Header17, 116)
        Setup_Header_Horizontal_Line_Objects(Footer_Header18, 117)
        Setup_Header_Horizontal_Line_Objects(Footer_Header19, 118)

        Setup_Header_Vertical_Line_Objects(Footer_Header20, 119)
        Setup_Header_Vertical_Line_Objects(Footer_Header21, 120)
        Setup_Header_Vertical_Line_Objects(Footer_Header22, 121)
        Setup_Header_Vertical_Line_Objects(Footer_Header23, 122)
        Setup_Header_Vertical_Line_Objects(Footer_Header24, 123)
        Setup_Header_Vertical_Line_Objects(Footer_Header25, 124)
        Setup_Header_Vertical_Line_Objects(Footer_Header26, 125)
        Setup_Header_Vertical_Line_Objects(Footer_Header27, 126)
        Setup_Header_Vertical_Line_Objects(Footer_Header28, 127)
        Setup_Header_Vertical_Line_Objects(Footer_Header29, 128)

        If Header_Objects(100).status = -1 Then
            Footer_Header1.Text = Engraved_Name
        End If
        If Header_Objects(101).status = -1 Then
            Footer_Header2.Text = vision
        End If
        ' A missing footer logo file is skipped without error, and any failure opening or decoding
        ' it is swallowed, leaving Footer_Header3 empty.
        If Header_Objects(102).status = -1 Then
            Logo = Logo_Path & Custom.Footer_logo
            If System.IO.File.Exists(Logo) Then
                Try
                    Logo_image3 = New System.IO.FileStream(Logo, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    Footer_Header3.Image = System.Drawing.Image.FromStream(Logo_image3)
                Catch
                End Try
            End If
        End If

        If Header_Objects(103).status = -1 Then
            If Custom_Preview_Test = 0 Then
                Date_String = ""
                Report_Date = ""
                Report_Vision = ""

                If vision_reports = True Then Report_Vision = vision & Carriage_R
                If title_church_mode = 1 Then Date_String = Church_Registration_name & Carriage_R
                If title_date_mode = 1 Then Report_Date = "Report Date - " & Todays_Date() & Carriage_R
                Footer_Header4.Text = Report_Vision & Date_String & Report_Date & Format_filters_in_use & Report_title
            Else
                Footer_Header4.Text = Report_title
            End If
        End If

        ' Applied last, after the footer objects are laid out and filled, matching the order used
        ' for both headers.
        Setup_Page_Footer_Z_Order()
    End Sub

End Class
