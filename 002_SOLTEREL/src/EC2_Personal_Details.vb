' Builds a section report with one block of personal details for each person id in the shared
' Report_person_id array. FetchData walks that array with the pos field and shows Picture1 when
' the person is in the "First Aid Trained" group. It then calls
' Retrieve_Personal_Details_in_one_object_Exchange_Church to fill the Details text box, skipping
' any person whose details come out empty. The retrieval method reads rows from tables "B" and "C"
' of DtsetMV0 and filters each field through its own hidden flag, a global override and the
' Suppress_data_check switches. It then appends group text.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class EC2_Personal_Details
    ''' <summary>
    ''' Index into Report_person_id of the record being fetched; -1 means no record has been fetched
    ''' yet.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub Detail1_Format(sender As Object, e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Directory_personal_details_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        Dim GRP As String
        ' Each FetchData call advances pos at least once and produces one record, or signals EOF
        ' when the array is used up.
        eArgs.EOF = False
        Do
            pos = pos + 1
            ' Resetting pos to -1 at the end lets a later run of the report start again from the
            ' first person.
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            End If
            ' Picture1 is hidden for every person before the group check, so the previous person's
            ' state never carries over.
            Picture1.Visible = False
            Call OpenSV3("SELECT * FROM [qry_group_load] WHERE [Person_ID]=" & Report_person_id(pos) & ";")
            If MaxRowSV3 > -1 Then
                For I3 As Integer = 0 To MaxRowSV3
                    GRP = ViewSV3("Group1", I3)
                    If GRP = "First Aid Trained" Then
                        Picture1.Visible = True
                        Exit For
                    End If
                Next
            End If
            ' The loop repeats while Details is empty, because Len returns an Integer and
            ' comparing it with Nothing compares it with 0. A person with no printable details is
            ' skipped, and the next id is tried.
            Call Retrieve_Personal_Details_in_one_object_Exchange_Church(Report_person_id(pos), Report_Given_Position(pos), Details)

        Loop Until Len(Details.Text) <> Nothing
        ' pos still points at the person whose details were accepted, so the name matches the
        ' Details text.
        P_Name.Text = Report_Given_Name(pos)
    End Sub

    Private Sub Portrait_details8b_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PageStart
        ' Runs at the start of every page.
        Call Setup_Sub_Report(Me)

    End Sub

    ''' <summary>
    ''' Rebuilds details_box.Text from scratch as one line per visible field, each line prefixed
    ''' with Add_Space_String and followed by Carriage_R. It then appends the group name when the
    ''' person is in "First Aid Trained".
    ''' </summary>
    Public Sub Retrieve_Personal_Details_in_one_object_Exchange_Church(ByVal p_id As Integer, ByVal p_position As Integer, ByRef details_box As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        Dim D1 As String
        Dim Scntr As Integer, AA As String, BB As String
        Dim Attended_group As String
        Dim GRP As String
        details_box.Text = ""
        If All_Data_Report = True Then
            Dim name1 = DtsetMV0.Tables("B").Select("person_id=" & p_id)
            If name1.length > 0 Then
                ' A field is shown when its hidden flag is False or the matching global override
                ' is True. Both the preferred name and the full name lines are added only when a
                ' preferred name exists.
                If Vrow(name1(0).item("preferred_name_hidden")) = False Or Hidden_Prefer_Given = True Then
                    If Len(Vrow(name1(0).item("preferred_name"))) > 0 Then
                        AA = Vrow(name1(0).item("preferred_name"))
                        BB = Vrow(name1(0).item("name"))
                        details_box.Text = details_box.Text & Add_Space_String & AA & Carriage_R
                        details_box.Text = details_box.Text & Add_Space_String & BB & Carriage_R
                    End If
                End If
            End If
        End If


        ' Scntr later records whether any detail lines were written, which decides how the group
        ' text is joined.
        Scntr = 0
        Dim info = DtsetMV0.Tables("C").Select("person_id=" & p_id)


        ' If no "C" row matches the id, no contact fields are added.
        If info.length > 0 Then
            If All_Data_Report = True Then
                If Vrow(info(0).item("title_hidden")) = False Or Hidden_Title = True Then
                    If Len(Vrow(info(0).item("title"))) > 0 Then
                        details_box.Text = details_box.Text & Add_Space_String & Vrow(info(0).item("Title")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(1) = False Then
                If Vrow(info(0).item("birthdate_hidden")) = False Or Hidden_Birth = True Then
                    If Len(Vrow(info(0).item("Birthdate"))) > 0 Then
                        D1 = Date_Short_Time(Vrow(info(0).item("Birthdate")))
                        ' When the formatted date contains "1800", its last four characters are
                        ' replaced with "XXXX".
                        If InStr(1, D1, "1800") > 0 Then
                            D1 = Left1(D1, Len(D1) - 4) & "XXXX"
                        End If
                        ' Cutting the last five characters drops the separator and year. For
                        ' example, a date text "12/05/1990" becomes "12/05". Switch 2 applies to
                        ' positions below 3, and switch 19 applies to positions above 2.
                        If Suppress_data_check(2) = True And p_position < 3 Then D1 = Left(D1, Len(D1) - 5)
                        If Suppress_data_check(19) = True And p_position > 2 Then D1 = Left(D1, Len(D1) - 5)
                        details_box.Text = details_box.Text & Add_Space_String & D1 & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(3) = False Then
                If Vrow(info(0).item("middle_hidden")) = False Or Hidden_middle = True Then
                    If Len(Vrow(info(0).item("middle_name"))) > 0 Then
                        details_box.Text = details_box.Text & Add_Space_String & Vrow(info(0).item("middle_name")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(5) = False Then
                If Vrow(info(0).item("email_hidden")) = False Or Hidden_personal_email = True Then
                    If Len(Vrow(info(0).item("Personal_email"))) > 0 Then
                        details_box.Text = details_box.Text & Add_Space_String & Vrow(info(0).item("Personal_email")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(4) = False Then
                If Vrow(info(0).item("mobile_hidden")) = False Or Hidden_personal_phone = True Then
                    If Len(Vrow(info(0).item("Mobile_phone"))) > 0 Then
                        details_box.Text = details_box.Text & Add_Space_String & Vrow(info(0).item("Mobile_phone")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(6) = False Then
                If Vrow(info(0).item("Bussiness_phone_hidden")) = False Or Hidden_bussiness_phone = True Then
                    If Len(Vrow(info(0).item("business_phone"))) > 0 Then
                        details_box.Text = details_box.Text & Add_Space_String & Vrow(info(0).item("business_phone")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(7) = False Then
                If Vrow(info(0).item("bussiness_email_hidden")) = False Or Hidden_Bussiness_email = True Then
                    If Len(Vrow(info(0).item("business_email"))) > 0 Then
                        details_box.Text = details_box.Text & Add_Space_String & Vrow(info(0).item("business_email")) & Carriage_R
                    End If
                End If
            End If
            If Suppress_data_check(8) = False Then
                If Vrow(info(0).item("bussiness_fax_hidden")) = False Or Hidden_bussiness_fax = True Then
                    If Len(Vrow(info(0).item("business_fax"))) > 0 Then
                        details_box.Text = details_box.Text & Add_Space_String & Vrow(info(0).item("business_fax")) & Carriage_R
                    End If
                End If
            End If

            If Suppress_data_check(10) = False Then
                If Len(Vrow(info(0).item("School_Year"))) > 0 Then
                    ' Val returns 0 for text such as "abc" or "0", and comparing with Nothing
                    ' rejects that, so only a nonzero numeric school year is printed.
                    If Val(Vrow(info(0).item("School_Year"))) <> Nothing Then
                        details_box.Text = details_box.Text & "Year:" & Add_Space_String & Vrow(info(0).item("School_Year")) & Carriage_R
                    End If
                End If
            End If

        End If
        ' Removes the last two characters of the accumulated text. Setting Scntr to True stores
        ' -1, marking that detail lines exist.
        If Len(details_box.Text) > 2 Then
            details_box.Text = Left(details_box.Text, Len(details_box.Text) - 2)
            Scntr = True
        End If


        Attended_group = ""
        Call OpenSV3("SELECT * FROM [qry_group_load] WHERE [Person_ID]=" & p_id & ";")
        If MaxRowSV3 > -1 Then
            For I3 As Integer = 0 To MaxRowSV3
                GRP = ViewSV3("Group1", I3)
                If GRP = "First Aid Trained" Then
                    ' With no detail lines, the group name becomes the first text and Picture1 is
                    ' shown. Otherwise the group name goes after a Carriage_R.
                    If Scntr = 0 Then
                        Picture1.Visible = True
                        Attended_group = Attended_group & GRP
                        Scntr = True
                        Exit For
                    Else
                        Attended_group = Attended_group & Carriage_R & GRP
                    End If
                End If
            Next
        End If

        ' Nothing is appended when the person is not in the "First Aid Trained" group.
        If Len(Attended_group) > 0 Then
            details_box.Text = details_box.Text & Attended_group
        End If
    End Sub

End Class
