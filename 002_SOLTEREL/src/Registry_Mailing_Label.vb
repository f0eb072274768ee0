' Prints address labels, several across a page, from commitment, marriage or funeral registry
' records chosen by pass5. ReportStart reads one label layout row into label_integer and
' label_string, applies it to the page, the columns and the five text boxes, then loads the suburb
' lookup and opens the record query. Each FetchData call either emits a blank leading label or
' moves to the next wanted row and copies its name and address into the class fields.
' Detail1_Format turns those fields into text through Get_Name_Data, and Detail1_BeforePrint
' closes the gap left by an empty second street line. Each marriage row yields two labels, groom
' then bride.
Imports System.Drawing.Printing

Public Class Registry_Mailing_Label

    ''' <summary>
    ''' 0 means the next marriage label is the groom's; 1 means the bride's label from the same row
    ''' is still due, so FetchData must not advance pos.
    ''' </summary>
    Dim marriage_pos As Integer
    Dim extra_surname As Integer
    ''' <summary>
    ''' Layout values in the order load_in_Values reads them: 0 labels across, 1 height, 2 width, 3
    ''' to 8 margins and gaps, 9 to 12 address font, 13 to 17 name options, 18 to 21 name font, 22
    ''' spare1 (where initials are applied).
    ''' </summary>
    Dim label_integer(22) As Integer
    ''' <summary>
    ''' 0 and 1 are the address font name and colour; 2 and 3 are the name font name and colour.
    ''' </summary>
    Dim label_string(3) As String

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
    ''' Counts the blank leading labels already emitted, compared against pass2.
    ''' </summary>
    Dim label_pos As Integer = 0
    ''' <summary>
    ''' -1 marks the current fetch as a blank label, so Detail1_Format leaves the boxes untouched.
    ''' </summary>
    Dim ignore_people As Integer
    ''' <summary>
    ''' Index of the current query row; it starts at -1 so the first increment reads row 0.
    ''' </summary>
    Dim pos As Integer = -1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Mailing_Label_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Any failing step is skipped and the rest still runs; for example, if no layout row is
        ' found, every label_integer value stays 0.
        On Error Resume Next
        ' Blank labels never set these boxes, so clearing them here is what keeps the leading
        ' skipped labels empty.
        people.Text = ""
        street1.Text = ""
        Street2.Text = ""
        suburb.Text = ""
        StateB.Text = ""

        load_in_Values()
        Detail1.KeepTogether = Report_Keep_together

        ' Bottom and right margins stay 0; only left and top are taken from the layout.
        PageSettings.Margins.Bottom = 0
        PageSettings.Margins.Left = 0
        PageSettings.Margins.Right = 0
        PageSettings.Margins.Top = 0

        PageSettings.Margins.Left = MMToInches(Get_Decimal_Value(label_integer(8)))
        PageSettings.Margins.Top = MMToInches(Get_Decimal_Value(label_integer(7)))

        Dim spacing As Single
        ' Gaps lie only between columns, so the spacing is the gap times (columns minus 1); with
        ' any count other than 1 to 3 it stays 0.
        Select Case label_integer(0)
            Case 1 : spacing = 0
            Case 2 : spacing = Get_Decimal_Value(label_integer(6))
            Case 3 : spacing = Get_Decimal_Value(label_integer(6)) * 2
        End Select
        ' For example, 3 columns of width 63.5 with a gap of 2.5 (as Get_Decimal_Value returns
        ' them) give 63.5 × 3 + 5 = 195.5 mm before conversion.
        Me.PrintWidth = MMToInches(((Get_Decimal_Value(label_integer(2)) * label_integer(0)) + spacing))

        Dim pd As New System.Drawing.Printing.PrintDocument
        Dim kind As Integer = pd.DefaultPageSettings.PaperSize.Kind
        Me.PageSettings.PaperKind = PaperKind.A4 'default

        ' Stays 0 unless the default printer's paper matches one of the five named kinds; -1 is
        ' the VB True value.
        Dim success As Integer

        If kind = PaperKind.A3 Then Me.PageSettings.PaperKind = PaperKind.A3 : success = -1
        If kind = PaperKind.A4 Then Me.PageSettings.PaperKind = PaperKind.A4 : success = -1
        If kind = PaperKind.A5 Then Me.PageSettings.PaperKind = PaperKind.A5 : success = -1
        If kind = PaperKind.Letter Then Me.PageSettings.PaperKind = PaperKind.Letter : success = -1
        If kind = PaperKind.Legal Then Me.PageSettings.PaperKind = PaperKind.Legal : success = -1

        If success = 0 Then
            Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Custom
            ' PaperSize dimensions are in hundredths of an inch, and × 0.254 turns them into
            ' millimetres; for example, 850 becomes 215.9 mm, then is converted back to inches.
            Me.PageSettings.PaperHeight = MMToInches(pd.DefaultPageSettings.PaperSize.Height * 0.254)
            Me.PageSettings.PaperWidth = MMToInches(pd.DefaultPageSettings.PaperSize.Width * 0.254)
        End If

        people.Left = MMToInches(Get_Decimal_Value(label_integer(3)))
        street1.Left = MMToInches(Get_Decimal_Value(label_integer(3)))
        Street2.Left = MMToInches(Get_Decimal_Value(label_integer(3)))
        suburb.Left = MMToInches(Get_Decimal_Value(label_integer(3)))
        StateB.Left = MMToInches(Get_Decimal_Value(label_integer(3)))

        ' Name box is pushed down by the label's top margin; the address lines stack beneath it
        ' with 1 mm gaps, which Detail1_BeforePrint later replaces with no gap.
        people.Top = people.Top + MMToInches(Get_Decimal_Value(label_integer(4)))
        street1.Top = people.Top + people.Height + MMToInches(1)
        Street2.Top = street1.Top + street1.Height + MMToInches(1)
        suburb.Top = Street2.Top + Street2.Height + MMToInches(1)
        StateB.Top = suburb.Top + suburb.Height + MMToInches(1)

        ' The name line uses the n_ font settings (18 to 21 and strings 2 and 3), while the
        ' address lines share the plain font settings.
        Setup_Report_font(people, label_string(2), label_integer(18), label_integer(19), label_integer(20), label_integer(21), 0, label_string(3))
        Setup_Report_font(street1, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))
        Setup_Report_font(Street2, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))
        Setup_Report_font(suburb, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))
        Setup_Report_font(StateB, label_string(0), label_integer(9), label_integer(10), label_integer(11), label_integer(12), 0, label_string(1))

        Detail1.ColumnCount = label_integer(0)
        Detail1.ColumnSpacing = MMToInches(Get_Decimal_Value(label_integer(6)))
        ' Each row's pitch is the label height plus the vertical gap.
        Detail1.Height = MMToInches(Get_Decimal_Value(label_integer(1)) + Get_Decimal_Value(label_integer(5)))
        people.Width = MMToInches(Get_Decimal_Value(label_integer(2)))
        street1.Width = MMToInches(Get_Decimal_Value(label_integer(2)))
        Street2.Width = MMToInches(Get_Decimal_Value(label_integer(2)))
        suburb.Width = MMToInches(Get_Decimal_Value(label_integer(2)))
        StateB.Width = MMToInches(Get_Decimal_Value(label_integer(2)))

        Dim Qry_label(0) As String
        Dim type(0) As String
        Qry_label(0) = "Qry_suburb_list"
        type(0) = "E"
        ' Requested under table name E, the same name FetchData reads from DtsetMV0 to turn
        ' Suburb_id into a suburb name.
        Report_DB(Qry_label, type)

        ' PassH is spliced between the table name and Order By, so it supplies any filter clause;
        ' a pass5 other than 1 to 3 opens no query.
        Select Case pass5

            Case 1 : OpenSV("SELECT * FROM Tbl_Registry_Commitment_Table " & PassH & " Order By Surname,Given;")
            Case 2 : OpenSV("SELECT * FROM Tbl_Registry_Marriage_Table " & PassH & " Order By Groom_Surname,Groom_Given")
            Case 3 : OpenSV("SELECT * FROM Tbl_Registry_funeral_Table " & PassH & " Order By Surname,Given")

        End Select

    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Every field is reset per fetch so values from the previous record cannot leak onto a
        ' blank or shorter label.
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

        ' Set before the blank-label check so that skipped label positions still count as records
        ' and take up a label slot.
        eArgs.EOF = False
        ' For example, with pass2 = 3 the first three fetches return blank labels, and the fourth
        ' reads row 0.
        If pass2 > label_pos Then
            label_pos += 1
            ignore_people = -1
            Exit Sub
        End If
        ignore_people = 0

        Dim id As Integer
        Dim suburb_id As Integer
        Dim code As Object
        Dim success As Integer

