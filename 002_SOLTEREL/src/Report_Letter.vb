Module Report_Letter

    ''' <summary>
    ''' Advances pos to the next output row and fills the name fields for it. Rows for one family
    ''' must be consecutive in Master_Table, since grouping stops at the first row whose column 2
    ''' differs.
    ''' </summary>
    Public Sub Retrieve_Letter_Names(ByRef surname As String, ByRef primary_name As String, ByRef Primary_title As String, _
    ByRef secondary_name As String, ByRef Secondary_title As String, ByRef Children_name As String, _
    ByRef pos As Integer, ByRef eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs)

        'used by Report_family_salutation.vb, Report_names_Repeat1.vb, and Report_letter.vb
        'in repeat tile some of the format menu options are not used because text shown repeats so is not formated
        'until now each use of repeat title has only used 1 section,with follow on looking only at the family.
        'in this case the section is always the first person
        'making the titles repeatable is done on member, primary, and secondary
        pos = pos + 1
        progress_bar = progress_bar + 1
        If pos > Master_Table.Rows.Count - 1 Then
            eArgs.EOF = True
            Exit Sub
        End If
        eArgs.EOF = False

        Dim gfn As String = "" 'to hold givenform of name
        Dim gv As String = ""
        Dim ttl As String = ""
        ' Reset on every fetch so these arrays hold only the people on the current output row; the
        ' empty arrays start at upper bound -1.
        Report_Given_Name = New String() {}
        Report_Given_Position = New Integer() {}
        Report_person_id = New Integer() {}
        Children_name = ""
        surname = ""
        primary_name = ""
        Primary_title = ""
        secondary_name = ""
        Secondary_title = ""

        ' Mode 0 gives one output row per person, with no family grouping.
        If Format_Family_Mode = 0 Then
            Call Get_Letter_Names_For_report(pos, gfn, gv, ttl, 0, 0, 0)
            surname = gfn

            primary_name = gv
            Primary_title = ttl
            Exit Sub
        End If

        'family check is term in situations where famly has a qualifer next in the family so all members read and all 
        'look up the family if considered part of the family
        Dim surname_Id, person_id, position, ii, select_count, name_count, do_surname_once As Integer
        Dim o, limit, Fts, Fts2 As Integer 'sets that version of the surname is the first one set in family
        Dim new_name(100) As String 'family greater than two. now supporting 100 children
        ii = 0
        name_count = 0
        ' Column 2 is the surname id that ties family members together.
        o = Master_Table.Rows(pos)(2)
        'if more than one then than look down table on column surname_id looking for the family group   
        For limit = pos To Master_Table.Rows.Count - 1
            Fts = limit
            If Master_Table.Rows(limit)(2) = o Then 'for this surname_id
                Call Get_Letter_Names_For_report(limit, gfn, gv, ttl, surname_Id, person_id, position, name_count)
                'to flag if only the family name wanted only 1 selction wanted
                If position = 1 Then
                    ' Position 1 fills the primary name and position 2 the secondary; any higher
                    ' position goes to the children list.
                    primary_name = gv
                    Primary_title = ttl
                End If
                If position = 2 Then
                    secondary_name = gv
                    Secondary_title = ttl
                End If
                If position > 2 Then 'else
                    new_name(ii) = gv
                    ii = ii + 1
                End If

                ' Only the first row of the family supplies the surname.
                If name_count = 0 Then
                    name_count = -1
                    surname = gfn
                End If
            Else
                select_count = -1
                ' Steps back one row so the next call's increment lands on the first row of the
                ' next family.
                pos = limit - 1
                Exit For
            End If
        Next
        ' The family ran to the end of the table, so pos is left on the last row and the next call
        ' sets EOF.
        If select_count = 0 Then pos = Fts

        'family names in one string
        If ii > 0 Then
            ' Joins as "A", "A & B", or for A, B, C the loop builds "A,B," and the trailing comma
            ' is cut before " & C", giving "A,B & C".
            If ii = 1 Then Children_name = new_name(0)
            If ii = 2 Then Children_name = new_name(0) + " & " + new_name(1)
            If ii > 2 Then
                For j As Integer = 0 To ii - 2
                    Children_name = Children_name + new_name(j) + ","
                Next j
                Children_name = Microsoft.VisualBasic.Left(Children_name, Len(Children_name) - 1) + " & " + new_name(ii - 1)
            End If
        End If


    End Sub
    ''' <summary>
    ''' Reads one Master_Table row: column 0 is the surname, 1 the given name, 2 the surname id, 3
    ''' the person id and 4 the position.
    ''' </summary>
    Sub Get_Letter_Names_For_report(ByVal pos As Integer, ByRef sur As String, ByRef gv As String, ByRef ttl As String, ByRef surname_id As Integer, ByRef person_id As Integer, ByRef position As Integer, Optional ByRef Do_Surname_Once As Integer = 0)

        'common reporting code shared by letter, family salutation, and report_names repeat tablix
        'sets the givenames, the report position, surname, and title.
        ttl = ""

        position = Master_Table.Rows(pos)(4)
        surname_id = Master_Table.Rows(pos)(2)
        person_id = Master_Table.Rows(pos)(3)

        'ignoring the surname format here
        sur = Master_Table.Rows(pos)(0)
        gv = Master_Table.Rows(pos)(1)

        'when the repeat title works the page number is not picked up correctly
        'code not needed if repeat works
        ReDim Preserve Report_Given_Name(UBound(Report_Given_Name) + 1)
        ReDim Preserve Report_Given_Position(UBound(Report_Given_Position) + 1)
        ReDim Preserve Report_person_id(UBound(Report_person_id) + 1)
        Report_Given_Name(Report_Given_Name.GetUpperBound(0)) = gv
        Report_Given_Position(Report_Given_Name.GetUpperBound(0)) = position
        Report_person_id(Report_Given_Name.GetUpperBound(0)) = person_id
        ' Retrieve_Letter_Address1 looks up the address by this id, so names must be fetched
        ' before the address for the same row.
        Report_surname_id = surname_id
        Report_Surname = sur
        Call Check_Title(ttl, person_id)
        ' Report_Surname was stored before this, so it keeps the unformatted surname.
        If Text_Format_Surname > 0 Then sur = Format_String(sur, Text_Format_Surname)

    End Sub
    'one copy given to Report_letter and other to family salutation
    Private Sub Check_Title(ByRef ttl As String, person_id As Integer)
        Dim m_frows = DtsetMV0.Tables("C").Select("person_id=" & person_id)
        If m_frows.length > 0 Then
            ' Hidden_Title = -1 shows the title even when it is flagged hidden. Only the first
            ' matching row is used.
            If CInt(Vrow(m_frows(0).item("title_hidden"))) = 0 Or Hidden_Title = -1 Then
                ttl = Vrow(m_frows(0).item("title"))

                If Len(ttl) > 0 Then
                    If Text_Format_Title > 0 Then ttl = Format_String(ttl, Text_Format_Title)
                End If
            End If
        End If
    End Sub

    'One uses used by the residential address and the other by postal address
    Public Sub Retrieve_Letter_Address1(ByVal pos As Integer, ByRef street1 As String, ByRef street2 As String, ByRef suburb As String, _
                                        ByRef postcode As String, ByRef state_address As String, ByRef country As String)

        Dim Res1, Res2, res_state, res_country, res_suburb, res_postcode, post_street1, post_street2, _
            post_suburb, post_postcode, post_state, post_country As String

        ' Leaves the ByRef outputs untouched past the last row, so the caller keeps whatever
        ' values they held.
        If pos > Master_Table.Rows.Count - 1 Then Exit Sub
        'empty houses are assigned no house id so the address is blank and not repeated from the last house
        Res1 = ""
        Res2 = ""
        res_state = ""
        res_country = ""
        res_suburb = ""
        res_postcode = ""
        post_street1 = ""
        post_street2 = ""
        post_suburb = ""
        post_postcode = ""
        post_state = ""
        post_country = ""

        'Now to read the address for the report
        Dim s_qrows = DtsetMV0.Tables("D").Select("surname_id=" & Report_surname_id)
        If s_qrows.length > 0 Then
            Dim m_qrows
            ' A nonzero suppress flag blanks this address even when it is not hidden.
            ' Hidden_Res_address = -1 overrides the hidden flag.
            If (Suppress_data_check(11) = 0) AndAlso (Vrow(s_qrows(0).Item("Res_hidden")) = False Or Hidden_Res_address = -1) Then
                Res1 = Vrow(s_qrows(0).Item("Res_Street"))
                Res2 = Vrow(s_qrows(0).Item("Res_Street2"))
                res_state = Vrow(s_qrows(0).Item("Res_State")) 'state uses the additional outcodes
                res_country = Vrow(s_qrows(0).Item("Res_Country"))
                ' In table E, Type 1 rows hold the residential suburb and postcode and Type 2 rows
                ' the postal ones.
                m_qrows = DtsetMV0.Tables("E").Select("surname_id=" & Report_surname_id & " AND Type = 1")
                If m_qrows.length > 0 Then
                    res_suburb = Vrow(m_qrows(0).Item("suburb"))
                    res_postcode = Vrow(m_qrows(0).Item("postcode_var"))
                End If
            End If
            If (Suppress_data_check(12) = 0) AndAlso (Vrow(s_qrows(0).Item("post_hidden")) = False Or Hidden_postal_address = -1) Then
                post_street1 = Vrow(s_qrows(0).Item("post_Street"))
                post_street2 = Vrow(s_qrows(0).Item("post_Street2"))
                post_state = Vrow(s_qrows(0).Item("post_State"))
                post_country = Vrow(s_qrows(0).Item("post_Country"))
                m_qrows = DtsetMV0.Tables("E").Select("surname_id=" & Report_surname_id & " AND Type = 2")
                If m_qrows.length > 0 Then
                    post_suburb = Vrow(m_qrows(0).Item("suburb"))
                    post_postcode = Vrow(m_qrows(0).Item("postcode_var"))
                End If
            End If
        End If

        If Text_Format_Residential > 0 Then
            Res1 = Format_String(Res1, Text_Format_Residential)
            Res2 = Format_String(Res2, Text_Format_Residential)
        End If
        If Text_Format_Res_Suburb > 0 Then
            res_suburb = Format_String(res_suburb, Text_Format_Res_Suburb)
        End If
        If Text_Format_Res_State_Country > 0 Then
            res_state = Format_String(res_state, Text_Format_Res_State_Country)
            res_country = Format_String(res_country, Text_Format_Res_State_Country)
        End If
        If Text_Format_Postal > 0 Then
            post_street1 = Format_String(post_street1, Text_Format_Postal)
            post_street2 = Format_String(post_street2, Text_Format_Postal)
        End If
        If Text_Format_Pos_Suburb > 0 Then
            post_suburb = Format_String(post_suburb, Text_Format_Pos_Suburb)
        End If
        If Text_Format_Pos_State_Country > 0 Then
            post_state = Format_String(post_state, Text_Format_Pos_State_Country)
            post_country = Format_String(post_country, Text_Format_Pos_State_Country)
        End If
        'send to two different places depending on kind of address
        If Len(post_street1) > 0 Then
            street1 = post_street1
            street2 = post_street2
            suburb = post_suburb
            postcode = post_postcode
            state_address = post_state
            country = post_country
        Else
            street1 = Res1
            street2 = Res2
            suburb = res_suburb
            postcode = res_postcode
            state_address = res_state
            country = res_country
        End If

    End Sub
End Module
