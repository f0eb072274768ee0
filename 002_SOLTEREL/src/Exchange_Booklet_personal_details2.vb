''' <summary>
''' Prints one directory entry per person listed in Report_person_id, showing a bold name, a block
''' of personal details and a picture that appears only for members of the "First Aid Trained"
''' group. ActiveReports raises FetchData once per record. Each call moves the shared pos index
''' forward and has Retrieve_Personal_Details_in_one_object_Exchange_Church2 fill the Details text
''' box, skipping anyone whose details come out empty. Report_Given_Name and Report_Given_Position
''' are read at the same pos, so they must line up with Report_person_id. ReportStart hands the
''' report to Setup_Sub_Report before any data is fetched.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Exchange_Booklet_personal_details2
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents P_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Details As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Index into Report_person_id and its parallel arrays. It is -1 before the first fetch and is
    ''' set back to -1 at end of data, so a rerun starts again at the first person.
    ''' </summary>
    Dim pos As Integer = -1

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'You can modify it using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Exchange_Booklet_personal_details2))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.P_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Details = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.P_Name, Me.Details, Me.Picture1})
        Me.Detail1.Name = "Detail1"
        '
        'P_Name
        '
        Me.P_Name.Height = 0.2397638!
        Me.P_Name.Left = 0.06456688!
        Me.P_Name.Name = "P_Name"
        Me.P_Name.Style = "font-size: 15.75pt; font-weight: bold; text-align: justify"
        Me.P_Name.Text = "Name"
        Me.P_Name.Top = 0.0!
        Me.P_Name.Width = 1.549606!
        '
        'Details
        '
        Me.Details.CanShrink = True
        Me.Details.Height = 0.2397638!
        Me.Details.Left = 0.472441!
        Me.Details.Name = "Details"
        Me.Details.Style = "font-size: 15.75pt"
        Me.Details.Text = "Details"
        Me.Details.Top = 0.2755906!
        Me.Details.Width = 3.267717!
        '
        'Picture1
        '
        Me.Picture1.Height = 0.3507874!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.Left = 0.06456693!
        Me.Picture1.Name = "Picture1"
        Me.Picture1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Picture1.Top = 0.2362205!
        Me.Picture1.Visible = False
        Me.Picture1.Width = 0.368504!
        '
        'Exchange_Booklet_personal_details2
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.807826!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" & _
                    "nt-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" & _
                    "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    End Sub
    ''' <summary>
    ''' Each call supplies one record. The loop keeps advancing pos until a person yields non-empty
    ''' details, so people with nothing to show are skipped. With three ids (UBound 2), the call
    ''' that pushes pos to 3 sets EOF and resets pos.
    ''' </summary>
    Private Sub Directory_personal_details_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        Do
        pos = pos + 1
        If pos > UBound(Report_person_id) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        ' The same picture control is reused for every detail row, so it is hidden again before
        ' this person's groups are checked.
        Picture1.Visible = False
        ' The id is concatenated into the SQL as-is, and the scan stops at the first matching
        ' group row.
        Call OpenSV3("SELECT * FROM [qry_group_load] WHERE [Person_ID]=" & Report_person_id(pos) & ";")
        If MaxRowSV3 > -1 Then
            Dim Y As Integer
            For Y = 0 To MaxRowSV3
                If CStr(ViewSV3("Group1", Y)) = "First Aid Trained" Then
                    Picture1.Visible = True
                    Exit For
                End If
            Next Y
        End If
        ' Details is passed ByRef and rebuilt from scratch. An empty result sends the loop on to
        ' the next person.
        Call Retrieve_Personal_Details_in_one_object_Exchange_Church2(Report_person_id(pos), Report_Given_Position(pos), Details)
        Loop Until Len(Details.Text) <> 0
        ' The name is set only after the loop, so it belongs to the same pos whose details were
        ' kept.
        P_Name.Text = Report_Given_Name(pos)

    End Sub
    Private Sub Booklet_personal_details2_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Call Setup_Sub_Report(Me)
    End Sub

    ''' <summary>
    ''' Builds the details text by appending lines, each prefixed with Add_Space_String and ended
    ''' with Carriage_R. Each field appears only when its Suppress_data_check flag allows it, when
    ''' it is not marked hidden (or the report-wide Hidden_ flag overrides that), and when it is
    ''' non-empty. Only the first matching row of each table is read.
    ''' </summary>
    Public Sub Retrieve_Personal_Details_in_one_object_Exchange_Church2(ByVal p_id As Integer, ByVal p_position As Integer, ByRef details As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        '=============================================================================================================================================================
        ' This sub_report is used for the sysnopsis style directory
        '=============================================================================================================================================================
        details.Text = ""
        Dim Y As Integer
        Dim rowd As Object
        Dim First_Last_Name As String
        Dim preferred_name As String
        '===========================================================================================================
        If All_Data_Report = True Then
            ' Preferred name and full name come from table B and are only considered for all-data
            ' reports.
            rowd = DtsetMV0.Tables("B").Select("person_id=" & p_id)
            If rowd.length > 0 Then
                ' A field shows when it is not hidden for this person, or when the matching
                ' report-wide flag says hidden values may be printed.
                If Vrow(rowd(0).Item("preferred_name_hidden")) = False Or Hidden_Prefer_Given = True Then
                    If Len(Vrow(rowd(0).Item("preferred_name"))) > 0 Then
                        preferred_name = Vrow(rowd(0).Item("preferred_name"))
                        First_Last_Name = Vrow(rowd(0).Item("name"))
                        ' The full name is added only alongside a preferred name. Without a
                        ' preferred name, neither line appears.
                        details.Text = details.Text & Add_Space_String & preferred_name & Carriage_R
                        details.Text = details.Text & Add_Space_String & First_Last_Name & Carriage_R
                    End If
                End If
            End If
        End If
        '==============================================================
        rowd = DtsetMV0.Tables("C").Select("person_id=" & p_id)
        If rowd.length > 0 Then
            If All_Data_Report = True Then
                If Vrow(rowd(0).Item("title_hidden")) = False Or Hidden_Title = True Then
                    If Len(Vrow(rowd(0).Item("title"))) > 0 Then
                        details.Text = details.Text & Add_Space_String & Vrow(rowd(0).Item("Title")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(1) = False Then
                If Vrow(rowd(0).Item("birthdate_hidden")) = False Or Hidden_Birth = True Then
                    If Len(Vrow(rowd(0).Item("Birthdate"))) > 0 Then
                        ' When the formatted date contains 1800, XXXX is appended to Left1 of all
                        ' but its last four characters, so the year is masked.
                        Dim x As String = Date_Short_Time(Vrow(rowd(0).Item("Birthdate")))
                        If InStr(1, x, "1800") > 0 Then  'if year 1800 then show only month and day
                            x = Left1(x, Len(x) - 4) & "XXXX"
                        End If
                        ' Positions below 3 use flag 2 and positions 3 and up use flag 19.
                        ' Dropping the last five characters turns a date formatted as 12/05/1990
                        ' into 12/05.
                        If Suppress_data_check(2) = True And p_position < 3 Then ' (suppresses year data if requested)
                            x = Left(x, Len(x) - 5)
                        End If
                        If Suppress_data_check(19) = True And p_position > 2 Then ' (suppresses year data if requested)
                            x = Left(x, Len(x) - 5)
                        End If
                        details.Text = details.Text & Add_Space_String & x & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(3) = False Then
                If Vrow(rowd(0).Item("middle_hidden")) = False Or Hidden_middle = True Then
                    If Len(Vrow(rowd(0).Item("middle_name"))) > 0 Then
                        details.Text = details.Text & Add_Space_String & Vrow(rowd(0).Item("middle_name")) & Carriage_R
                    End If
                End If
            End If

            If Suppress_data_check(5) = False Then
                If Vrow(rowd(0).Item("email_hidden")) = False Or Hidden_personal_email = True Then
                    If Len(Vrow(rowd(0).Item("Personal_email"))) > 0 Then
                        details.Text = details.Text & Add_Space_String & Vrow(rowd(0).Item("Personal_email")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(4) = False Then
                If Vrow(rowd(0).Item("mobile_hidden")) = False Or Hidden_personal_phone = True Then
                    If Len(Vrow(rowd(0).Item("Mobile_phone"))) > 0 Then
                        details.Text = details.Text & Add_Space_String & Vrow(rowd(0).Item("Mobile_phone")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(6) = False Then
                If Vrow(rowd(0).Item("Bussiness_phone_hidden")) = False Or Hidden_bussiness_phone = True Then
                    If Len(Vrow(rowd(0).Item("business_phone"))) > 0 Then
                        details.Text = details.Text & Add_Space_String & Vrow(rowd(0).Item("business_phone")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(7) = False Then
                If Vrow(rowd(0).Item("bussiness_email_hidden")) = False Or Hidden_Bussiness_email = True Then
                    If Len(Vrow(rowd(0).Item("business_email"))) > 0 Then
                        details.Text = details.Text & Add_Space_String & Vrow(rowd(0).Item("business_email")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(8) = False Then
                If Vrow(rowd(0).Item("bussiness_fax_hidden")) = False Or Hidden_bussiness_fax = True Then
                    If Len(Vrow(rowd(0).Item("business_fax"))) > 0 Then
                        details.Text = details.Text & Add_Space_String & Vrow(rowd(0).Item("business_fax")) & Carriage_R
                    End If
                End If
            End If
            ' School year has no hidden flag. It is shown only when Val gives a non-zero number,
            ' so "0" and text that does not start with a digit are both left out.
            If Suppress_data_check(10) = False Then
                If Len(Vrow(rowd(0).Item("School_Year"))) > 0 Then
                    If Val(Vrow(rowd(0).Item("School_Year"))) <> 0 Then
                        details.Text = details.Text & "Year:" & Add_Space_String & Vrow(rowd(0).Item("School_Year")) & Carriage_R
                    End If
                End If
            End If

            '======================Do these last============================================================================================
        End If
        ' FA_found holds VB True (-1) or False (0). It starts as True whenever details text
        ' exists, which decides whether the first-aid line needs a break before it.
        Dim FA_found As Integer
        ' The last two characters are dropped to trim the separator after the final line, assuming
        ' Carriage_R is a two-character break.
        If Len(details.Text) > 2 Then
            details.Text = Left(details.Text, Len(details.Text) - 2)
            FA_found = True
        End If
        Dim First_aid As String = ""
        ' Group memberships are queried again here, independently of the query in FetchData.
        Call OpenSV3("SELECT * FROM [qry_group_load] WHERE [Person_ID]=" & p_id & ";")
        If MaxRowSV3 > -1 Then
            Dim Item As String
            For Y = 0 To MaxRowSV3
                Item = CStr(ViewSV3("Group1", Y))
                If Item = "First Aid Trained" Then
                    ' With no other details, the item is written without a leading break and the
                    ' loop ends. Otherwise each matching row appends another line after a break,
                    ' and the loop continues.
                    If FA_found = False Then
                        First_aid = First_aid & Item
                        FA_found = True
                        Exit For
                    Else
                        First_aid = First_aid & Carriage_R & Item
                    End If
                End If
            Next Y
        End If
        ' Nothing is appended when the person has no first-aid group row.
        If Len(First_aid) > 0 Then
            details.Text = details.Text & First_aid
        End If
    End Sub
End Class
