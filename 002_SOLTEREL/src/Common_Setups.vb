''' <summary>
''' Builds the list and combo controls behind a group browser and fills them from the database. The
''' Build_* routines list the group categories that the security checks allow. load_Group_list fills
''' the groups for a chosen category, load_group_people lists the members of the selected group, and
''' the load_* detail routines prepend per-person or per-family facts to a text box. Almost every
''' routine runs a query through OpenSV and then reads the shared result through MaxRowSV (-1 when
''' there are no rows) and ViewSV(column, row), so each read must happen before the next query
''' replaces that result. The address routines build a multi-line family address, and the main menu
''' version also finds a portrait file or draws a scaled blank placeholder.
''' </summary>
Module Common_Setups
    Public Sub Build_Group_ListBox(Group_Choice As ListBox)
        ' Reset so the text lists only restrictions found in this pass; each blocked category
        ' appends " Name," to it.
        security_group_restriction = ""
        ' Declared Integer but set to True, which VB stores as -1; the final test against True
        ' still matches, and 0 means nothing was blocked.
        Dim Active_Ministry_block As Integer = 0
        ' The global is True only while the checks below run, and is cleared before the
        ' restriction entry is added.
        suppress_security_message = True
        ' A check returning 0 adds the category; any other result skips it and records its name.
        ' The numbers given to ListBuild match the category numbers that load_Group_list and
        ' load_group_people switch on.
        If Secure_Test_Suppress(49) = 0 Then ListBuild(Group_Choice, "Status", 0) Else security_group_restriction = security_group_restriction & " Status," : Active_Ministry_block = True
        If Secure_Test_Suppress(50) = 0 Then ListBuild(Group_Choice, "Individual Group", 1) Else security_group_restriction = security_group_restriction & " Individual Group," : Active_Ministry_block = True
        ' Check 51 covers both ministry entries, so a block records one combined name and both
        ' this and the next line skip their entry.
        If Secure_Test_Suppress(51) = 0 Then ListBuild(Group_Choice, "Active Ministry", 2) Else security_group_restriction = security_group_restriction & " Active & Potential Ministry," : Active_Ministry_block = True
        If Secure_Test_Suppress(51) = 0 Then ListBuild(Group_Choice, "Potential Ministry", 3)
        If Secure_Test_Suppress(53) = 0 Then ListBuild(Group_Choice, "Medical", 4) Else security_group_restriction = security_group_restriction & " Medical," : Active_Ministry_block = True
        If Secure_Test_Suppress(54) = 0 Then ListBuild(Group_Choice, "Relationship", 5) Else security_group_restriction = security_group_restriction & " Relationship," : Active_Ministry_block = True
        ' Occupation has no security check and is always listed.
        ListBuild(Group_Choice, "Occupation", 6)
        If Secure_Test_Suppress(56) = 0 Then ListBuild(Group_Choice, "Individual Dates", 7) Else security_group_restriction = security_group_restriction & " Individual Dates," : Active_Ministry_block = True
        If Secure_Test_Suppress(57) = 0 Then ListBuild(Group_Choice, "Flexi Fields", 8) Else security_group_restriction = security_group_restriction & " Flexi Fields," : Active_Ministry_block = True
        If Secure_Test_Suppress(58) = 0 Then ListBuild(Group_Choice, "SMS List", 9) Else security_group_restriction = security_group_restriction & " SMS List," : Active_Ministry_block = True
        If Secure_Test_Suppress(59) = 0 Then ListBuild(Group_Choice, "Email List", 10) Else security_group_restriction = security_group_restriction & " Email List," : Active_Ministry_block = True
        If Secure_Test_Suppress(60) = 0 Then ListBuild(Group_Choice, "Family Group", 11) Else security_group_restriction = security_group_restriction & " Family Group," : Active_Ministry_block = True
        If Secure_Test_Suppress(61) = 0 Then ListBuild(Group_Choice, "Family Dates", 12) Else security_group_restriction = security_group_restriction & " Family Dates," : Active_Ministry_block = True
        suppress_security_message = False
        ' Added last, only when at least one category was blocked; it is given 0, the same number
        ' as Status.
        If Active_Ministry_block = True Then ListBuild(Group_Choice, "Security Restriction", 0)
    End Sub
    ''' <summary>
    ''' Same checks as Build_Group_ListBox, but the dates and flexi categories each add a second
    ''' "Tag" entry, so numbers from 8 up differ: Flexi Fields is 9 here but 8 in load_Group_list
    ''' and load_group_people.
    ''' </summary>
    Public Sub DashBoard_Build_Group_ListBox(Group_Choice As ListBox)
        security_group_restriction = ""
        Dim Active_Ministry_block As Integer = 0
        suppress_security_message = True
        If Secure_Test_Suppress(49) = 0 Then ListBuild(Group_Choice, "Status", 0) Else security_group_restriction = security_group_restriction & " Status," : Active_Ministry_block = True
        If Secure_Test_Suppress(50) = 0 Then ListBuild(Group_Choice, "Individual Group", 1) Else security_group_restriction = security_group_restriction & " Individual Group," : Active_Ministry_block = True
        If Secure_Test_Suppress(51) = 0 Then ListBuild(Group_Choice, "Active Ministry", 2) Else security_group_restriction = security_group_restriction & " Active & Potential Ministry," : Active_Ministry_block = True
        If Secure_Test_Suppress(51) = 0 Then ListBuild(Group_Choice, "Potential Ministry", 3)
        If Secure_Test_Suppress(53) = 0 Then ListBuild(Group_Choice, "Medical", 4) Else security_group_restriction = security_group_restriction & " Medical," : Active_Ministry_block = True
        If Secure_Test_Suppress(54) = 0 Then ListBuild(Group_Choice, "Relationship", 5) Else security_group_restriction = security_group_restriction & " Relationship," : Active_Ministry_block = True
        ListBuild(Group_Choice, "Occupation", 6)
        ' Both entries are added under one check and take the numbers 7 and 8.
        If Secure_Test_Suppress(56) = 0 Then ListBuild(Group_Choice, "Individual Dates", 7) : ListBuild(Group_Choice, "Individual Dates Tag", 8) Else security_group_restriction = security_group_restriction & " Individual Dates," : Active_Ministry_block = True
        If Secure_Test_Suppress(57) = 0 Then ListBuild(Group_Choice, "Flexi Fields", 9) : ListBuild(Group_Choice, "Flexi Fields Tag", 10) Else security_group_restriction = security_group_restriction & " Flexi Fields," : Active_Ministry_block = True
        If Secure_Test_Suppress(58) = 0 Then ListBuild(Group_Choice, "SMS List", 11) Else security_group_restriction = security_group_restriction & " SMS List," : Active_Ministry_block = True
        If Secure_Test_Suppress(59) = 0 Then ListBuild(Group_Choice, "Email List", 12) Else security_group_restriction = security_group_restriction & " Email List," : Active_Ministry_block = True
        If Secure_Test_Suppress(60) = 0 Then ListBuild(Group_Choice, "Family Group", 13) Else security_group_restriction = security_group_restriction & " Family Group," : Active_Ministry_block = True
        If Secure_Test_Suppress(61) = 0 Then ListBuild(Group_Choice, "Family Dates", 14) : ListBuild(Group_Choice, "Family Dates Tag", 15) Else security_group_restriction = security_group_restriction & " Family Dates," : Active_Ministry_block = True
        suppress_security_message = False
        If Active_Ministry_block = True Then ListBuild(Group_Choice, "Security Restriction", 0)
    End Sub
    ''' <summary>
    ''' Combo box version of Build_Group_ListBox with the same checks and numbering; unlike the list
    ''' versions it tidies security_group_restriction at the end.
    ''' </summary>
    Public Sub Build_Group_ComboBox(Group_Choice As ComboBox)
        security_group_restriction = ""
        Dim Active_Ministry_block As Integer = 0
        suppress_security_message = True
        If Secure_Test_Suppress(49) = 0 Then ComboBuild(Group_Choice, "Status", 0) Else security_group_restriction = security_group_restriction & " Status," : Active_Ministry_block = True
        If Secure_Test_Suppress(50) = 0 Then ComboBuild(Group_Choice, "Individual Group", 1) Else security_group_restriction = security_group_restriction & " Individual Group," : Active_Ministry_block = True
        If Secure_Test_Suppress(51) = 0 Then ComboBuild(Group_Choice, "Active Ministry", 2) Else security_group_restriction = security_group_restriction & " Active & Potential Ministry," : Active_Ministry_block = True
        If Secure_Test_Suppress(51) = 0 Then ComboBuild(Group_Choice, "Potential Ministry", 3)
        If Secure_Test_Suppress(53) = 0 Then ComboBuild(Group_Choice, "Medical", 4) Else security_group_restriction = security_group_restriction & " Medical," : Active_Ministry_block = True
        If Secure_Test_Suppress(54) = 0 Then ComboBuild(Group_Choice, "Relationship", 5) Else security_group_restriction = security_group_restriction & " Relationship," : Active_Ministry_block = True
        ComboBuild(Group_Choice, "Occupation", 6)
        If Secure_Test_Suppress(56) = 0 Then ComboBuild(Group_Choice, "Individual Dates", 7) Else security_group_restriction = security_group_restriction & " Individual Dates," : Active_Ministry_block = True
        If Secure_Test_Suppress(57) = 0 Then ComboBuild(Group_Choice, "Flexi Fields", 8) Else security_group_restriction = security_group_restriction & " Flexi Fields," : Active_Ministry_block = True
        If Secure_Test_Suppress(58) = 0 Then ComboBuild(Group_Choice, "SMS List", 9) Else security_group_restriction = security_group_restriction & " SMS List," : Active_Ministry_block = True
        If Secure_Test_Suppress(59) = 0 Then ComboBuild(Group_Choice, "Email List", 10) Else security_group_restriction = security_group_restriction & " Email List," : Active_Ministry_block = True
        If Secure_Test_Suppress(60) = 0 Then ComboBuild(Group_Choice, "Family Group", 11) Else security_group_restriction = security_group_restriction & " Family Group," : Active_Ministry_block = True
        If Secure_Test_Suppress(61) = 0 Then ComboBuild(Group_Choice, "Family Dates", 12) Else security_group_restriction = security_group_restriction & " Family Dates," : Active_Ministry_block = True
        suppress_security_message = False
        ' Runs only when something was blocked, so the string is never empty here. With Left1
        ' taking the first Len - 1 characters, " Status, Medical," loses its trailing comma and
        ' Trim removes the leading space, giving "Status, Medical".
        If Active_Ministry_block = True Then ComboBuild(Group_Choice, "Security Restriction", 0) : security_group_restriction = Trim(Left1(security_group_restriction, Len(security_group_restriction) - 1))
    End Sub
    ''' <summary>
    ''' Prepends the date and tag of the selected family date group for the selected family to
    ''' address2, leaving the box's earlier text below.
    ''' </summary>
    Public Sub load_Family_dates_Details(address2 As TextBox, Group_List As ListBox, Group_people As ListBox)
        Dim In_Date As String = ""
        Dim In_Date_Tag As String = ""
        Dim SQL_Statement As String
        Dim family_date_id As Integer = ListItemD(Group_List, -1)
        ' The family id comes from Group_people through ListItemD, unlike the per-person loaders,
        ' which use ListItemD2 with 2.
        Dim surname_id As Integer = ListItemD(Group_people, -1)
        ' Str puts a leading space before non-negative numbers, so Trim is needed to get text such
        ' as "[family_date_ID]=12".
        SQL_Statement = "SELECT * FROM [Qry_legend_family_date] WHERE [family_date_ID]=" & Trim(Str(family_date_id)) & " AND [Surname_id] =" & Trim(Str(surname_id)) & ";"
        OpenSV(SQL_Statement)
        ' Stays 0 (False) when no row matches, and in that case address2 is left untouched.
        Dim Found_data As Integer
        ' Only the first matching row is read.
        If MaxRowSV > -1 Then
            Found_data = True
            In_Date = ViewSV("Family_date", 0)
            Dim In_Data_Tagged As Integer = ViewSV("Family_Date_Tagged", 0)
            If Len(In_Date) > 0 Then
                In_Date = "Date = " & In_Date & vbNewLine
            Else
                In_Date = "Date = (Empty)" & vbNewLine
            End If
            ' The tag was converted to Integer, so only a value equal to True (-1) shows as True;
            ' 0 or any other number shows "None".
            If In_Data_Tagged = True Then
                In_Date_Tag = "Date Tag = True" & vbNewLine
            Else
                In_Date_Tag = "Date Tag = None" & vbNewLine
            End If
        End If
        ' Prepending means each detail loader called later stacks its output above earlier text,
        ' with a blank line after this block.
        If Found_data = True Then address2.Text = In_Date & In_Date_Tag & vbNewLine & address2.Text
    End Sub
    ''' <summary>
    ''' Same as the family date loader but per person: the id comes from ListItemD2 with 2 on
    ''' Group_people and is matched against Person_id.
    ''' </summary>
    Public Sub load_Indiviudal_dates_Details(address2 As TextBox, Group_List As ListBox, Group_people As ListBox)
        Dim In_Date As String = ""
        Dim In_Date_Tag As String = ""
        Dim SQL_Statement As String
        Dim date_id As Integer = ListItemD(Group_List, -1)
        Dim surname_id As Integer = ListItemD2(Group_people, 2, -1)
        SQL_Statement = "SELECT * FROM [Qry_legend_individual_dates] WHERE [in_date_id]=" & Trim(Str(date_id)) & " AND [Person_id] =" & Trim(Str(surname_id)) & ";"
        OpenSV(SQL_Statement)
        Dim found_data As Integer
        If MaxRowSV > -1 Then
            found_data = True
            In_Date = ViewSV("In_date", 0)
            Dim In_Data_Tagged As Integer = ViewSV("In_Date_Tagged", 0)
            If Len(In_Date) > 0 Then
                In_Date = "Date = " & In_Date & vbNewLine
            Else
                In_Date = "Date = (Empty)" & vbNewLine
            End If
            If In_Data_Tagged = True Then
                In_Date_Tag = "Date Tag = True" & vbNewLine
            Else
                In_Date_Tag = "Date Tag = None" & vbNewLine
            End If
        End If
        If found_data = True Then address2.Text = In_Date & In_Date_Tag & vbNewLine & address2.Text
    End Sub
    ''' <summary>
    ''' Lists everyone whose Relationship_Key_ID equals the value read from Group_people.
    ''' load_group_people case 5 fills that list through ConnectPeople2 with sw = 1, which stores
    ''' relationship_Key_id as each item's extra value.
    ''' </summary>
    Public Sub Load_Relationship_Details(address2 As TextBox, Group_List As ListBox, Group_people As ListBox)
        Dim person_id As Integer = ListItemD2(Group_people, 2, -1)
        Dim Total_list As String = ""
        Dim SQL_Statement As String
        SQL_Statement = "SELECT * FROM [Qry_Relationship_People_View] WHERE [Relationship_Key_ID]=" & Trim(Str(person_id)) & ";"
        OpenSV(SQL_Statement)
        ' With no rows MaxRowSV is -1, the loop does not run and Total_list stays empty, so the
        ' text box is not changed.
        For i = 0 To MaxRowSV
            Total_list = Total_list + ViewSV("Surname", i) & " " & ViewSV("Name", i) & vbCr & vbLf
        Next
        If Len(Total_list) > 0 Then address2.Text = "Relationship to..." & vbNewLine & Total_list & "-------------------------------------------------------" & vbNewLine & address2.Text
    End Sub
    ''' <summary>
    ''' Takes the relationship key directly from rel_id instead of from a list selection; the output
    ''' matches Load_Relationship_Details.
    ''' </summary>
    Public Sub Load_Relationship_Details_dashboard(address2 As TextBox, rel_id As Integer, Group_people As ListBox)
        Dim person_id As Integer = rel_id
        Dim Total_list As String = ""
        Dim SQL_Statement As String
        SQL_Statement = "SELECT * FROM [Qry_Relationship_People_View] WHERE [Relationship_Key_ID]=" & Trim(Str(person_id)) & ";"
        OpenSV(SQL_Statement)
        For i = 0 To MaxRowSV
            Total_list = Total_list + ViewSV("Surname", i) & " " & ViewSV("Name", i) & vbCr & vbLf
        Next
        If Len(Total_list) > 0 Then address2.Text = "Relationship to..." & vbNewLine & Total_list & "-------------------------------------------------------" & vbNewLine & address2.Text
    End Sub
    ''' <summary>
    ''' Prepends Medical_Notes for the selected medical group and person; nothing is written when no
    ''' row matches or the notes are empty.
    ''' </summary>
    Public Sub load_Medical_Details(address2 As TextBox, Group_List As ListBox, Group_people As ListBox)
        Dim medical_id As Integer = ListItemD(Group_List, -1)
        Dim surname_id As Integer = ListItemD2(Group_people, 2, -1)
        Dim SQL_Statement As String = "SELECT * FROM [Qry_legend_medical] WHERE [Medical_ID]=" & Trim(Str(medical_id)) & " AND [Person_id] =" & Trim(Str(surname_id)) & ";"
        OpenSV(SQL_Statement)
        If MaxRowSV > -1 Then
            Dim medicalnotes As String = ViewSV("Medical_Notes", 0)
            If Len(medicalnotes) > 0 Then address2.Text = "Medical Notes..." + vbNewLine + medicalnotes + vbNewLine + "-------------------------------------------------------" & vbNewLine + address2.Text
        End If
    End Sub
    ''' <summary>
    ''' The medical id is passed in as med_id, while the person is still read from Group_people.
    ''' </summary>
    Public Sub load_Medical_Details_Dashboard(address2 As TextBox, med_id As Integer, Group_people As ListBox)
        Dim medical_id As Integer = med_id
        Dim surname_id As Integer = ListItemD2(Group_people, 2, -1)
        Dim SQL_Statement As String = "SELECT * FROM [Qry_legend_medical] WHERE [Medical_ID]=" & Trim(Str(medical_id)) & " AND [Person_id] =" & Trim(Str(surname_id)) & ";"
        OpenSV(SQL_Statement)
        If MaxRowSV > -1 Then
            Dim medicalnotes As String = ViewSV("Medical_Notes", 0)
            If Len(medicalnotes) > 0 Then address2.Text = "Medical Notes..." + vbNewLine + medicalnotes + vbNewLine + "-------------------------------------------------------" & vbNewLine + address2.Text
        End If
    End Sub
    ''' <summary>
    ''' Works like the date loaders but for flexi fields: it shows the field text, or "(Empty)", and
    ''' whether the field is tagged.
    ''' </summary>
    Public Sub load_Flexi_Details(address2 As TextBox, Group_List As ListBox, Group_people As ListBox)
        Dim flexi As String = ""
        Dim flexi_tag As String = ""
        Dim SQL_Statement As String
        Dim flexi_id As Integer = ListItemD(Group_List, -1)
        Dim surname_id As Integer = ListItemD2(Group_people, 2, -1)
        SQL_Statement = "SELECT * FROM [Qry_legend_flexi] WHERE [flexi_id]= " & Trim(Str(flexi_id)) & " AND [Person_id] =" & Trim(Str(surname_id)) & ";"
        OpenSV(SQL_Statement)
        Dim found_data As Integer
        If MaxRowSV > -1 Then
            found_data = True
            flexi = ViewSV("Flexi_Field", 0)
            ' Tagged only when the value converts to -1, the same rule as in the date loaders.
            Dim Flexi_tagged As Integer = ViewSV("Flexi_tagged", 0)
            If Len(flexi) > 0 Then
                flexi = "Flexi Field = " & flexi & vbNewLine
            Else
                flexi = "Flexi Field = (Empty)" & vbNewLine
            End If
            If Flexi_tagged = True Then
                flexi_tag = "Flexi Tag = True" & vbNewLine
            Else
                flexi_tag = "Flexi Tag = None" & vbNewLine
            End If
        End If
        If found_data = True Then address2.Text = flexi & flexi_tag & vbNewLine & address2.Text
    End Sub
    ''' <summary>
    ''' Variant of load_Flexi_Details with the flexi id passed in as flx_id instead of read from a
    ''' list.
    ''' </summary>
    Public Sub load_Flexi_Details_Dashboard(address2 As TextBox, flx_id As Integer, Group_people As ListBox)
        Dim flexi As String = ""
        Dim flexi_tag As String = ""
        Dim SQL_Statement As String
        Dim flexi_id As Integer = flx_id
        Dim surname_id As Integer = ListItemD2(Group_people, 2, -1)
        SQL_Statement = "SELECT * FROM [Qry_legend_flexi] WHERE [flexi_id]= " & Trim(Str(flexi_id)) & " AND [Person_id] =" & Trim(Str(surname_id)) & ";"
        OpenSV(SQL_Statement)
        Dim found_data As Integer
        If MaxRowSV > -1 Then
            found_data = True
            flexi = ViewSV("Flexi_Field", 0)
            Dim Flexi_tagged As Integer = ViewSV("Flexi_tagged", 0)
            If Len(flexi) > 0 Then
                flexi = "Flexi Field = " & flexi & vbNewLine
            Else
                flexi = "Flexi Field = (Empty)" & vbNewLine
            End If
            If Flexi_tagged = True Then
                flexi_tag = "Flexi Tag = True" & vbNewLine
            Else
                flexi_tag = "Flexi Tag = None" & vbNewLine
            End If
        End If
        If found_data = True Then address2.Text = flexi & flexi_tag & vbNewLine & address2.Text
    End Sub
    ''' <summary>
    ''' Fills label1 with the names of the selected family's active members, street lines, suburb
    ''' and postcode or state line, and phone. typ = 1 reads the family id with ListItemD; any other
    ''' typ uses ListItemD2 with 1.
    ''' </summary>
    Public Sub load_address(list_box As ListBox, label1 As TextBox, typ As Integer)
        ' Loads the family details into the address label...
        If Developer_Edition = 0 Then On Error Resume Next
        Dim po_street1 As String = ""
        Dim po_street2 As String = ""
        Dim postcode_suburb As String = ""
        Dim post_code1 As String = ""
        Dim phone As String = ""
        Dim parents_address As String = ""
        Dim Children_address As String = ""
        Dim state As String = ""
        Dim year_address As String = ""
        Dim post_code2 As String = ""
        ' Returns before label1 is cleared, so with no selection the previous address stays on
        ' screen.
        If list_box.SelectedIndex = -1 Then Exit Sub ' If no item is selected then...
        label1.Text = ""
        Dim surname_id As Integer
        If typ = 1 Then
            surname_id = ListItemD(list_box, -1)
        Else
            surname_id = ListItemD2(list_box, 1, -1)
        End If
        Dim SQL_Statement As String = "SELECT * FROM [tbl_address] WHERE [surname_id]=" & Trim(Str(surname_id)) & ";" ' get the neccessary address information...
        OpenSV(SQL_Statement)
        If MaxRowSV > -1 Then
            ' Street and phone always end in CRLF, even when empty, which leaves a blank line; the
            ' second street line gets one only when it has text.
            po_street1 = ViewSV("res_street", 0) + vbCr + vbLf
            po_street2 = ViewSV("res_street2", 0)
            state = ViewSV("res_state", 0)
            If Len(po_street2) > 0 Then po_street2 = po_street2 + vbCr + vbLf
            phone = ViewSV("phone", 0) + vbCr + vbLf
        End If
        ' Each OpenSV replaces the previous result, which is why the tbl_address values were
        ' copied into locals first.
        SQL_Statement = "SELECT * FROM [Qry_suburb_load] WHERE [surname_id]=" & Trim(Str(surname_id)) & ";"
        OpenSV(SQL_Statement)
        If MaxRowSV > -1 Then
            postcode_suburb = ViewSV("suburb", 0) + " "
            post_code1 = ViewSV("postcode_var", 0)
            post_code2 = post_code1
            post_code1 = post_code1 + vbCr + vbLf
        End If
        ' Example: state "NSW" and postcode "2000" give "NSW    2000". With no state the postcode
        ' stands alone, and with neither the line is dropped.
        If Len(state) > 0 Then
            If Len(post_code2) > 0 Then post_code2 = "    " + post_code2
        End If
        state = state + post_code2
        If Len(state) > 0 Then state = state + vbCr + vbLf
        ' Only active members, ordered by Position1; a Position1 below 3 counts as a parent,
        ' anything else as a child.
        SQL_Statement = "SELECT * FROM [tbl_people] WHERE ([Surname_ID]=" & Trim(Str(surname_id)) & " AND [Active] = 1) ORDER BY [Position1];"
        OpenSV(SQL_Statement)
        For row = 0 To MaxRowSV
            If ViewSV("position1", row) < 3 Then
                parents_address = parents_address + ViewSV("Name", row) + ", "
            Else
                Children_address = Children_address + ViewSV("Name", row) + ", "
            End If
        Next
        ' The label is filled only when the family has at least one active member.
        If MaxRowSV > -1 Then
            ' Drops the trailing ", ", so "John, Mary, " becomes "John, Mary"; an empty group
            ' still gets its CRLF, which leaves a blank line.
            If Len(parents_address) > 2 Then parents_address = Left(parents_address, Len(parents_address) - 2)
            parents_address = parents_address + vbCr + vbLf
            If Len(Children_address) > 2 Then Children_address = Left(Children_address, Len(Children_address) - 2)
            Children_address = Children_address + vbCr + vbLf
            ' address_format 0 puts the postcode after the suburb on one line; any other value
            ' puts the suburb on its own line, followed by the state-and-postcode line.
            If address_format = 0 Then
                label1.Text = parents_address & Children_address & po_street1 & po_street2 & postcode_suburb & post_code1 & phone
            Else
                postcode_suburb = postcode_suburb + vbCr + vbLf
                label1.Text = parents_address & Children_address & po_street1 & po_street2 & postcode_suburb & state & phone
            End If
        End If
    End Sub
    ''' <summary>
    ''' Main menu version of load_address that also loads a portrait. blank_active is passed by
    ''' reference and records whether the blank placeholder is showing, so the caller keeps that
    ''' state between selections.
    ''' </summary>
    Public Sub load_address_main_menu(list_box As ListBox, label1 As TextBox, family_portrait As PictureBox, Portrait_background As PictureBox, ByRef blank_active As Integer)
        ' Loads the family details into the address label...
        If Developer_Edition = 0 Then On Error Resume Next
        Dim po_street1 As String = ""
        Dim po_street2 As String = ""
        Dim postcode_suburb As String = ""
        Dim post_code1 As String = ""
        Dim phone As String = ""
        Dim parents_address As String = ""
        Dim Children_address As String = ""
        Dim state As String = ""
        Dim year_address As String = ""
        Dim post_code2 As String = ""
        If list_box.SelectedIndex = -1 Then Exit Sub ' If no item is selected then...
        label1.Text = ""
        Dim surname_id As Integer = ListItemD(list_box, -1)
        ' The Integer is concatenated directly, which adds no leading space, so Trim(Str()) is not
        ' needed here.
        Dim SQL_Statement As String = "SELECT * FROM [tbl_address] WHERE [surname_id]=" & surname_id & ";" ' get the neccessary address information...
        OpenSV(SQL_Statement)
        If MaxRowSV > -1 Then
            po_street1 = ViewSV("res_street", 0) & vbCr & vbLf
            po_street2 = ViewSV("res_street2", 0)
            state = ViewSV("res_state", 0)
            If Len(po_street2) > 0 Then po_street2 = po_street2 + vbCr + vbLf
            phone = ViewSV("phone", 0) & vbCr & vbLf
        End If
        SQL_Statement = "SELECT * FROM [Qry_suburb_load] WHERE [surname_id]=" & surname_id & ";"
        OpenSV(SQL_Statement)
        If MaxRowSV > -1 Then
            postcode_suburb = ViewSV("suburb", 0) & " "
            post_code1 = ViewSV("postcode_var", 0)
            post_code2 = post_code1
            post_code1 = post_code1 + vbCr + vbLf
        End If
        If Len(state) > 0 Then
            If Len(post_code2) > 0 Then post_code2 = "    " + post_code2
        End If
        state = state + post_code2
        If Len(state) > 0 Then state = state + vbCr + vbLf
        SQL_Statement = "SELECT * FROM [tbl_people] WHERE ([Surname_ID]=" & surname_id & " AND [Active] = 1) ORDER BY [Position1];"
        OpenSV(SQL_Statement)
        For row = 0 To MaxRowSV
            If ViewSV("position1", row) < 3 Then
                parents_address = parents_address + ViewSV("Name", row) & ", "
            Else
                Children_address = Children_address + ViewSV("Name", row) & ", "
            End If
        Next
        ' Unlike load_address, the label below is filled even when there are no active members, so
        ' the street details still show.
        If MaxRowSV > -1 Then
            If Len(parents_address) > 2 Then parents_address = Left(parents_address, Len(parents_address) - 2)
            parents_address = parents_address + vbCr + vbLf
            If Len(Children_address) > 2 Then Children_address = Left(Children_address, Len(Children_address) - 2)
            Children_address = Children_address + vbCr + vbLf
        End If
        If address_format = 0 Then
            label1.Text = parents_address & Children_address & po_street1 & po_street2 & postcode_suburb & post_code1 & phone
        Else
            postcode_suburb = postcode_suburb + vbCr + vbLf
            label1.Text = parents_address & Children_address & po_street1 & po_street2 & postcode_suburb & state & phone
        End If
        Dim Fully_qualified_Path_Name As String = ""
        Dim file_found As Integer = 0
        ' Search order is A, B, then C prefixed to the family id, then each active member's
        ' Person_ID in Position1 order; the first file that exists wins. With family 12, the first
        ' path tried ends in "A12.jpg".
        If System.IO.File.Exists(Portrait_Path & "A" & surname_id & ".jpg") Then Fully_qualified_Path_Name = Portrait_Path & "A" & surname_id & ".jpg" : file_found = True
        If file_found = False Then If System.IO.File.Exists(Portrait_Path & "B" & surname_id & ".jpg") Then Fully_qualified_Path_Name = Portrait_Path & "B" & surname_id & ".jpg" : file_found = True
        If file_found = False Then If System.IO.File.Exists(Portrait_Path & "C" & surname_id & ".jpg") Then Fully_qualified_Path_Name = Portrait_Path & "C" & surname_id & ".jpg" : file_found = True
        If file_found = False Then
            ' Relies on the tbl_people result from above still being loaded, so no query may run
            ' between that query and this loop. With no active members MaxRowSV is -1 and no
            ' member file is tried.
            For i = 0 To MaxRowSV
                Fully_qualified_Path_Name = Portrait_Path & ViewSV("person_id", i) & ".jpg"
                ' -1 is the value of True, so the later tests against False treat the portrait as
                ' found.
                If System.IO.File.Exists(Fully_qualified_Path_Name) = True Then file_found = -1 : Exit For
            Next
        End If
        ' When portrait display is disabled, the blank is drawn only if it is not already showing,
        ' and blank_active is not changed here.
        If Disable_portrait_display = True Then
            family_portrait.Enabled = False
            If blank_active = False Then Address_book_Blank_Photos(family_portrait, Portrait_background)
        Else
            family_portrait.Enabled = True
            ' Main_menu_Portrait_file is cleared when no photo is found and set to the loaded path
            ' otherwise, so it always names the file on screen or is empty.
            If file_found = False Then
                Main_menu_Portrait_file = ""
                If blank_active = False Then
                    Address_book_Blank_Photos(family_portrait, Portrait_background)
                End If
                blank_active = True
            Else
                Main_menu_Portrait_file = Fully_qualified_Path_Name
                load_portrait(family_portrait, Fully_qualified_Path_Name)
                blank_active = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts blank image number Current_Blank_Photo (1 to 9) into Portrait_background and draws a
    ''' scaled copy into Family_Portrait; any other number leaves the background image as it was. It
    ''' also clears portrait_last_file_loaded.
    ''' </summary>
    Public Sub Address_book_Blank_Photos(Family_Portrait As PictureBox, Portrait_background As PictureBox)
        If Developer_Edition = 0 Then On Error Resume Next
        portrait_last_file_loaded = ""
        Select Case Current_Blank_Photo
            Case 1 : Portrait_background.Image = My.Resources.Blank_1
            Case 2 : Portrait_background.Image = My.Resources.Blank_2
            Case 3 : Portrait_background.Image = My.Resources.Blank_3
            Case 4 : Portrait_background.Image = My.Resources.Blank_4
            Case 5 : Portrait_background.Image = My.Resources.Blank_5
            Case 6 : Portrait_background.Image = My.Resources.Blank_6
            Case 7 : Portrait_background.Image = My.Resources.Blank_7
            Case 8 : Portrait_background.Image = My.Resources.Blank_8
            Case 9 : Portrait_background.Image = My.Resources.Blank_9
        End Select
        load_portrait_blank_main_menu(Family_Portrait, Portrait_background)
    End Sub
    ''' <summary>
    ''' Shrinks the background image to fit PictureBox1, keeping its aspect ratio, and shows it
    ''' centred; images that already fit are not enlarged because SP starts at 1.
    ''' </summary>
    Public Sub load_portrait_blank_main_menu(PictureBox1 As PictureBox, background_image As PictureBox)
        If Developer_Edition = 0 Then On Error Resume Next
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        Dim Lb As Integer = PictureBox1.Height
        Dim Lbw As Integer = PictureBox1.Width
        Dim LH As Integer
        Dim LW As Integer
        With background_image.Image
            LH = .Height
            LW = .Width
        End With
        Dim SP As Single = 1
        ' Height is fitted first, then width is checked at that scale. Example: a box 200 high by
        ' 150 wide and an image 300 high by 600 wide give SP = 200/300 ≈ 0.67. The width of 400
        ' still exceeds 150, so SP = 150/600 = 0.25, which gives 75 high by 150 wide.
        If LH > Lb Then SP = Lb / LH
        If LW * SP > Lbw Then SP = Lbw / LW
        ' Kept so the previous picture can be disposed after the swap.
        Dim oldImg As Image = PictureBox1.Image
        PictureBox1.Image = background_image.Image
        ' Scaling draws from this separate bitmap copy, which is disposed once the scaled bitmap
        ' is drawn.
        Dim srcBmp As New Bitmap(PictureBox1.Image)
        Dim newSize As Size = New Size(CInt(srcBmp.Width * SP), CInt(srcBmp.Height * SP))
        Dim newBmp As New Bitmap(newSize.Width, newSize.Height)
        Dim newG As Graphics = Graphics.FromImage(newBmp)
        ' The destination rectangle is one pixel wider and taller than newBmp, so the drawing runs
        ' to the right and bottom edges.
        newG.DrawImage(srcBmp, 0, 0, newBmp.Width + 1, newBmp.Height + 1)
        newG.Dispose()
        srcBmp.Dispose()
        PictureBox1.Image = newBmp
        ' The old image is not disposed when it is the background's own image, because
        ' Portrait_background still displays it.
        If oldImg IsNot Nothing AndAlso oldImg IsNot background_image.Image Then oldImg.Dispose()
        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
    End Sub
    ''' <summary>
    ''' Clears both lists and address2, then fills group_list with the groups of category itm, each
    ''' item pairing a display column with an id column.
    ''' </summary>
    Public Sub load_Group_list(group_list As ListBox, group_people As ListBox, itm As Integer, btn_group_edit As Button, address2 As TextBox, ByRef last_selection As Integer)
        Try
            group_list.Items.Clear()
            ' Reset so the next load_group_people call sees a changed selection and reloads.
            last_selection = -1
            group_people.Items.Clear()
            address2.Text = ""
            Dim SQL_Statement As String
            ' The case numbers match those given to ListBuild and ComboBuild in
            ' Build_Group_ListBox and Build_Group_ComboBox; an itm outside 0 to 12 leaves
            ' group_list empty.
            Select Case itm
                Case 0 : ConnectMSV(group_list, "Qry_status_list", "status", "status_id") '  --- case 0 = tbl_status
                Case 1 : ConnectMSV(group_list, "qry_group_list", "group1", "group_id") '  --- case 1 = tbl_group
                Case 2 : ConnectMSV(group_list, "Qry_ministry_list", "ministry", "ministry_id") '  --- case 2 = tbl_ministry
                ' Both ministry categories show the same list; load_group_people separates them by
                ' Ministry_type 1 or 2.
                Case 3 : ConnectMSV(group_list, "Qry_ministry_list", "ministry", "ministry_id") '  --- case 3 = tbl_ministry
                Case 4 : ConnectMSV(group_list, "Qry_medical_list", "medical", "medical_id") '  --- case 4 = tbl_medical
                Case 5 : ConnectMSV(group_list, "Qry_relationship_list", "relationship", "relationship_id") '  --- case 5 = tbl_relationship
                Case 6 : ConnectMSV(group_list, "Qry_occupation_list", "occupation", "occupation_id") '  --- case 6 = tbl_occupation
                Case 7 : ConnectMSV(group_list, "Qry_individual_date_list", "date_description", "in_date_id") '  --- case 7 = tbl_individual_date
                Case 8 : ConnectMSV(group_list, "Qry_flexi_list", "flexi", "flexi_id") '  --- case 8 = tbl_flexi
                ' OpenSV is given a full SELECT here rather than a query name; list_type 2 selects
                ' the SMS lists and list_type 1 the email lists.
                Case 9 : SQL_Statement = "SELECT * FROM [tbl_list_name] WHERE [list_type] = 2" : ConnectMSV(group_list, SQL_Statement, "list_name", "list_id") '  --- Search for SMS lists
                Case 10 : SQL_Statement = "SELECT * FROM [tbl_list_name] WHERE [list_type] = 1" : ConnectMSV(group_list, SQL_Statement, "list_name", "list_id") '  --- Email lists
                Case 11 : ConnectMSV(group_list, "Qry_family_group_list", "group1", "family_group_id") '  --- family groups
                Case 12 : ConnectMSV(group_list, "Qry_family_date_list", "date_description", "fam_date_id") '  --- family dates
            End Select
            ' Ensures no group starts selected after filling.
            group_list.SelectedIndex = -1
        Catch ex As Exception
            ' Any failure while filling is reported through err with the title "Selecting Group"
            ' and is not passed to the caller.
            err("Selecting Group", ex, "", False)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the members of the selected group who are not deceased (Decease = 0) into group_people
    ''' and shows the count. It does nothing when the selection equals last_selection, so repeated
    ''' events for the same item do not reload.
    ''' </summary>
    Public Sub load_group_people(group_total As Label, address2 As TextBox, grp As Integer, group_people As ListBox, group_list As ListBox, btn_group_edit As Button, ByRef last_selection As Integer)
        If group_list.SelectedIndex <> last_selection Then
            last_selection = Val(group_list.SelectedIndex)
            Dim Group_list_pam As Long = ListItemD(group_list, -1)
            address2.Text = ""
            group_people.Items.Clear()
            Try
                Dim SQL_Statement As String
                Select Case grp
                    ' Every case filters on the selected id and Decease = 0; grp picks the query
                    ' and id column, numbered as in load_Group_list.
                    Case 0 : SQL_Statement = "SELECT * FROM [Qry_legend_status] WHERE [Status_ID]=" & Trim(Str(Group_list_pam)) + " And Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, -7) ' --- load status
                    Case 1 : SQL_Statement = "SELECT * FROM [Qry_legend_group] WHERE [Group_ID]=" & Trim(Str(Group_list_pam)) + " AND Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, -7) ' --- Load group
                    Case 2 : SQL_Statement = "SELECT * FROM [Qry_legend_ministry] WHERE [Ministry_ID]=" & Trim(Str(Group_list_pam)) + " AND [Ministry_type]=1 AND Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, -7)
                    Case 3 : SQL_Statement = "SELECT * FROM [Qry_legend_ministry] WHERE [Ministry_ID]=" & Trim(Str(Group_list_pam)) + " AND [Ministry_type]=2 AND Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, -7)
                    Case 4 : SQL_Statement = "SELECT * FROM [Qry_legend_medical] WHERE [Medical_ID]=" & Trim(Str(Group_list_pam)) + " AND Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, -7) ' --- Medical load
                    ' Only relationships call ConnectPeople2 with 1, which stores
                    ' relationship_Key_id instead of Person_ID; Load_Relationship_Details then
                    ' uses that value as its key.
                    Case 5 : SQL_Statement = "SELECT * FROM [Qry_legend_relationship] WHERE [Relationship_ID]=" & Trim(Str(Group_list_pam)) + " AND Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, 1) '--- Load relationship
                    Case 6 : SQL_Statement = "SELECT * FROM [Qry_legend_occupation] WHERE [occupation_ID]=" & Trim(Str(Group_list_pam)) + " AND Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, -7) '--- Load occupation
                    Case 7 : SQL_Statement = "SELECT * FROM [Qry_legend_individual_dates] WHERE [in_date_id]=" & Trim(Str(Group_list_pam)) + " And Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, -7) ' --- load individual dates groups
                    Case 8 : SQL_Statement = "SELECT * FROM [Qry_legend_flexi] WHERE [flexi_id]=" & Trim(Str(Group_list_pam)) + " AND Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, -7) ' --- load flexi
                    Case 9 : SQL_Statement = "SELECT * FROM [Qry_legend_sms_list] WHERE [list_id]=" & Trim(Str(Group_list_pam)) + " AND Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, -7) ' --- load SMS list
                    Case 10 : SQL_Statement = "SELECT * FROM [Qry_legend_email_list] WHERE [list_id]=" & Trim(Str(Group_list_pam)) + " AND Decease = 0;" : ConnectPeople2(group_people, SQL_Statement, -7) ' --- load Email list
                    ' The family categories list families through Sort_Family_Names rather than
                    ' individual people.
                    Case 11 : SQL_Statement = "SELECT * FROM [Qry_legend_family] WHERE [family_group_ID]=" & Trim(Str(Group_list_pam)) + " AND Decease = 0;" : Sort_Family_Names(group_people, SQL_Statement, -7) ' --- Load family Group
                    Case 12 : SQL_Statement = "SELECT * FROM [Qry_legend_family_date] WHERE [family_date_ID]=" & Trim(Str(Group_list_pam)) + " AND Decease = 0;" : Sort_Family_Names(group_people, SQL_Statement, -7) ' --- Load family dates groups
                End Select
                ' Counts whatever the chosen case added; an unknown grp leaves the list empty and
                ' shows "Total = 0".
                group_total.Text = "Total = " & group_people.Items.Count
            Catch ex As Exception
                err("Loading in Groups", ex, "", 0)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Fills list_box with one "&lt;Surname&gt; Family" entry per row, keyed by surname_ID. The
    ''' default vl of -7 means no extra value and adds ItemData; any other vl adds ItemData5
    ''' carrying that same vl on every item.
    ''' </summary>
    Public Sub ConnectPeople3(list_box As ListBox, table_name As String, Optional vl As Object = -7)
        OpenSV(table_name)
        If MaxRowSV > -1 Then
            If vl = -7 Then
                For ds = 0 To MaxRowSV
                    list_box.Items.Add(New ItemData(CStr(ViewSV("Surname", ds) & " Family"), ViewSV("surname_ID", ds)))
                Next
            Else
                For ds = 0 To MaxRowSV
                    list_box.Items.Add(New ItemData5(CStr(ViewSV("Surname", ds) & " Family"), ViewSV("surname_ID", ds), vl))
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills list_box with "Surname Name" entries as ItemData5 holding surname_ID plus a second id:
    ''' relationship_Key_id when sw = 1, and Person_ID for any other sw.
    ''' </summary>
    Public Sub ConnectPeople2(list_box As ListBox, table_name As String, Optional sw As Integer = -7)
        OpenSV(table_name)
        Dim r As Integer
        If MaxRowSV > -1 Then
            If sw = 1 Then
                Dim Rel As Integer = ViewSV("relationship_Key_id", r)
                For r = 0 To MaxRowSV
                    list_box.Items.Add(New ItemData5(CStr(ViewSV("Surname", r) & " " & ViewSV("Name", r)), ViewSV("surname_ID", r), ViewSV("relationship_Key_id", r)))
                Next
                ' Returns so the Person_ID loop below does not add the same rows a second time.
                Exit Sub
            End If
            For r = 0 To MaxRowSV
                list_box.Items.Add(New ItemData5(CStr(ViewSV("Surname", r) & " " & ViewSV("Name", r)), ViewSV("surname_ID", r), ViewSV("Person_ID", r)))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Per-person counterpart of ConnectPeople3: each "Surname Name" entry is keyed by Person_ID,
    ''' and vl is added as ItemData5's extra value when it is not -7.
    ''' </summary>
    Public Sub ConnectPeople(list_box As ListBox, table_name As String, Optional vl As Object = -7)
        OpenSV(table_name)
        If MaxRowSV > -1 Then
            If vl = -7 Then
                For ds = 0 To MaxRowSV
                    list_box.Items.Add(New ItemData(CStr(ViewSV("Surname", ds) & " " & ViewSV("Name", ds)), ViewSV("Person_ID", ds)))
                Next
            Else
                For ds = 0 To MaxRowSV
                    list_box.Items.Add(New ItemData5(CStr(ViewSV("Surname", ds) & " " & ViewSV("Name", ds)), ViewSV("Person_ID", ds), vl))
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' General loader that adds one ItemData per row, showing column item_to_display with column
    ''' item_data as its value. table_name may be a query name or a SELECT statement, as
    ''' load_Group_list uses both.
    ''' </summary>
    Public Sub ConnectMSV(list_box As ListBox, table_name As String, item_to_display As String, item_data As String)
        OpenSV(table_name)
        If MaxRowSV > -1 Then
            For i = 0 To MaxRowSV
                list_box.Items.Add(New ItemData(CStr(ViewSV(item_to_display, i)), ViewSV(item_data, i)))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Binds the list to table "QRY_1" of Dtset_S_V right after OpenSV instead of adding items.
    ''' With no rows nothing is bound and the list keeps its previous contents.
    ''' </summary>
    Public Sub ConnectASV(list_box As ListBox, table_name As String, item_to_display As String, item_data As String)
        OpenSV(table_name)
        If MaxRowSV > -1 Then
            ' DisplayMember and ValueMember are set before DataSource so the binding uses them
            ' from the start.
            list_box.DisplayMember = item_to_display
            list_box.ValueMember = item_data
            list_box.DataSource = Dtset_S_V.Tables("QRY_1")
        End If
    End Sub
End Module
