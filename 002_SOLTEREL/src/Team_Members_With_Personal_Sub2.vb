' Fills one detail section per person listed in the shared report arrays, acting as an unbound
' section report driven by its own row counter. ReportStart clears every text box, and each
' FetchData call then moves the counter, loads that person's contact and address details, and sets
' the boxes and their captions. Address parts are joined into one residential line and one postal
' line. The counter `pos` is the only state kept between calls, and it returns to -1 once the
' arrays are used up, so the report can be run again.
Partial Public Class Team_Members_With_Personal_Sub2

    ''' <summary>
    ''' Index of the record being fetched, where -1 means no record has been read yet. FetchData
    ''' adds one before reading, so the first record fetched is index 0.
    ''' </summary>
    Private pos As Integer = -1

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
    End Sub

    ''' <summary>
    ''' ActiveReports calls this once per detail record and stops asking for data when EOF is set to
    ''' True.
    ''' </summary>
    Private Sub Sub_Group_address_details_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Marks a record as present by default, so only the end-of-array check below stops the
        ' report.
        eArgs.EOF = False

        ' Boxes are blanked before the end check, so a fetch that ends the report leaves no text
        ' from the previous person.
        r_Email.Text = ""
        r_mobile.Text = ""
        r_home_phone.Text = ""
        r_address.Text = ""
        p_address.Text = ""
        r_Name.Text = ""

        p_address.Text = ""
        r_home_mobile.Text = ""
        r_B_phone.Text = ""
        Family_Email.Text = ""
        B_Email.Text = ""

        ' After this line, `pos` must be read as the current record. Everything below uses it as
        ' an index into the shared report arrays.
        pos = pos + 1

        ' The bound is taken from Report_person_id alone. Report_surname_multiple,
        ' Report_Given_Position and Report_Given_Name are indexed with the same `pos`, so they
        ' must have at least as many elements.
        If pos > UBound(Startup_Shutdown.Report_person_id) Then

            eArgs.EOF = True
            ' Resetting to -1 lets a later run of the report start again from the first person.
            pos = -1
            Exit Sub

        End If

        Dim First_name As String = ""
        Dim Middle_Name As String = ""
        Dim d_name As String = ""
        Dim Email As String = ""
        Dim Mobile As String = ""
        Dim Phone As String = ""
        Dim Family As String = ""
        Dim Business As String = ""
        Dim Business_Email As String = ""
        Dim SecondName As String = ""

        Dim Building_Descr As String = ""
        Dim Street_no As String = ""
        Dim Street_name As String = ""
        Dim Suburb As String = ""
        Dim City As String = ""
        Dim Street_Type As String = ""
        Dim Postal_Code As String = ""
        Dim Other_Detail As String = ""

        Dim Phone_Official As String = ""
        Dim Family_Email_Address As String = ""
        Dim Phone_Official2 As String = ""
        Dim Family_Mobile As String = ""

        Dim Post_Building_Descr As String = ""
        Dim Post_Street_no As String = ""
        Dim Post_Street_name As String = ""
        Dim Post_Suburb As String = ""
        Dim Post_City As String = ""
        Dim Post_Street_Type As String = ""

        Dim Post As String = ""

        ' Sets the shared surname id before the two Report_Address calls, which get -1 instead of
        ' a person id.
        Report_surname_id = Report_surname_multiple(pos)

        Report_Address.Retrieve_All_Address_Details(-1, Building_Descr, Street_no, Street_name,
                                                Suburb, City, Street_Type, Postal_Code, Other_Detail,
                                                Post_Building_Descr, Post_Street_no, Post_Street_name, Post_Suburb, Post_City, Post_Street_Type)

        Report_Address.Retrieve_family_contact(-1, Phone_Official, Family_Email_Address, Phone_Official2, Family_Mobile)

        ' A space is added only after parts that have a value, so blank parts add no gaps. The
        ' module fills these places with street, street 2, suburb, postcode and state: "12 Main St",
        ' "", "Town", "2000" and "" join to "12 Main St Town 2000".
        If Len(Street_no) > 0 Then
            Street_no = Street_no & " "
        End If

        If Len(Street_name) > 0 Then
            Street_name = Street_name & " "
        End If
        If Len(Suburb) > 0 Then
            Suburb = Suburb & " "
        End If

        If Len(City) > 0 Then
            City = City & " "
        End If

        ' Building_Descr is always followed by a space, and Trim removes that space when the
        ' description is blank. For example, "", "12 ", "Main ", "" and "Town " join to " 12 Main
        ' Town ", which becomes "12 Main Town". Postal_Code is not part of the line.
        Dim Resid As String = Trim(Building_Descr & " " & Street_no & Street_name & Suburb & City)

        If Len(Post_Street_no) > 0 Then
            Post_Street_no = Post_Street_no & " "
        End If

        If Len(Post_Street_name) > 0 Then
            Post_Street_name = Post_Street_name & " "
        End If

        If Len(Post_Suburb) > 0 Then
            Post_Suburb = Post_Suburb & " "
        End If

        If Len(Post_City) > 0 Then
            Post_City = Post_City & " "
        End If

        ' Built the same way as the residential line from the postal parts. An all-blank address
        ' trims to "", which makes the postal branch below print nothing.
        Post = Trim(Post_Building_Descr & " " & Post_Street_no & Post_Street_name & Post_Suburb & Post_City)

        '*** Retrieve additional data


        Call Report_Personal_Details.Retrieve_Personal_Details(Report_person_id(pos), Report_Given_Position(pos), First_name, Middle_Name,
                                                        d_name, Email, Mobile, Phone,
                                                        Family, SecondName, SecondName, Business, Business_Email)


        ' Each value below gets its caption only when it is non-empty. When a value is empty, both
        ' the box and its label are blanked, so no caption appears without a value next to it.
        r_Name.Text = Report_Given_Name(pos)


        If Len(Phone_Official) > 0 Then
            r_home_phone.Text = Phone_Official
            Hm_Ph_label.Text = "Home Phone:"


        Else
            r_home_phone.Text = ""
            Hm_Ph_label.Text = ""


        End If

        If Len(Phone_Official2) > 0 Then
            r_home_mobile.Text = Phone_Official2
            Hm_Mobile_label.Text = "Home Mobile:"
        Else
            r_home_mobile.Text = ""
            Hm_Mobile_label.Text = ""
        End If

        If Len(Mobile) > 0 Then
            r_mobile.Text = Mobile
            P_Mobile_label.Text = "Personal Mobile:"
        Else
            r_mobile.Text = ""
            P_Mobile_label.Text = ""
        End If

        If Len(Business) > 0 Then
            r_B_phone.Text = Business
            B_phone_label.Text = "Business Phone:"
        Else
            r_B_phone.Text = ""
            B_phone_label.Text = ""
        End If

        If Len(Family_Email_Address) > 0 Then
            Family_Email.Text = Family_Email_Address
            Family_Email_label.Text = "Family Email:"
        Else
            Family_Email.Text = ""
            Family_Email_label.Text = ""
        End If


        If Len(Family_Email_Address) > 0 Then
            Family_Email.Text = Family_Email_Address
            Family_Email_label.Text = "Family Email:"
        Else
            Family_Email.Text = ""
            Family_Email_label.Text = ""
        End If
        If Len(Email) > 0 Then
            r_Email.Text = Email
            Personal_Email_label.Text = "Personal Email:"
        Else
            r_Email.Text = ""
            Personal_Email_label.Text = ""
        End If


        If Len(Business_Email) > 0 Then
            B_Email.Text = Business_Email
            Business_Email_label.Text = "Business Email:"
        Else
            B_Email.Text = ""
            Business_Email_label.Text = ""
        End If
        ' The "Residential:" and "Postal:" prefixes are added only when both lines exist. If only
        ' one exists, it is printed without a prefix; for example, Resid "12 Main Town" with Post
        ' "" shows just "12 Main Town".
        If Len(Post) > 0 And Len(Resid) > 0 Then

            r_address.Text = "Residential: " & Resid
            p_address.Text = "Postal: " & Post

        Else
            ' A missing line leaves its box empty because every box was cleared at the start of
            ' FetchData.
            If Len(Resid) > 0 Then
                r_address.Text = Resid
            End If

            If Len(Post) > 0 Then
                p_address.Text = Post
            End If

        End If


    End Sub

    ''' <summary>
    ''' Runs once before any FetchData call. It applies the common subreport setup and starts every
    ''' box empty.
    ''' </summary>
    Private Sub Sub_Group_address_details_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Call Report_Setup.Setup_Sub_Report(Me)

        ' KeepTogether makes ActiveReports try to print each person's detail section on a single
        ' page.
        Detail1.KeepTogether = True

        r_Name.Text = ""
        r_address.Text = ""
        r_home_phone.Text = ""
        r_mobile.Text = ""
        r_Email.Text = ""


        p_address.Text = ""
        r_home_mobile.Text = ""
        r_B_phone.Text = ""
        Family_Email.Text = ""
        B_Email.Text = ""

    End Sub

End Class
