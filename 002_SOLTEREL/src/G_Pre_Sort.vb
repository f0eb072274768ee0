''' <summary>
''' Turns the choices on the Format_Sort form, together with flags kept on Startup_Shutdown, into
''' SQL text fragments that the caller places into its own query. Sort_Build_Order fills four
''' strings by reference: a tail for the select-column list, a matching tail for the group-by list,
''' an ORDER BY clause and an extra WHERE condition that begins with AND. The chosen sort field is
''' handled first. It adds its columns, an ordering key and a not-null or Type filter, then any
''' month, range or anniversary filter. After that, surname keys from the family, individual,
''' in-surname and roster settings are appended in that fixed order. On the way it leaves results on
''' Startup_Shutdown: surname_sort_type always when a surname block runs, and for some fields
''' Sort_Id and Post_Sort_Filtering_type.
''' </summary>
Module G_Pre_Sort
    ''' <summary>
    ''' Each addition to Build and Grouped starts with a comma, so a starting list that already
    ''' holds at least one column stays well formed. Order_Query is overwritten by most sort options
    ''' and then extended by the date filters. When no option touches it, it keeps the value the
    ''' caller passed in.
    ''' </summary>
    Public Sub Sort_Build_Order(ByRef Build As String, ByRef Grouped As String, ByRef Order As String, ByRef Order_Query As String)
        ' Only Order is reset here, so ordering keys never carry over from an earlier call. Build,
        ' Grouped and Order_Query start from whatever the caller supplies.
        Order = "ORDER BY "

        ' With sorting turned off the whole Select is skipped. Order then holds just "ORDER BY "
        ' until the surname blocks below add to it.
        If Format_Sort.Enable_sort_order.Checked = True Then
            ' The column-1 value of the selected list entry chooses the field. CInt throws if that
            ' value is not numeric, and values outside 1 to 9 add nothing.
            Select Case CInt(CommonClass.ListItemD2(Format_Sort.Sort_list, 1, Format_Sort.Sort_list.SelectedIndex))

                Case 1 ' Suburb
                    ' With Search_All the suburb is selected and ordered, but Order_Query keeps
                    ' the caller's value. With Search_exist, [Type] is also selected and rows are
                    ' limited to those that have a suburb and a Type of 1. The Search_Not_exist
                    ' branches in cases 1 and 2 add nothing.
                    If Format_Sort.Search_All.Checked = True Then
                        Order = Order & "[suburb],"
                        Build = Build & ",[suburb]"
                        Grouped = Grouped & ",[suburb]"
                    End If
                    If Format_Sort.Search_exist.Checked = True Then
                        Order = Order & "[suburb],"
                        Build = Build & ",[suburb],[Type]"
                        Grouped = Grouped & ",[suburb],[Type]"
                        Order_Query = " AND ([suburb] is not null AND [Type] = 1)"
                    End If
                    If Format_Sort.Search_Not_exist.Checked = True Then
                    End If
                Case 2 ' Postcode
                    If Format_Sort.Search_All.Checked = True Then
                        Order = Order & "[postcode_var],"
                        Build = Build & ",[postcode_var],[Type]"
                        Grouped = Grouped & ",[postcode_var],[Type]"
                        ' Allowing a null [Type] as well as 1 keeps rows with no Type in the
                        ' result when every postcode is wanted.
                        Order_Query = " AND ([Type] is null or [Type] = 1)"
                    End If
                    If Format_Sort.Search_exist.Checked = True Then
                        Order = Order & "[postcode_var],"
                        Build = Build & ",[postcode_var],[Type]"
                        Grouped = Grouped & ",[postcode_var],[Type]"
                        Order_Query = " AND ([Type] = 1 AND [postcode_var] is not null)"
                    End If
                    If Format_Sort.Search_Not_exist.Checked = True Then
                    End If
                Case 3 ' Birthdate
                    ' Order_Surname selects, groups and requires a birthdate but puts no date key
                    ' into Order. The rows are therefore ordered only by the surname keys appended
                    ' later.
                    If Format_Sort.Order_Surname.Checked = True Then
                        Build = Build & ",[birthdate],[birthdate_month], [birthdate_day]"
                        Grouped = Grouped & ",[birthdate],[birthdate_month], [birthdate_day]"
                        Order_Query = " AND ([birthdate] is not null)"
                    End If
                    ' Ordering by month and then day ignores the year. For example, a birthdate of
                    ' 5 January 1990 comes before one of 20 January 1950.
                    If Format_Sort.Order_Month.Checked = True Then
                        Order = Order & "[birthdate_month],[birthdate_day]" & ","
                        Build = Build & ",[birthdate],[birthdate_month], [birthdate_day]"
                        Grouped = Grouped & ",[birthdate],[birthdate_month], [birthdate_day]"
                        Order_Query = " AND ([birthdate] is not null)"
                    End If
                    ' Each branch assigns Order_Query rather than appending to it, so when several
                    ' are checked the last one wins. In this case all three write the same text.
                    If Format_Sort.Order_Date.Checked = True Then
                        Order = Order & "[birthdate],"
                        Build = Build & ",[birthdate],[birthdate_month], [birthdate_day]"
                        Grouped = Grouped & ",[birthdate],[birthdate_month], [birthdate_day]"
                        Order_Query = " AND ([birthdate] is not null)"
                    End If

                    ' While a quick date is active, Order is emptied and the sub returns at once.
                    ' The field's columns and its not-null filter stay in place. None of the date
                    ' filters below, and none of the surname or roster blocks, run, so the caller
                    ' gets no ORDER BY text at all.
                    If Startup_Shutdown.Quickdate_In_The_Next_Active = -1 Then
                        Order = ""
                        Exit Sub
                    End If

                    ' Sort_month is concatenated as it stands, so it is compared as a bare number
                    ' against the stored month column.
                    If Format_Sort.Date_month.Checked = True Then
                        Order_Query = Order_Query & " AND ([birthdate_month]=" & Startup_Shutdown.Sort_month & ")"
                    End If

                    ' The # signs turn the string forms of Sort_Date_From and Sort_Date_To into
                    ' Access/Jet date literals. Both ends of the range are inclusive.
                    If Format_Sort.Date_Date.Checked = True Then
                        Order_Query = Order_Query & " AND ([birthdate] >=#" & Startup_Shutdown.Sort_Date_From & "# AND [birthdate] <= #" & Startup_Shutdown.Sort_Date_To & "#)"
                    End If

                    ' Month times 100 plus day gives a day of the year without its year: 14 March
                    ' gives 314 and 25 December gives 1225. In this mode Sort_Date_From and
                    ' Sort_Date_To are compared as such numbers. A From of 301 and a To of 331
                    ' therefore matches a birthdate anywhere in March, whatever the year.
                    If Format_Sort.Date_anniversary.Checked = True Then
                        Order_Query = Order_Query & " AND (((month([birthdate])*100)+ day([birthdate]))>=" & Startup_Shutdown.Sort_Date_From & " AND ((month([birthdate])*100)+ day([birthdate]))<=" & Startup_Shutdown.Sort_Date_To & ")"
                    End If

                    ' This clears the whole condition built so far, including the not-null filter,
                    ' so rows that lack the date are no longer excluded. Order and Build still
                    ' keep the date columns.
                    If Format_Sort.Date_Does_Not_Exist.Checked = True Then
                        Order_Query = ""
                    End If

                ' Follows the birthdate pattern using [date1] and the visit month and day columns.
                ' Order_Date here selects and groups only [date1], not its month and day columns.
                Case 4 ' Visit 1
                    If Format_Sort.Order_Surname.Checked = True Then
                        Order_Query = " AND ([date1] is not null)"
                        Build = Build & ",[date1],[visit_month], [visit_day]"
                        Grouped = Grouped & ",[date1],[visit_month], [visit_day]"
                    End If
                    If Format_Sort.Order_Month.Checked = True Then
                        Order = Order & "[visit_month],[visit_day]" & ","
                        Build = Build & ",[date1],[visit_month], [visit_day]"
                        Grouped = Grouped & ",[date1],[visit_month], [visit_day]"
                        Order_Query = " AND ([date1] is not null)"
                    End If
                    If Format_Sort.Order_Date.Checked = True Then
                        Order = Order & "[date1]" & ","
                        Build = Build & ",[date1]"
                        Grouped = Grouped & ",[date1]"
                        Order_Query = " AND ([date1] is not null)"
                    End If

                    If Startup_Shutdown.Quickdate_In_The_Next_Active = -1 Then
                        Order = ""
                        Exit Sub
                    End If

                    If Format_Sort.Date_month.Checked = True Then
                        Order_Query = Order_Query & " AND ([visit_month]=" & Startup_Shutdown.Sort_month & ")"
                        ' Only the Visit 1 and Event Date cases record which filter was applied: 1
                        ' for month, 2 for date range and 3 for anniversary. If several are
                        ' checked, the last one sets the value. Otherwise Post_Sort_Filtering_type
                        ' is left as it was.
                        Startup_Shutdown.Post_Sort_Filtering_type = 1
                    End If

                    If Format_Sort.Date_Date.Checked = True Then
                        Order_Query = Order_Query & " AND ([date1] >=#" & Startup_Shutdown.Sort_Date_From & "# AND [date1] <= #" & Startup_Shutdown.Sort_Date_To & "#)"
                        Startup_Shutdown.Post_Sort_Filtering_type = 2
                    End If


                    If Format_Sort.Date_anniversary.Checked = True Then
                        Order_Query = Order_Query & " AND (((month([date1])*100)+ day([date1]))>=" & Startup_Shutdown.Sort_Date_From & " AND ((month([date1])*100)+ day([date1]))<=" & Startup_Shutdown.Sort_Date_To & ")"
                        Startup_Shutdown.Post_Sort_Filtering_type = 3
                    End If


                    ' As in the birthdate case, this drops both the not-null test and any date
                    ' filter added above.
                    If Format_Sort.Date_Does_Not_Exist.Checked = True Then
                        Order_Query = ""
                    End If
                ' Event Date repeats the Visit 1 steps on the event columns, including the
                ' Post_Sort_Filtering_type values 1 to 3.
                Case 5 ' Event Date
                    If Format_Sort.Order_Surname.Checked = True Then
                        Order_Query = " AND ([event_date] is not null)"
                        Build = Build & ",[event_date],[event_month], [event_day]"
                        Grouped = Grouped & ",[event_date],[event_month], [event_day]"
                    End If
                    If Format_Sort.Order_Month.Checked = True Then
                        Order = Order & "[event_month],[event_day]" & ","
                        Build = Build & ",[event_date],[event_month], [event_day]"
                        Grouped = Grouped & ",[event_date],[event_month], [event_day]"
                        Order_Query = " AND ([event_date] is not null)"
                    End If
                    If Format_Sort.Order_Date.Checked = True Then
                        Order = Order & "[event_date]" & ","
                        Build = Build & ",[event_date]"
                        Grouped = Grouped & ",[event_date]"
                        Order_Query = " AND ([event_date] is not null)"
                    End If

                    If Startup_Shutdown.Quickdate_In_The_Next_Active = -1 Then
                        Order = ""
                        Exit Sub
                    End If

                    If Format_Sort.Date_month.Checked = True Then
                        Order_Query = Order_Query & " AND ([event_month]=" & Startup_Shutdown.Sort_month & ")"
                        Startup_Shutdown.Post_Sort_Filtering_type = 1
                    End If

                    If Format_Sort.Date_Date.Checked = True Then
                        Order_Query = Order_Query & " AND ([event_date] >=#" & Startup_Shutdown.Sort_Date_From & "# AND [event_date] <= #" & Startup_Shutdown.Sort_Date_To & "#)"
                        Startup_Shutdown.Post_Sort_Filtering_type = 2
                    End If

                    If Format_Sort.Date_anniversary.Checked = True Then
                        Order_Query = Order_Query & " AND (((month([event_date])*100)+ day([event_date]))>=" & Startup_Shutdown.Sort_Date_From & " AND ((month([event_date])*100)+ day([event_date]))<=" & Startup_Shutdown.Sort_Date_To & ")"
                        Startup_Shutdown.Post_Sort_Filtering_type = 3
                    End If

                    If Format_Sort.Date_Does_Not_Exist.Checked = True Then
                        Order_Query = ""
                    End If

                ' Creation Date follows the same steps on the created columns but leaves
                ' Post_Sort_Filtering_type untouched.
                Case 6 ' Creation Date
                    If Format_Sort.Order_Surname.Checked = True Then
                        Order_Query = " AND ([created] is not null)"
                        Build = Build & ",[created],[created_month], [created_day]"
                        Grouped = Grouped & ",[created],[created_month], [created_day]"
                    End If
                    If Format_Sort.Order_Month.Checked = True Then
                        Order = Order & "[created_month],[created_day]" & ","
                        Build = Build & ",[created],[created_month], [created_day]"
                        Grouped = Grouped & ",[created],[created_month], [created_day]"
                        Order_Query = " AND ([created] is not null)"
                    End If
                    If Format_Sort.Order_Date.Checked = True Then
                        Order = Order & "[created]" & ","
                        Build = Build & ",[created]"
                        Grouped = Grouped & ",[created]"
                        Order_Query = " AND ([created] is not null)"
                    End If

                    If Startup_Shutdown.Quickdate_In_The_Next_Active = -1 Then
                        Order = ""
                        Exit Sub
                    End If

                    If Format_Sort.Date_month.Checked = True Then
                        Order_Query = Order_Query & " AND ([created_month]=" & Startup_Shutdown.Sort_month & ")"
                    End If

                    If Format_Sort.Date_Date.Checked = True Then
                        Order_Query = Order_Query & " AND ([created] >=#" & Startup_Shutdown.Sort_Date_From & "# AND [created] <= #" & Startup_Shutdown.Sort_Date_To & "#)"
                    End If

                    If Format_Sort.Date_anniversary.Checked = True Then
                        Order_Query = Order_Query & " AND (((month([created])*100)+ day([created]))>=" & Startup_Shutdown.Sort_Date_From & " AND ((month([created])*100)+ day([created]))<=" & Startup_Shutdown.Sort_Date_To & ")"
                    End If

                    If Format_Sort.Date_Does_Not_Exist.Checked = True Then
                        Order_Query = ""
                    End If


                ' Edit Date follows the same steps on the last_edit columns, again without setting
                ' Post_Sort_Filtering_type.
                Case 7 ' Edit Date
                    If Format_Sort.Order_Surname.Checked = True Then
                        Order_Query = " AND ([last_edit] is not null)"
                        Build = Build & ",[last_edit],[last_edit_month], [last_edit_day]"
                        Grouped = Grouped & ",[last_edit],[last_edit_month], [last_edit_day]"
                    End If
                    If Format_Sort.Order_Month.Checked = True Then
                        Order = Order & "[last_edit_month],[last_edit_day]" & ","
                        Build = Build & ",[last_edit],[last_edit_month], [last_edit_day]"
                        Grouped = Grouped & ",[last_edit],[last_edit_month], [last_edit_day]"
                        Order_Query = " AND ([last_edit] is not null)"
                    End If
                    If Format_Sort.Order_Date.Checked = True Then
                        Order = Order & "[last_edit]" & ","
                        Build = Build & ",[last_edit]"
                        Grouped = Grouped & ",[last_edit]"
                        Order_Query = " AND ([last_edit] is not null)"
                    End If

                    If Startup_Shutdown.Quickdate_In_The_Next_Active = -1 Then
                        Order = ""
                        Exit Sub
                    End If

                    If Format_Sort.Date_month.Checked = True Then
                        Order_Query = Order_Query & " AND ([last_edit_month]=" & Startup_Shutdown.Sort_month & ")"
                    End If

                    If Format_Sort.Date_Date.Checked = True Then
                        Order_Query = Order_Query & " AND ([last_edit] >= #" & Startup_Shutdown.Sort_Date_From & "# AND [last_edit] <= #" & Startup_Shutdown.Sort_Date_To & "#)"
                    End If

                    If Format_Sort.Date_anniversary.Checked = True Then
                        Order_Query = Order_Query & " AND (((month([last_edit])*100)+ day([last_edit]))>=" & Startup_Shutdown.Sort_Date_From & " AND ((month([last_edit])*100)+ day([last_edit]))<=" & Startup_Shutdown.Sort_Date_To & ")"
                    End If

                    If Format_Sort.Date_Does_Not_Exist.Checked = True Then
                        Order_Query = ""
                    End If

                Case 8 ' Family Date

                    ' Cases 8 and 9 also read the column-2 value of the selected entry and store
                    ' it in Sort_Id. Every condition in the case then limits rows to those whose
                    ' [Family_date_id] equals that number.
                    Startup_Shutdown.Sort_Id = CInt(CommonClass.ListItemD2(Format_Sort.Sort_list, 2, Format_Sort.Sort_list.SelectedIndex))
                    If Format_Sort.Order_Surname.Checked = True Then
                        ' Order_Query is assigned here, so the id restriction replaces any
                        ' condition the caller passed. The date filters below are then appended
                        ' after it.
                        Order_Query = " AND ([Family_date_id]=" & Startup_Shutdown.Sort_Id & " AND [Family_Date] is not null)"
                        Build = Build & ",[family_date],[family_month], [family_day]"
                        Grouped = Grouped & ",[family_date],[family_month], [family_day]"
                    End If
                    If Format_Sort.Order_Month.Checked = True Then
                        Order = Order & "[family_month],[family_day]" & ","
                        Build = Build & ",[family_date],[family_month], [family_day]"
                        Grouped = Grouped & ",[family_date],[family_month], [family_day]"
                        Order_Query = " AND ([Family_date_id]=" & Startup_Shutdown.Sort_Id & " AND [Family_Date] is not null)"
                    End If
                    If Format_Sort.Order_Date.Checked = True Then
                        Order = Order & "[family_date]" & ","
                        Build = Build & ",[family_date]"
                        Grouped = Grouped & ",[family_date]"
                        Order_Query = " AND ([Family_date_id]=" & Startup_Shutdown.Sort_Id & " AND [Family_Date] is not null)"
                    End If

                    If Startup_Shutdown.Quickdate_In_The_Next_Active = -1 Then
                        Order = ""
                        Exit Sub
                    End If

                    If Format_Sort.Date_month.Checked = True Then
                        Order_Query = Order_Query & " AND ([Family_month]=" & Startup_Shutdown.Sort_month & ")"
                    End If

                    If Format_Sort.Date_Date.Checked = True Then
                        Order_Query = Order_Query & " AND ([Family_Date] >=#" & Startup_Shutdown.Sort_Date_From & "# AND [Family_Date] <= #" & Startup_Shutdown.Sort_Date_To & "#)"
                    End If

                    If Format_Sort.Date_anniversary.Checked = True Then
                        Order_Query = Order_Query & " AND (((month([Family_Date])*100)+ day([Family_Date]))>=" & Startup_Shutdown.Sort_Date_From & " AND ((month([Family_Date])*100)+ day([Family_Date]))<=" & Startup_Shutdown.Sort_Date_To & ")"
                    End If

                    If Format_Sort.Date_Does_Not_Exist.Checked = True Then
                        Order_Query = ""
                    End If

                ' In Date follows the Family Date steps, with [In_date_id] holding the id taken
                ' from column 2.
                Case 9 ' In Date

                    Startup_Shutdown.Sort_Id = CInt(CommonClass.ListItemD2(Format_Sort.Sort_list, 2, Format_Sort.Sort_list.SelectedIndex))
                    If Format_Sort.Order_Surname.Checked = True Then
                        Order_Query = " AND ([In_date_id]=" & Startup_Shutdown.Sort_Id & " AND [In_date] is not null)"
                        Build = Build & ",[In_date],[In_month], [In_day]"
                        Grouped = Grouped & ",[In_date],[In_month], [In_day]"
                    End If
                    If Format_Sort.Order_Month.Checked = True Then
                        Order = Order & "[In_month],[In_day]" & ","
                        Build = Build & ",[In_date],[In_month], [In_day]"
                        Grouped = Grouped & ",[In_date],[In_month], [In_day]"
                        Order_Query = " AND ([In_date_id]=" & Startup_Shutdown.Sort_Id & " AND [In_Date] is not null)"
                    End If
                    If Format_Sort.Order_Date.Checked = True Then
                        Order = Order & "[In_date]" & ","
                        Build = Build & ",[In_date]"
                        Grouped = Grouped & ",[In_date]"
                        Order_Query = " AND ([In_date_id]=" & Startup_Shutdown.Sort_Id & " AND [In_Date] is not null)"
                    End If

                    If Startup_Shutdown.Quickdate_In_The_Next_Active = -1 Then
                        Order = ""
                        Exit Sub
                    End If

                    If Format_Sort.Date_month.Checked = True Then
                        Order_Query = Order_Query & " AND ([In_month]=" & Startup_Shutdown.Sort_month & ")"
                    End If

                    If Format_Sort.Date_Date.Checked = True Then
                        Order_Query = Order_Query & " AND ([In_date] >=#" & Startup_Shutdown.Sort_Date_From & "# AND [In_date] <= #" & Startup_Shutdown.Sort_Date_To & "#)"
                    End If

                    If Format_Sort.Date_anniversary.Checked = True Then
                        Order_Query = Order_Query & " AND (((month([In_date])*100)+ day([In_date]))>=" & Startup_Shutdown.Sort_Date_From & " AND ((month([In_date])*100)+ day([In_date]))<=" & Startup_Shutdown.Sort_Date_To & ")"
                    End If

                    If Format_Sort.Date_Does_Not_Exist.Checked = True Then
                        Order_Query = ""
                    End If
            End Select
        End If

        ' The family surname key is appended with no comma check. It relies on Order ending either
        ' in "ORDER BY " or in the trailing comma that every case key above carries.
        If Startup_Shutdown.Smartphone_trigger_individual_surname = 0 And Format_Sort.Family_Format.Checked = True Then
            ' A Evralia_Sort_Change of 0 puts surname before given name. Any other value puts
            ' [Name] first. The blocks below follow the same rule.
            If Startup_Shutdown.Evralia_Sort_Change = 0 Then
                Order = Order & "[Surname],[Primary_name],[Surname_id],[Position1],[Name]"
            Else
                Order = Order & "[Name],[Surname],[Primary_name],[Surname_id],[Position1]"
            End If
            ' surname_sort_type records which surname ordering was used: 1 for family, 2 for
            ' individual by family surname and 3 for the computed sort_surname. A later block that
            ' runs overwrites it.
            Startup_Shutdown.surname_sort_type = 1
        End If

        If Format_Sort.Individual_Format.Checked = True And Format_Sort.In_Use_Family_surname.Checked = True Then
            ' When Sort_Force_Indiviudal_Family_Order is -1, individuals get the same five-column
            ' family key. Otherwise only surname and name are used. This block also appends
            ' without a comma check.
            If Startup_Shutdown.Sort_Force_Indiviudal_Family_Order = -1 Then
                If Startup_Shutdown.Evralia_Sort_Change = 0 Then
                    Order = Order & "[Surname],[Primary_name],[Surname_id],[Position1],[Name]"
                Else
                    Order = Order & "[Name],[Surname],[Primary_name],[Surname_id],[Position1]"
                End If
            Else
                If Startup_Shutdown.Evralia_Sort_Change = 0 Then
                    Order = Order & "[Surname],[Name]"
                Else
                    Order = Order & "[Name],[Surname]"
                End If

            End If
            Startup_Shutdown.surname_sort_type = 2
        End If

        ' Runs whenever the smartphone trigger is -1, whatever the form shows, or when the
        ' individual format uses the in-surname option.
        If Startup_Shutdown.Smartphone_trigger_individual_surname = -1 Or (Format_Sort.Individual_Format.Checked = True And Format_Sort.In_Use_In_surname.Checked = True) Then
            Dim Function_call As String

            Startup_Shutdown.surname_sort_type = 3
            ' Unless hidden surnames are to be shown, a row whose [surname_hidden] is true sorts
            ' by [surname]. For example, with surname A, other_surname B and surname_hidden true,
            ' the first expression gives A and the second gives B. With other_surname null, both
            ' give A.
            If Startup_Shutdown.Smartphone_Show_Hidden_Surname = 0 And Format_Sort.In_Use_In_surname_hidden.Checked = False Then
                Function_call = "IIf([surname_hidden],[surname],IIf(IsNull([other_surname]),[surname],[other_surname]))"
            Else
                Function_call = "IIf(IsNull([other_surname]),[surname],[other_surname])"
            End If

            ' The expression is selected under the alias sort_surname. Grouped receives only the
            ' two source columns it reads, not the alias.
            Build = Build & ",[surname_hidden],[other_surname]," & Function_call & " AS sort_surname "
            Grouped = Grouped & ",[surname_hidden],[other_surname]"
            ' A comma is added only when Order ends in a column name, for example after the family
            ' or individual keys. After a case key's trailing comma or a bare "ORDER BY ", adding
            ' one would produce ",," or "ORDER BY ,".
            If Not Order.EndsWith(",") And Not Order.EndsWith("ORDER BY ") Then Order = Order & ","
            If Startup_Shutdown.Evralia_Sort_Change = 0 Then
                ' ORDER BY repeats the full expression instead of the alias. An
                ' Evralia_Sort_Change of 0 again puts surname before name.
                Order = Order & Function_call & ",[name]"
            Else
                Order = Order & "[name]," & Function_call
            End If
        End If

        If Startup_Shutdown.Roster_Load_in_people = -1 Then ' THIS NEEDS TO BE THE LAST COMMAND
            Dim Function_call As String

            ' Roster loading always sets surname_sort_type to 3, overriding any value set by the
            ' blocks above.
            Startup_Shutdown.surname_sort_type = 3

            ' Roster mode always uses the hidden-aware expression, whatever
            ' Smartphone_Show_Hidden_Surname or the hidden checkbox say.
            Function_call = "IIf([surname_hidden],[surname],IIf(IsNull([other_surname]),[surname],[other_surname]))"

            ' The Contains test keeps the alias and its two source columns from being selected and
            ' grouped a second time when the previous block already added them. Order is extended
            ' either way.
            If Not Build.Contains(" AS sort_surname ") Then
                Build = Build & ",[surname_hidden],[other_surname]," & Function_call & " AS sort_surname "
                Grouped = Grouped & ",[surname_hidden],[other_surname]"
            End If
            ' The same comma rule as above applies, so the expression joins cleanly after a name
            ' column, a trailing comma or a bare "ORDER BY ".
            If Not Order.EndsWith(",") And Not Order.EndsWith("ORDER BY ") Then Order = Order & ","
            If Startup_Shutdown.Evralia_Sort_Change = 0 Then
                Order = Order & Function_call & ",[name]"
            Else
                Order = Order & "[name]," & Function_call
            End If
        End If

    End Sub



End Module
