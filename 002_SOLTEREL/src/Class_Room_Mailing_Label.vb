''' <summary>
''' Prints mailing labels for a class-room selection, up to three across a page. ReportStart loads
''' one stored label layout through load_in_Values and uses it to size the page, the margins, the
''' columns and the five text boxes. It then sets Table_Switch slots according to
''' Class_Room_Label_Mode and calls Setup_Class_Report_Data_Tables. FetchData first returns pass2
''' blank labels, then walks Master_Table through pos, skipping rows the tagging filter rejects, and
''' calls Find_Address_Details to fill the class-level name and address fields. Format copies those
''' fields into the text boxes, and BeforePrint restacks the boxes so an empty second street line
''' leaves no gap.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Class_Room_Mailing_Label
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' people holds the name line and the four boxes below hold address lines. ReportStart gives
    ''' all five their left edge, width and top from the loaded label settings.
    ''' </summary>
    Private WithEvents people As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents street1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Street2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents suburb As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents StateB As GrapeCity.ActiveReports.SectionReportModel.TextBox

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Class_Room_Mailing_Label))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.people = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.street1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Street2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.suburb = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.StateB = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.people, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.street1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Street2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.suburb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StateB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanGrow = False
        Me.Detail1.ColumnCount = 3
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.people, Me.Alpha_Label, Me.street1, Me.Street2, Me.suburb, Me.StateB})
        Me.Detail1.Height = 1.051772!
        Me.Detail1.Name = "Detail1"
        '
        'people
        '
        Me.people.CanShrink = True
        Me.people.Height = 0.1775591!
        Me.people.Left = 0!
        Me.people.Name = "people"
        Me.people.Style = "text-align: left; vertical-align: middle"
        Me.people.Text = "People"
        Me.people.Top = 0!
        Me.people.Width = 5.681497!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.8039371!
        Me.Alpha_Label.Left = 5.973229!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "Alpha_Label is not used in this report but is here so you can get data, it is set" &
    " to be invisible"
        Me.Alpha_Label.Top = 0.111811!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 2.075197!
        '
        'street1
        '
        Me.street1.CanShrink = True
        Me.street1.Height = 0.1775591!
        Me.street1.Left = 0!
        Me.street1.Name = "street1"
        Me.street1.Style = "vertical-align: middle"
        Me.street1.Text = "Street1"
        Me.street1.Top = 0.1779528!
        Me.street1.Width = 5.681497!
        '
        'Street2
        '
        Me.Street2.CanShrink = True
        Me.Street2.Height = 0.1775591!
        Me.Street2.Left = 0!
        Me.Street2.Name = "Street2"
        Me.Street2.Style = "vertical-align: middle"
        Me.Street2.Text = "Street2"
        Me.Street2.Top = 0.3555118!
        Me.Street2.Width = 5.681497!
        '
        'suburb
        '
        Me.suburb.CanShrink = True
        Me.suburb.Height = 0.1775591!
        Me.suburb.Left = 0!
        Me.suburb.Name = "suburb"
        Me.suburb.Style = "vertical-align: middle"
        Me.suburb.Text = "Suburb"
        Me.suburb.Top = 0.56063!
        Me.suburb.Width = 5.681497!
        '
        'StateB
        '
        Me.StateB.CanShrink = True
        Me.StateB.Height = 0.1775591!
        Me.StateB.Left = 0!
        Me.StateB.Name = "StateB"
        Me.StateB.Style = "vertical-align: middle"
        Me.StateB.Text = "State"
        Me.StateB.Top = 0.738189!
        Me.StateB.Width = 5.681497!
        '
        'Class_Room_Mailing_Label
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.148032!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
    "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
    "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) &
    "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.people, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.street1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Street2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.suburb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StateB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Dim marriage_pos As Integer

    Dim extra_surname As Integer

    ''' <summary>
    ''' Slots 0 to 22 are filled in load_in_Values from columns of Tbl_Label_data. Slot 0 is the
    ''' label count across, 1 to 8 are sizes and gaps, 9 to 12 the address font, 13 to 17 flags, and
    ''' 18 to 21 the name font.
    ''' </summary>
    Dim label_integer(22) As Integer
    ''' <summary>
    ''' Slots 0 and 1 hold the address font and colour names; slots 2 and 3 hold the same for the
    ''' name line.
    ''' </summary>
    Dim label_string(3) As String

    Dim Title As String
    ''' <summary>
    ''' These fields hold one label's values. FetchData clears them on every call and fills them,
    ''' and Format then reads them.
    ''' </summary>
    Dim surname As String = ""
    Dim primary_name As String = ""
    Dim Primary_title As String = ""

    Dim secondary_name As String = ""
    Dim Secondary_title As String = ""
    Dim children_name As String = ""

    Dim out As String = ""

    Dim streetA As String = ""
    Dim streetB As String = ""
    Dim suburbC As String = ""
    Dim State_address As String = ""
    Dim country As String = ""
    Dim postcode As String = ""

    ''' <summary>
    ''' Counts the blank labels already returned, so that FetchData can skip pass2 label positions
    ''' before the first real row.
    ''' </summary>
    Dim label_pos As Integer = 0
    ''' <summary>
    ''' Set by FetchData so that Format leaves the boxes alone for a blank label. Blank labels all
    ''' come before the first row, so the boxes still hold the empty text set in ReportStart.
    ''' </summary>
    Dim ignore_people As Integer

    ''' <summary>
    ''' Index of the current Master_Table row, -1 before the first row. It goes back to -1 at the
    ''' end of the data so a second run starts from the top.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub Mailing_Label_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd


    End Sub

    ''' <summary>
    ''' On Error Resume Next lets every later step run even if one fails. If load_in_Values finds no
    ''' label row, every label_integer slot keeps its earlier value, which is zero on the first run.
    ''' </summary>
    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        On Error Resume Next
        Dim what As Integer
        Dim extra_width As Single
        Dim printdimension As Integer

        Title = ""
        people.Text = ""
        street1.Text = ""
        Street2.Text = ""
        suburb.Text = ""
        StateB.Text = ""

        load_in_Values()

        Detail1.KeepTogether = Report_Keep_together

        PageSettings.Margins.Bottom = 0
        PageSettings.Margins.Left = 0
        PageSettings.Margins.Right = 0
        PageSettings.Margins.Top = 0

        ' Margins are first zeroed and then only left and top are set, from the stored Page_Left
        ' and Page_Top values converted to inches.
        PageSettings.Margins.Left = MMToInches(Get_Decimal_Value(label_integer(8)))
        PageSettings.Margins.Top = MMToInches(Get_Decimal_Value(label_integer(7)))
        ' n labels across leave n-1 gaps between them, so extra_width holds zero, one or two
        ' Gap_Across values. Any other count leaves it at 0.
        Select Case label_integer(0)
            Case 1
                extra_width = 0
            Case 2
                extra_width = Get_Decimal_Value(label_integer(6))
            Case 3
                extra_width = Get_Decimal_Value(label_integer(6)) * 2
        End Select

        ' The print width is one label width times the count plus the gaps. For example, with 3
        ' labels of width w and gap g this gives 3w + 2g before conversion to inches.
        PrintWidth = MMToInches(Get_Decimal_Value(label_integer(2)) * label_integer(0) + extra_width)
        Dim PD As Printing.PrintDocument = New Printing.PrintDocument
        ' The paper size comes from the default printer's settings. A3, A4, A5, Letter and Legal
        ' are copied as they are; any other kind falls through to a custom size.
        what = PD.DefaultPageSettings.PaperSize.Kind
        PageSettings.PaperKind = Printing.PaperKind.A4
        Select Case what
            Case Printing.PaperKind.A3
                PageSettings.PaperKind = Printing.PaperKind.A3
                printdimension = TRUE
            Case Printing.PaperKind.A4
                PageSettings.PaperKind = Printing.PaperKind.A4
                printdimension = TRUE
            Case Printing.PaperKind.A5
                PageSettings.PaperKind = Printing.PaperKind.A5
                printdimension = TRUE
            Case Printing.PaperKind.Letter
                PageSettings.PaperKind = Printing.PaperKind.Letter
                printdimension = TRUE
            Case Printing.PaperKind.Legal
                PageSettings.PaperKind = Printing.PaperKind.Legal
                printdimension = TRUE
        End Select
        ' printdimension starts at 0 and changes only in the cases above. PaperSize gives
        ' hundredths of an inch, so multiplying by 0.254 gives millimetres, for example 1100 *
        ' 0.254 = 279.4.
        If printdimension = 0 Then
            PageSettings.PaperKind = Printing.PaperKind.Custom
            PageSettings.PaperHeight = MMToInches(PD.DefaultPageSettings.PaperSize.Height * 0.254)
            PageSettings.PaperWidth = MMToInches(PD.DefaultPageSettings.PaperSize.Width * 0.254)
        End If

        people.Left = MMToInches(Get_Decimal_Value(label_integer(3)))

        street1.Left = MMToInches(Get_Decimal_Value(label_integer(3)))
        Street2.Left = MMToInches(Get_Decimal_Value(label_integer(3)))
        suburb.Left = MMToInches(Get_Decimal_Value(label_integer(3)))
        StateB.Left = MMToInches(Get_Decimal_Value(label_integer(3)))

        ' The name line moves down by Top_Margin and each address line is stacked 1 mm below the
        ' one above. Detail1_BeforePrint later resets these tops with no gap.
        people.Top += MMToInches(Get_Decimal_Value(label_integer(4)))
        street1.Top = people.Top + people.Height + MMToInches(1)
        Street2.Top = street1.Top + street1.Height + MMToInches(1)
        suburb.Top = Street2.Top + Street2.Height + MMToInches(1)
        StateB.Top = suburb.Top + suburb.Height + MMToInches(1)

        ' The name line uses the n_ font settings, slots 18 to 21 with strings 2 and 3. The four
        ' address lines share slots 9 to 12 with strings 0 and 1.
        Setup_Report_font(people, label_string(2), label_integer(18), label_integer(19), label_integer(20), label_integer(21), 0, label_string(3))

        Setup_Report_font(street1, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))
        Setup_Report_font(Street2, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))
        Setup_Report_font(suburb, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))
        Setup_Report_font(StateB, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))

        Detail1.ColumnCount = label_integer(0)
        Detail1.ColumnSpacing = MMToInches(Get_Decimal_Value(label_integer(6)))

        ' The section height is the label height plus Gap_down, so the vertical gap sits inside
        ' each detail row.
        Detail1.Height = MMToInches(Get_Decimal_Value(label_integer(1)) + Get_Decimal_Value(label_integer(5)))

        people.Width = MMToInches(Get_Decimal_Value(label_integer(2)))

        street1.Width = MMToInches(Get_Decimal_Value(label_integer(2)))
        Street2.Width = MMToInches(Get_Decimal_Value(label_integer(2)))
        suburb.Width = MMToInches(Get_Decimal_Value(label_integer(2)))
        StateB.Width = MMToInches(Get_Decimal_Value(label_integer(2)))


        ' Mode 1 sets switch slot 1, mode 2 sets slot 8, and slots 2 to 4 are always set. This
        ' happens before Setup_Class_Report_Data_Tables is called.
        If Class_Room_Label_Mode = 1 Then Table_Switch(1) = TRUE
        If Class_Room_Label_Mode = 2 Then Table_Switch(8) = TRUE

        Table_Switch(2) = TRUE
        Table_Switch(3) = TRUE
        Table_Switch(4) = TRUE

        Setup_Class_Report_Data_Tables()

    End Sub

    ''' <summary>
    ''' While label_pos is below pass2, each call counts one blank label and returns without moving
    ''' pos. For example, with pass2 = 2 the first two calls give blanks and the third reads data.
    ''' </summary>
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Title = ""
        surname = ""
        primary_name = ""
        Primary_title = ""


        secondary_name = ""
        Secondary_title = ""
        children_name = ""
        out = ""

        streetA = ""
        streetB = ""
        suburbC = ""
        State_address = ""
        country = ""
        postcode = ""

        eArgs.EOF = False
        If pass2 > label_pos Then
            label_pos += 1
            ignore_people = True
            Return
        End If
        ignore_people = 0

        ' Skips rows whose id, taken from the column the mode picks, gives 0 from
        ' Class_Room_Tagging_filter_find. A mode other than 1 to 3 accepts every row. Moving past
        ' the last row ends the report.
        Do
            pos += 1
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                pos = -1
                Return
            End If
            eArgs.EOF = False
            Select Case Class_Room_Label_Mode
                Case 1
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Student_Id"))) = 0 Then Continue Do
                Case 2
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("adult_Id"))) = 0 Then Continue Do
                Case 3
                    If Class_Room_Tagging_filter_find(Val(Master_Table.Rows(pos).Item("Teacher_Id"))) = 0 Then Continue Do

            End Select
            Exit Do
        Loop

        ' This must run after pos has settled on a row, because it reads that row and sets Title,
        ' which is used just below.
        Find_Address_Details()

        surname = Master_Table.Rows(pos).Item("Surname")
        primary_name = Master_Table.Rows(pos).Item("Name")
        ' Flag 15 cuts the given name to its first character. Flag 17 adds the title in front, but
        ' only when one was found.
        If label_integer(15) = TRUE Then primary_name = Left1(primary_name, 1)
        If label_integer(17) = TRUE AndAlso Len(Title) > 0 Then primary_name = Title + " " + primary_name

    End Sub

    ''' <summary>
    ''' The query uses the first row matching label_Tag_id. With no row, both arrays keep their
    ''' earlier contents.
    ''' </summary>
    Sub load_in_Values()

        OpenGSV2("SELECT * FROM [Tbl_Label_data] Where [ID] =" & label_Tag_id & ";")

        If MaxrowsGSV2 > -1 Then
            label_integer(0) = ViewGSV2("Label_amount", 0)
            label_integer(1) = ViewGSV2("Height", 0)
            label_integer(2) = ViewGSV2("width", 0)
            label_integer(3) = ViewGSV2("Left_Margin", 0)
            label_integer(4) = ViewGSV2("Top_Margin", 0)
            label_integer(5) = ViewGSV2("Gap_down", 0)
            label_integer(6) = ViewGSV2("Gap_Across", 0)
            label_integer(7) = ViewGSV2("Page_Top", 0)
            label_integer(8) = ViewGSV2("Page_Left", 0)

            label_integer(9) = ViewGSV2("font_size", 0)
            label_integer(10) = ViewGSV2("bold", 0)
            label_integer(11) = ViewGSV2("Italic", 0)
            label_integer(12) = ViewGSV2("Underline", 0)
            label_integer(13) = ViewGSV2("first_person_name", 0)
            label_integer(14) = ViewGSV2("And_Family", 0)
            label_integer(15) = ViewGSV2("Initial_only", 0)
            label_integer(16) = ViewGSV2("Include_Address", 0)
            label_integer(17) = ViewGSV2("Include_title", 0)
            label_integer(18) = ViewGSV2("n_font_size", 0)
            label_integer(19) = ViewGSV2("n_bold", 0)
            label_integer(20) = ViewGSV2("n_Italic", 0)
            label_integer(21) = ViewGSV2("n_Underline", 0)
            label_integer(22) = ViewGSV2("spare1", 0)

            label_string(0) = ViewGSV2("Font_Name", 0)
            label_string(1) = ViewGSV2("Colour_Name", 0)
            label_string(2) = ViewGSV2("n_Font_Name", 0)
            label_string(3) = ViewGSV2("n_Colour_Name", 0)
        End If

    End Sub

    ''' <summary>
    ''' Restacks the lines directly under the name line. When Street2 is empty, suburb moves up into
    ''' its place and Street2 keeps its own top but prints empty.
    ''' </summary>
    Private Sub Detail1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.BeforePrint

        If Len(Street2.Text) = 0 Then
            street1.Top = people.Top + people.Height
            suburb.Top = street1.Top + street1.Height
            StateB.Top = suburb.Top + suburb.Height
        Else
            street1.Top = people.Top + people.Height
            Street2.Top = street1.Top + street1.Height
            suburb.Top = Street2.Top + Street2.Height
            StateB.Top = suburb.Top + suburb.Height
        End If

    End Sub

    ''' <summary>
    ''' Returns early for blank labels. Otherwise the name line is always the given name, a space
    ''' and the surname, and address lines are filled only when flag 16 is set.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        If ignore_people = TRUE Then Return

        people.Text = ""
        street1.Text = ""
        Street2.Text = ""
        suburb.Text = ""
        StateB.Text = ""

        people.Text = primary_name + " " + surname

        If label_integer(16) = TRUE Then
            ' With address_format 0, the suburb line carries the postcode and the state goes on
            ' the last line. If Mailing_Label_State_Only is set, a non-empty state joins the
            ' suburb line instead, for example "Hill ST 1234", and the last line stays empty.
            If address_format = 0 Then
                street1.Text = streetA
                Street2.Text = streetB

                If Mailing_Label_State_Only = 0 Then
                    suburb.Text = suburbC + Chr(32) + postcode
                    StateB.Text = State_address
                Else
                    If Len(State_address) > 0 Then
                        suburb.Text = suburbC + Chr(32) + State_address + Chr(32) + postcode
                    Else
                        suburb.Text = suburbC + Chr(32) + postcode
                    End If
                    StateB.Text = ""
                End If

            Else
                ' Any other format puts the suburb alone on its line and the state with the
                ' postcode on the last line.
                street1.Text = streetA
                Street2.Text = streetB
                suburb.Text = suburbC
                StateB.Text = State_address + Chr(32) + postcode
            End If
        End If


    End Sub


    ''' <summary>
    ''' In modes 1 and 2 the row's Mode column chooses the source; mode 3 always uses the family
    ''' path. The family path reads table D by Surname_id and prefers the postal street, falling
    ''' back to the residential one when the postal street is blank. Suburb and postcode then come
    ''' from table E rows of Type 1 for residential or Type 2 for postal. Title comes from table C
    ''' by Person_Id.
    ''' </summary>
    Sub Find_Address_Details()
        Dim surnameids As Integer
        Dim find As String
        Dim found As Object

        Dim B_system_pos As Integer
        Dim person_id As Integer

        surnameids = Val(Master_Table.Rows(pos).Item("Surname_Id"))

        If Class_Room_Label_Mode = 1 Or Class_Room_Label_Mode = 2 Then
            B_system_pos = Master_Table.Rows(pos).Item("Mode")
        Else
            B_system_pos = 1
        End If

        If B_system_pos = 1 Then

            find = "Surname_id=" + Str(surnameids)
            found = DtsetMV0.Tables("D").Select(find)
            If found.length > 0 Then
                If Len(Trim(Vrow(found(0).Item("Post_street")))) = 0 Then        'post
                    streetA = Trim(Vrow(found(0).Item("Res_street")))
                    streetB = Trim(Vrow(found(0).Item("Res_street2")))
                    State_address = Trim(Vrow(found(0).Item("Res_state")))
                    country = Trim(Vrow(found(0).Item("Res_country")))

                    find = "Surname_id=" + Str(surnameids) + " AND Type = 1"
                    found = DtsetMV0.Tables("E").Select(find)
                    If found.length > 0 Then
                        suburbC = Trim(Vrow(found(0).Item("suburb")))
                        postcode = Trim(Vrow(found(0).Item("postcode_var")))
                    End If
                Else
                    streetA = Trim(Vrow(found(0).Item("Post_street")))
                    streetB = Trim(Vrow(found(0).Item("Post_street2")))
                    State_address = Trim(Vrow(found(0).Item("Post_state")))
                    country = Trim(Vrow(found(0).Item("Post_country")))

                    find = "Surname_id=" + Str(surnameids) + " AND Type = 2"
                    found = DtsetMV0.Tables("E").Select(find)
                    If found.length > 0 Then

                        suburbC = Trim(Vrow(found(0).Item("suburb")))
                        postcode = Trim(Vrow(found(0).Item("postcode_var")))
                    End If
                End If
            End If

            person_id = Val(Master_Table.Rows(pos).Item("Person_Id"))
            find = "person_id=" + Str(person_id)
            found = DtsetMV0.Tables("C").Select(find)
            If found.length > 0 Then Title = Vrow(found(0).Item("Title"))

        Else

            Select Case Class_Room_Label_Mode
                Case 1

                    person_id = Val(Master_Table.Rows(pos).Item("Student_Id"))
                    find = "student_id=" + Str(person_id)
                    found = DtsetMV0.Tables("B").Select(find)
                    If found.length <= 0 Then Return

                    streetA = Vrow(found(0).Item("Street"))
                    suburbC = Vrow(found(0).Item("Suburb"))
                    postcode = Vrow(found(0).Item("Post"))
                    Title = Vrow(found(0).Item("Title"))

                Case 2

                    person_id = Val(Master_Table.Rows(pos).Item("Adult_Id"))
                    find = "adult_id=" + Str(person_id)
                    found = DtsetMV0.Tables("I").Select(find)
                    If found.length > 0 Then
                        streetA = Vrow(found(0).Item("Street"))
                        suburbC = Vrow(found(0).Item("Suburb"))
                        postcode = Vrow(found(0).Item("Post"))
                        Title = Vrow(found(0).Item("Title"))
                    End If

            End Select
        End If

    End Sub

End Class