nexty:
        ' For the bride half of a marriage row, pos is left unchanged so the same row is read
        ' again.
        If pass5 <> 2 OrElse marriage_pos <> 1 Then
            pos += 1
            ' Past the last row the report ends.
            If pos > MaxRowSV Then
                surname = ""
                primary_name = ""
                Primary_title = ""
                streetA = ""
                streetB = ""
                postcode = ""
                State_address = ""
                eArgs.EOF = True
                Exit Sub
            End If
        End If
        eArgs.EOF = False

        Select Case pass5
            Case 1
                id = ViewSV("commitment_Record_id", pos)
                surname = ViewSV("Surname", pos)
                primary_name = ViewSV("Given", pos)
                Primary_title = ViewSV("Title", pos)
                streetA = ViewSV("Street1", pos)
                streetB = ViewSV("Street2", pos)
                postcode = ViewSV("Post_Code", pos)
                State_address = ViewSV("State", pos)
                suburb_id = ViewSV("Suburb_id", pos)
                ' Select returns a DataRow array; an unknown suburb id gives an empty array and an
                ' empty suburb.
                code = DtsetMV0.Tables("E").Select("Suburb_id =" & suburb_id)
                If code.length > 0 Then
                    suburbC = Vrow(code(0)("Suburb"))
                Else
                    suburbC = ""
                End If
                country = ""
            Case 2
                ' Alternates per fetch: the groom sets marriage_pos to 1 and the bride resets it
                ' to 0, so each row prints twice.
                If marriage_pos = 0 Then
                    marriage_pos = 1
                    id = ViewSV("Marriage_Record_id", pos)
                    surname = ViewSV("Groom_Surname", pos)
                    primary_name = ViewSV("Groom_Given", pos)
                    Primary_title = ViewSV("Groom_Title", pos)
                    streetA = ViewSV("Groom_Street1", pos)
                    streetB = ViewSV("Groom_Street2", pos)
                    postcode = ViewSV("Groom_Post_Code", pos)
                    State_address = ViewSV("Groom_State", pos)
                    suburb_id = ViewSV("Groom_Suburb_id", pos)
                    code = DtsetMV0.Tables("E").Select("Suburb_id =" & suburb_id)
                    If code.length > 0 Then
                        suburbC = Vrow(code(0)("Suburb"))
                    Else
                        suburbC = ""
                    End If
                    country = ""

                Else
                    marriage_pos = 0
                    id = ViewSV("Marriage_Record_id", pos)
                    surname = ViewSV("Bride_Surname", pos)
                    primary_name = ViewSV("Bride_Given", pos)
                    Primary_title = ViewSV("Bride_Title", pos)
                    streetA = ViewSV("Bride_Street1", pos)
                    streetB = ViewSV("Bride_Street2", pos)
                    postcode = ViewSV("Bride_Post_Code", pos)
                    State_address = ViewSV("Bride_State", pos)
                    suburb_id = ViewSV("Bride_Suburb_id", pos)
                    code = DtsetMV0.Tables("E").Select("Suburb_id =" & suburb_id)
                    If code.length > 0 Then
                        suburbC = Vrow(code(0)("Suburb"))
                    Else
                        suburbC = ""
                    End If
                    country = ""
                End If
            Case 3
                id = ViewSV("funeral_Record_id", pos)
                surname = ViewSV("Rel_Surname", pos)
                primary_name = ViewSV("Rel_Given", pos)
                Primary_title = ViewSV("Rel_Title", pos)
                streetA = ViewSV("Street1", pos)
                streetB = ViewSV("Street2", pos)
                postcode = ViewSV("Post_Code", pos)
                State_address = ViewSV("State", pos)
                suburb_id = ViewSV("Suburb_id", pos)
                code = DtsetMV0.Tables("E").Select("Suburb_id =" & suburb_id)
                If code.length > 0 Then
                    suburbC = Vrow(code(0)("Suburb"))
                Else
                    suburbC = ""
                End If
                country = ""
        End Select


        ' When pass16 is -1, only records whose id is in Global_pass1 are printed; others jump
        ' back to nexty for the next label. For marriages this skips the groom then the bride
        ' before moving on.
        If pass16 = -1 Then
            success = 0
            For x = 0 To UBound(Global_pass1)
                If id = Global_pass1(x) Then
                    success = -1
                    Exit For
                End If
            Next
            If success = 0 Then GoTo nexty
        End If

        ' With spare1 at -1, initials are taken here; Get_Name_Data only takes them when spare1 is
        ' 0, so a name is never cut twice. For example, "Margaret" becomes "M ".
        If label_integer(22) = -1 Then
            If label_integer(15) = -1 Then 'Initial_Only
                If Len(primary_name) > 0 Then primary_name = Microsoft.VisualBasic.Left(primary_name, 1) + " "
                If Len(secondary_name) > 0 Then secondary_name = Microsoft.VisualBasic.Left(secondary_name, 1) + " "
            End If
        End If

    End Sub
    ''' <summary>
    ''' Loads row label_Tag_id of Tbl_Label_data into the layout arrays; if no row exists, the
    ''' arrays keep their previous values.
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
    ''' Re-stacks the lines with no gap between them; when Street2 is empty, suburb moves up into
    ''' its place and Street2 keeps its old position with no text.
    ''' </summary>
    Private Sub Detail1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.BeforePrint
        'utilize the vertical space of missing or shortened lines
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

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' Skipped leading labels keep whatever text the boxes already hold, which is empty from
        ' ReportStart.
        If ignore_people <> -1 Then

            people.Text = ""
            street1.Text = ""
            Street2.Text = ""
            suburb.Text = ""
            StateB.Text = ""

            ' Passes the shared out field by reference, so Get_Name_Data appends to the value
            ' FetchData cleared.
            Get_Name_Data(out)
            people.Text = out

            ' Address lines are filled only when Include_Address is -1; otherwise the label shows
            ' the name alone.
            If label_integer(16) = -1 Then
                If address_format = 0 Then
                    street1.Text = streetA
                    Street2.Text = streetB
                    ' When Mailing_Label_State_Only is nonzero, the state is folded into the
                    ' suburb line, for example "Suburb STATE 2000", and the last line is left
                    ' blank.
                    If Mailing_Label_State_Only = 0 Then
                        suburb.Text = suburbC & " " & postcode
                        StateB.Text = State_address
                    Else
                        If Len(State_address) > 0 Then
                            suburb.Text = suburbC & " " & State_address & " " & postcode
                        Else
                            suburb.Text = suburbC & " " & postcode
                        End If
                        StateB.Text = ""
                    End If
                Else
                    ' In the other address format the suburb stands alone and the state and
                    ' postcode share the last line.
                    street1.Text = streetA
                    Street2.Text = streetB
                    suburb.Text = suburbC
                    StateB.Text = State_address & " " & postcode
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Changes the name and title fields in place, adding trailing spaces and dropping parts, so it
    ''' relies on FetchData resetting them for each record.
    ''' </summary>
    Sub Get_Name_Data(ByRef out As String)

        If Primary_title = Nothing Then Primary_title = ""
        If Secondary_title = Nothing Then Secondary_title = ""
        If primary_name = Nothing Then primary_name = ""
        If secondary_name = Nothing Then secondary_name = ""

        ' Titles carry their own trailing space, so later joins add no separator before a name.
        If Len(Primary_title) > 0 Then Primary_title = Primary_title + " "
        If Len(Secondary_title) > 0 Then Secondary_title = Secondary_title + " "

        'initial only
        If label_integer(22) = 0 Then
            If label_integer(15) = -1 Then 'Initial_Only
                If Len(primary_name) > 0 Then primary_name = Microsoft.VisualBasic.Left(primary_name, 1) + " "
                If Len(secondary_name) > 0 Then secondary_name = Microsoft.VisualBasic.Left(secondary_name, 1) + " "
            End If
        End If

        If label_integer(17) = 0 Then  'dont include title
            Primary_title = ""
            Secondary_title = ""
        End If

        ' With first_person_name at -1 and any title present, a first name suppresses the second
        ' name, and two titles share the one first name.
        If label_integer(13) = -1 Then

            If Len(Primary_title) > 0 Or Len(Secondary_title) > 0 Then
                If Len(primary_name) > 0 Then
                    secondary_name = ""
                End If
                If Len(Primary_title) > 0 And Len(Secondary_title) > 0 And Len(primary_name) > 0 Then
                    out = Primary_title & " & " & Secondary_title & primary_name
                ElseIf Len(primary_name) > 0 Then
                    out = Primary_title & primary_name
                Else
                    out = Secondary_title & secondary_name
                End If
            ElseIf Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                out = Primary_title & primary_name & " & " & Secondary_title & secondary_name
            ElseIf Len(primary_name) > 0 Then
                out = Primary_title & primary_name
            ElseIf Len(secondary_name) > 0 Then
                out = Secondary_title & secondary_name
            End If

        Else
            ' When only one name exists, the later check wins; if both are missing, out stays
            ' empty for the fallback below.
            If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                out = Primary_title & primary_name & " & " & Secondary_title & secondary_name
            Else
                If Len(primary_name) > 0 Then
                    out = Primary_title & primary_name
                End If
                If Len(secondary_name) > 0 Then
                    out = Secondary_title & secondary_name
                End If
            End If
        End If

        ' Fallback for when the branches above left nothing, such as first_person_name mode with
        ' no title and no names.
        If Len(out) = 0 Then
            If Len(primary_name) > 0 And Len(secondary_name) > 0 Then
                out = Primary_title & primary_name & " & " & Secondary_title & secondary_name
            Else
                If Len(primary_name) > 0 Then
                    out = Primary_title & primary_name
                End If
                If Len(secondary_name) > 0 Then
                    out = Secondary_title & secondary_name
                End If
            End If
        End If
        ' now add the surname(s)
        If extra_surname = 0 Then
            ' Adds a space even when out is empty, so a label with only a surname starts with a
            ' space.
            out = out & " " & surname
        End If
        ' "& Family" is added only when And_Family is -1 and children_name holds text.
        If label_integer(14) = -1 Then
            If Len(children_name) > 0 Then
                out = out & " & Family"
            End If
        End If
    End Sub

End Class
