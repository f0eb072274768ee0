''' <summary>
'''  EC1_Personal_Details report: personal details for a person
'''  Subreport with no header/footer
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class EC1_Personal_Details
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents P_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Receives the multi-line text built by
    ''' Retrieve_Personal_Details_in_one_object_Exchange_Church. FetchData reads its length to
    ''' decide whether a person yields a row.
    ''' </summary>
    Private WithEvents Details As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Icon whose image is loaded from the report's resources. It is shown only for a person with a
    ''' group named exactly "First Aid Trained".
    ''' </summary>
    Private WithEvents Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture

    ''' <summary>
    ''' Index into Startup_Shutdown.Report_person_id of the person being fetched. It starts at -1 so
    ''' the first increment lands on 0, and it is reset to -1 when the data ends so a later run
    ''' starts again from the first entry.
    ''' </summary>
    Dim pos As Integer = -1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EC1_Personal_Details))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.P_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Details = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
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
        Me.P_Name.Height = 0.1771654!
        Me.P_Name.Left = 0!
        Me.P_Name.Name = "P_Name"
        Me.P_Name.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.P_Name.Text = "Name"
        Me.P_Name.Top = 0!
        Me.P_Name.Width = 1.929134!
        '
        'Details
        '
        Me.Details.CanShrink = True
        Me.Details.Height = 0.2397638!
        Me.Details.Left = 0.1181102!
        Me.Details.Name = "Details"
        Me.Details.Text = "Details"
        Me.Details.Top = 0.1771654!
        Me.Details.Width = 2.204725!
        '
        'Picture1
        '
        Me.Picture1.Height = 0.3543307!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.Left = 1.968504!
        Me.Picture1.Name = "Picture1"
        Me.Picture1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Picture1.Top = 0!
        Me.Picture1.Width = 0.3937008!
        '
        'EC1_Personal_Details
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 2.362205!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

    End Sub

    ''' <summary>
    ''' Each call advances pos and skips anyone whose Details text comes back empty. Example: with
    ''' indices 0..2 where index 1 gives no text, call one yields 0, call two passes 1 and yields 2,
    ''' and call three hits the bound and sets EOF.
    ''' </summary>
    Private Sub Directory_personal_details_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Cleared first so a row is delivered unless the bound check below ends the data.
        eArgs.EOF = False
        Dim i As Integer
        Do
            pos += 1
            ' If Report_person_id holds no entries, UBound is -1, so the very first call ends the
            ' data.
            If pos > UBound(Startup_Shutdown.Report_person_id) Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            ' Hidden before each person so the icon from the previous person does not carry over
            ' to the next row.
            Picture1.Visible = False
            'add first aid picture
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [qry_group_load] WHERE [Person_ID]=" & Startup_Shutdown.Report_person_id(pos) & ";")
            ' MaxRowSV3 is used as the last row index of the query just opened, with -1 meaning
            ' the person has no group rows.
            If Startup_Shutdown.MaxRowSV3 > -1 Then
                For i = 0 To Startup_Shutdown.MaxRowSV3
                    If CStr(DB_Family_View_Single3.ViewSV3("Group1", i)) = "First Aid Trained" Then
                        Picture1.Visible = True
                        Exit For
                    End If
                Next
            End If
            ' Rebuilds Details from scratch for this person. The called method may also make
            ' Picture1 visible.
            Call Retrieve_Personal_Details_in_one_object_Exchange_Church(Startup_Shutdown.Report_person_id(pos), Startup_Shutdown.Report_Given_Position(pos), Details)

        Loop Until Len(Details.Text) <> 0

        ' Set only after the loop, so the name matches the pos that produced non-empty text.
        P_Name.Text = Startup_Shutdown.Report_Given_Name(pos)

    End Sub

    Private Sub Portrait_details8b_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart
        ' Runs at every page start, passing this report to the shared sub-report setup.
        Call Report_Setup.Setup_Sub_Report(Me)
    End Sub

    ''' <summary>
    ''' Appends one line per field, as Add_Space_String, value and Carriage_R, from cached tables
    ''' "B" and "C" in DtsetMV0. A field is added only when three tests pass: its
    ''' Suppress_data_check flag is 0, its hidden column is False or the matching Hidden_* override
    ''' is -1, and its value is non-empty.
    ''' </summary>
    Public Sub Retrieve_Personal_Details_in_one_object_Exchange_Church(ByVal p_id As Integer, ByVal p_position As Integer, ByRef p_details As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        p_details.Text = ""
        Dim person_rows As Object
        Dim preferred_name As String
        Dim given_name As String
        ' Both name lines appear only in the All_Data_Report mode and only when a preferred name
        ' exists. The given name is never written without the preferred name.
        If Startup_Shutdown.All_Data_Report = -1 Then
            person_rows = Startup_Shutdown.DtsetMV0.Tables("B").Select("person_id=" & p_id)
            If person_rows.length > 0 AndAlso (DB_Common.Vrow(person_rows(0)("preferred_name_hidden")) = False Or Startup_Shutdown.Hidden_Prefer_Given = -1) AndAlso Len(DB_Common.Vrow(person_rows(0)("preferred_name"))) > 0 Then
                preferred_name = DB_Common.Vrow(person_rows(0)("preferred_name"))
                given_name = DB_Common.Vrow(person_rows(0)("name"))
                p_details.Text = p_details.Text & Startup_Shutdown.Add_Space_String & preferred_name & Startup_Shutdown.Carriage_R
                p_details.Text = p_details.Text & Startup_Shutdown.Add_Space_String & given_name & Startup_Shutdown.Carriage_R
            End If
        End If

        Dim contact_rows As Object = Startup_Shutdown.DtsetMV0.Tables("C").Select("person_id=" & p_id)
        Dim birth_date As String
        If contact_rows.length > 0 Then
            If Startup_Shutdown.All_Data_Report = -1 AndAlso (DB_Common.Vrow(contact_rows(0)("title_hidden")) = False Or Startup_Shutdown.Hidden_Title = -1) AndAlso Len(DB_Common.Vrow(contact_rows(0)("title"))) > 0 Then
                p_details.Text = p_details.Text & Startup_Shutdown.Add_Space_String & DB_Common.Vrow(contact_rows(0)("Title")) & Startup_Shutdown.Carriage_R
            End If
            If Report_Names.Suppress_data_check(1) = 0 AndAlso (DB_Common.Vrow(contact_rows(0)("birthdate_hidden")) = False Or Startup_Shutdown.Hidden_Birth = -1) AndAlso Len(DB_Common.Vrow(contact_rows(0)("Birthdate"))) > 0 Then
                birth_date = Common_Dates.Date_Short_Time(DB_Common.Vrow(contact_rows(0)("Birthdate")))
                ' When the formatted date contains "1800" anywhere, its last four characters are
                ' replaced by XXXX.
                If InStr(1, birth_date, "1800") > 0 Then
                    birth_date = CommonFunction.Left1(birth_date, Len(birth_date) - 4) & "XXXX"
                End If
                ' Both trims drop the last five characters. Flag 2 applies to positions below 3
                ' and flag 19 to positions above 2, so each position is governed by exactly one
                ' flag.
                If Report_Names.Suppress_data_check(2) = -1 And p_position < 3 Then
                    birth_date = Left(birth_date, Len(birth_date) - 5)
                End If
                If Report_Names.Suppress_data_check(19) = -1 And p_position > 2 Then
                    birth_date = Left(birth_date, Len(birth_date) - 5)
                End If
                p_details.Text = p_details.Text & Startup_Shutdown.Add_Space_String & birth_date & Startup_Shutdown.Carriage_R
            End If
            If Report_Names.Suppress_data_check(3) = 0 AndAlso (DB_Common.Vrow(contact_rows(0)("middle_hidden")) = False Or Startup_Shutdown.Hidden_middle = -1) AndAlso Len(DB_Common.Vrow(contact_rows(0)("middle_name"))) > 0 Then
                p_details.Text = p_details.Text & Startup_Shutdown.Add_Space_String & DB_Common.Vrow(contact_rows(0)("middle_name")) & Startup_Shutdown.Carriage_R
            End If
            If Report_Names.Suppress_data_check(5) = 0 AndAlso (DB_Common.Vrow(contact_rows(0)("email_hidden")) = False Or Startup_Shutdown.Hidden_personal_email = -1) AndAlso Len(DB_Common.Vrow(contact_rows(0)("Personal_email"))) > 0 Then
                p_details.Text = p_details.Text & Startup_Shutdown.Add_Space_String & DB_Common.Vrow(contact_rows(0)("Personal_email")) & Startup_Shutdown.Carriage_R
            End If
            If Report_Names.Suppress_data_check(4) = 0 AndAlso (DB_Common.Vrow(contact_rows(0)("mobile_hidden")) = False Or Startup_Shutdown.Hidden_personal_phone = -1) AndAlso Len(DB_Common.Vrow(contact_rows(0)("Mobile_phone"))) > 0 Then
                p_details.Text = p_details.Text & Startup_Shutdown.Add_Space_String & DB_Common.Vrow(contact_rows(0)("Mobile_phone")) & Startup_Shutdown.Carriage_R
            End If
            If Report_Names.Suppress_data_check(6) = 0 AndAlso (DB_Common.Vrow(contact_rows(0)("Bussiness_phone_hidden")) = False Or Startup_Shutdown.Hidden_bussiness_phone = -1) AndAlso Len(DB_Common.Vrow(contact_rows(0)("business_phone"))) > 0 Then
                p_details.Text = p_details.Text & Startup_Shutdown.Add_Space_String & DB_Common.Vrow(contact_rows(0)("business_phone")) & Startup_Shutdown.Carriage_R
            End If
            If Report_Names.Suppress_data_check(7) = 0 AndAlso (DB_Common.Vrow(contact_rows(0)("bussiness_email_hidden")) = False Or Startup_Shutdown.Hidden_Bussiness_email = -1) AndAlso Len(DB_Common.Vrow(contact_rows(0)("business_email"))) > 0 Then
                p_details.Text = p_details.Text & Startup_Shutdown.Add_Space_String & DB_Common.Vrow(contact_rows(0)("business_email")) & Startup_Shutdown.Carriage_R
            End If
            If Report_Names.Suppress_data_check(8) = 0 AndAlso (DB_Common.Vrow(contact_rows(0)("bussiness_fax_hidden")) = False Or Startup_Shutdown.Hidden_bussiness_fax = -1) AndAlso Len(DB_Common.Vrow(contact_rows(0)("business_fax"))) > 0 Then
                p_details.Text = p_details.Text & Startup_Shutdown.Add_Space_String & DB_Common.Vrow(contact_rows(0)("business_fax")) & Startup_Shutdown.Carriage_R
            End If
            ' Val turns "0" or non-numeric text into 0, so such years are skipped; a kept value is
            ' labelled "Year:".
            If Report_Names.Suppress_data_check(10) = 0 AndAlso Len(DB_Common.Vrow(contact_rows(0)("School_Year"))) > 0 AndAlso Val(DB_Common.Vrow(contact_rows(0)("School_Year"))) <> 0 Then
                p_details.Text = p_details.Text & "Year:" & Startup_Shutdown.Add_Space_String & DB_Common.Vrow(contact_rows(0)("School_Year")) & Startup_Shutdown.Carriage_R
            End If
        End If

        Dim has_details As Integer
        ' Drops the last two characters left after the final field and marks in has_details that
        ' personal text exists. With two or fewer characters, the text stays as is and has_details
        ' stays 0.
        If Len(p_details.Text) > 2 Then
            p_details.Text = Left(p_details.Text, Len(p_details.Text) - 2)
            has_details = -1
        End If

        Dim groups_text As String = ""
        ' Runs the same group query as FetchData, this time to add group lines to the text.
        DB_Family_View_Single3.OpenSV3("SELECT * FROM [qry_group_load] WHERE [Person_ID]=" & p_id & ";")
        If Startup_Shutdown.MaxRowSV3 > -1 Then
            Dim group_name As String
            For group_index As Integer = 0 To Startup_Shutdown.MaxRowSV3
                group_name = DB_Family_View_Single3.ViewSV3("Group1", group_index)
                ' Only groups named "First Aid Trained" are used. With no personal text yet, this
                ' group name becomes the whole text, the icon is shown and the loop ends, so such
                ' a person still gets a row in FetchData. Otherwise each match adds a new line
                ' after Carriage_R.
                If group_name = "First Aid Trained" Then
                    If has_details = 0 Then
                        Picture1.Visible = True
                        groups_text &= group_name
                        has_details = -1
                        Exit For
                    End If
                    groups_text = groups_text & Startup_Shutdown.Carriage_R & group_name
                End If
            Next
        End If
        ' Group lines are appended after the trim above, so any trailing separator removed there
        ' is not restored.
        If Len(groups_text) > 0 Then
            p_details.Text = p_details.Text & groups_text
        End If
    End Sub

End Class
