''' <summary>
''' Returns the program to a blank state between report runs. Dispose_Format_Windows disposes each
''' format and pre-flight window whose flag is -1, and zeroes the format, text-format and
''' hidden-field flags. It then calls load_format_settings last, so anything that call sets
''' overrides the resets. clear_all runs Dispose_Format_Windows first, then empties the shared
''' tables, grids, list controls and pass variables under On Error Resume Next, so a failing step is
''' skipped rather than ending the reset.
''' </summary>
Module Reset
    ''' <summary>
    ''' A window is disposed only when its flag is -1. Each pre-flight flag is set back to 0 on the
    ''' same line as its Dispose, while the six Format_* flags are zeroed together after all the
    ''' disposals have read them.
    ''' </summary>
    Public Sub Dispose_Format_Windows()
        If Format_data_on = -1 Then Format_Filters_Data.Dispose()
        If Format_more_on = -1 Then Format_Filters_More.Dispose()
        If Format_filters_on = -1 Then Format_Filters.Dispose()
        If Format_tagging_on = -1 Then Format_Filters_Tagging.Dispose()
        If Format_sort_on = -1 Then Format_Sort.Dispose()
        If Format_page_on = -1 Then Format_Page.Dispose()
        If Pre_Flight_Relationship_active = -1 Then Pre_Flight_Relationship.Dispose() : Pre_Flight_Relationship_active = 0
        If Pre_Flight_Address_active = -1 Then Pre_Flight_Directory.Dispose() : Pre_Flight_Address_active = 0
        If Pre_Flight_Visitation_active = -1 Then Pre_Flight_Visitation.Dispose() : Pre_Flight_Visitation_active = 0
        If Pre_Flight_Dates_active = -1 Then Pre_Flight_Event_Dates.Dispose() : Pre_Flight_Dates_active = 0
        If Pre_Flight_Dates_Min_active = -1 Then Pre_Flight_Dates_Min.Dispose() : Pre_Flight_Dates_Min_active = 0
        If Pre_Flight_Dates_Group_active = -1 Then Pre_Flight_Group_Dates.Dispose() : Pre_Flight_Dates_Group_active = 0
        If Pre_Flight_Manual_Report_Options = -1 Then Pre_Flight_Manual_Report.Dispose() : Pre_Flight_Manual_Report_Options = 0
        ' Manual_Dates_Active is cleared only here, so it is reset only when the manual report
        ' date filter window was open.
        If Pre_Flight_Manual_Report_Date_Options = -1 Then Manual_Dates_Active = 0 : Pre_Flight_Manual_Report_Date_Filter.Dispose() : Pre_Flight_Manual_Report_Date_Options = 0
        If Pre_Flight_All_information_active = -1 Then Pre_flight_All_Information.Dispose() : Pre_Flight_All_information_active = 0
        If Pre_Flight_NoteBook_active = -1 Then Pre_Flight_NoteBook.Dispose() : Pre_Flight_NoteBook_active = 0
        If Pre_Flight_Custom_Date = -1 Then Pre_Flight_NoteBook.Dispose() : Pre_Flight_NoteBook_active = 0
        If Pre_flight_Labels_Run = -1 Then Pre_flight_Labels.Dispose() : Pre_flight_Labels_Run = 0
        ' These are zeroed after the disposals above, because those tests read them first.
        Format_data_on = 0
        Format_more_on = 0
        Format_filters_on = 0
        Format_tagging_on = 0
        Format_sort_on = 0
        Format_page_on = 0
        Format_Filter_Load_Icon = 0
        Format_Filter_More_Active = 0
        format_Gender_active = 0
        Format_Alphabetical_active = 0
        Format_Age_Child_active = 0
        Format_School_year_active = 0
        Format_Sort_Active = 0
        Format_Marital_Status = 0
        Format_mapping = 0
        Name_Tag_Active = 0
        Add_preferred_Name_To_Given_Name = 0
        Sort_tagging_order = 0
        Format_family_other_surname = 0

        ' Family mode is the one default taken from a setting: Default_Report_Format 0 gives
        ' Format_Family_Mode -1 (on), and any other value gives 0.
        If Default_Report_Format = 0 Then
            Format_Family_Mode = -1
        Else
            Format_Family_Mode = 0
        End If

        Text_Format_Surname = 0
        Text_Format_Given = 0
        Text_Format_Title = 0
        Text_Format_Residential = 0
        Text_Format_Res_Suburb = 0
        Text_Format_Res_State_Country = 0
        Text_Format_Postal = 0
        Text_Format_Pos_Suburb = 0
        Text_Format_Pos_State_Country = 0
        Hidden_bussiness_phone = 0
        Hidden_personal_phone = 0
        Hidden_family_mobile = 0
        hidden_family_phone = 0
        Hidden_bussiness_fax = 0
        Hidden_Family_Fax = 0
        Hidden_Bussiness_email = 0
        Hidden_Family_Email = 0
        Hidden_personal_email = 0
        Hidden_postal_address = 0
        Hidden_Res_address = 0
        Hidden_occupation = 0
        Hidden_Other_surname = 0
        Hidden_middle = 0
        Hidden_Birth = 0
        Hidden_Title = 0
        Hidden_Prefer_Given = 0
        Email_Mode = 0
        Sms_Mode = 0
        Format_Window_Mode = 0
        Format_include_Title = 0
        Add_Space_String = ""
        ' Unlike the flags above, keep-together is reset to on (-1), and the spacing string to
        ' empty.
        Report_Keep_together = -1
        ' With Throw_Exceptions 0, an error from disposing the two Report_Names forms is skipped.
        ' With any other value the error goes to the caller, and the settings load below does not
        ' run.
        If Throw_Exceptions = 0 Then On Error Resume Next
        Report_Names.Access_Form_Page.Dispose()
        Report_Names.Access_Form_Sort.Dispose()
        ' This runs last so that any setting it loads wins over the defaults written above. It is
        ' skipped when End_program_sub_once is not 0.
        If End_program_sub_once = 0 Then load_format_settings()

    End Sub

    Public Sub clear_all()
        On Error Resume Next
        ' When Throw_Exceptions is -1, nothing is cleared. Otherwise each statement runs under
        ' Resume Next. An error raised inside a called procedure that has no active handler of its
        ' own ends that call, and execution resumes at the next statement here.
        If Throw_Exceptions = -1 Then Exit Sub

        portrait_blank_active = 0
        portrait_last_file_loaded = ""
        Dispose_Format_Windows()
        Reset_Portrait_Image_Holder()
        Format_Progress_Run = 0
        Format_Failed = 0
        Format_Filter_Tagging_Active = 0
        Format_Filter_More_Active = 0
        Format_Filter_data_Active = 0
        Format_Enable_Family_Position = 0
        ' Columns are cleared and then Reset is called, so the table is left with no rows, columns
        ' or constraints before it is next filled.
        Master_Table.Columns.Clear()
        Master_Table.Reset()
        Email_Sms_Master_Table.Clear()
        Email_Sms_Master_Table.Reset()
        TX_Text_Control_Paragraph_Change = 0
        Global_listbox.Items.Clear()
        Global2_listbox.Items.Clear()
        Global_Checklist.Items.Clear()
        Global_Checklist2.Items.Clear()
        Global_Email_Hidden_Checkbox.Checked = False
        Global_Email_Surname_Checkbox.Checked = False
        Global_Sms_Hidden_Checkbox.Checked = False
        Global_Sms_Surname_Checkbox.Checked = False

        ' Both grids are fully unbound: their columns, bindings, DataSource and DataMember are all
        ' cleared, so the next data source they get starts with no leftover columns.
        Datagridview_Global.Columns.Clear()
        Datagridview_Global.DataBindings.Clear()
        Datagridview_Global.DataSource = Nothing
        Datagridview_Global.DataMember = Nothing
        Tracking_Datagridview_Global.Columns.Clear()
        Tracking_Datagridview_Global.DataBindings.Clear()
        Tracking_Datagridview_Global.DataSource = Nothing
        Tracking_Datagridview_Global.DataMember = Nothing
        ' Elements 0 through 49 are set to 0. If the array holds fewer than 50 elements the call
        ' fails, and Resume Next skips it.
        Array.Clear(MaxRowME_Specific, 0, 50)
        Global_Table.Columns.Clear()
        Global_Table.Reset()

        ' The Pass string variables are set to empty and the numbered pass variables to 0, so no
        ' value carries over into the next run.
        PassA = ""
        PassB = ""
        PassC = ""
        PassD = ""
        PassE = ""
        PassF = ""
        PassG = ""
        PassH = ""
        PassI = ""
        Passj = ""
        PassK = ""
        pass1 = 0
        pass2 = 0
        pass3 = 0
        pass4 = 0
        pass5 = 0
        pass6 = 0
        pass7 = 0
        pass8 = 0
        pass9 = 0
        pass10 = 0
        pass11 = 0
        pass12 = 0
        pass13 = 0
        pass14 = 0
        pass15 = 0
        pass16 = 0
        pass17 = 0
        pass18 = 0
        pass19 = 0
        pass20 = 0
        pass21 = 0
        pass22 = 0
        pass23 = 0
        pass24 = 0
        pass25 = 0
        pass26 = 0
        pass27 = 0
        pass28 = 0
        pass29 = 0
        pass30 = 0
        pass31 = 0
        pass32 = 0
        pass33 = 0
        pass34 = 0
        pass35 = 0
        pass36 = 0
        pass_1 = 0
        pass_2 = 0
        pass_3 = 0
        pass_4 = 0
        pass_5 = 0
        pass_6 = 0
        Report_Preview_Activated = 0
        suppress_security_message = 0
        Report_title = ""
        Selected_report_To_run = 0
        Basic_Report_Viewer = 0
crash:
    End Sub


    Public Sub Reset_DataSets()
        On Error Resume Next
Exit Sub
        UniqueAdapterE.Dispose()
        NEWdataAdapterE.Dispose()
        NEWdataAdapterE2.Dispose()
        dataAdapterV.Dispose()
        dataAdapterV2.Dispose()
        dataAdapterV3.Dispose()
        dataAdapterV4.Dispose()
        dataAdapterE.Dispose()
        dataAdapterE2.Dispose()
        dataAdapterE3.Dispose()
        dataAdapterE4.Dispose()
        dataAdapterE_NW.Dispose()
        dataAdapterE_NW2.Dispose()
        dataAdapter0.Dispose()
        dataAdapter1.Dispose()
        dataAdapter2.Dispose()
        dataAdapter3.Dispose()
        dataAdapter4.Dispose()
        dataAdapter5.Dispose()
        dataAdapter6.Dispose()
        dataAdapter7.Dispose()
        dataAdapter8.Dispose()
        dataAdapter9.Dispose()
        dataAdapter10.Dispose()
        dataAdapter11.Dispose()
        dataAdapter12.Dispose()
        dataAdapter13.Dispose()
        dataAdapter14.Dispose()
        dataAdapter15.Dispose()
        dataAdapter16.Dispose()
        dataAdapter17.Dispose()
        dataAdapter18.Dispose()
        dataAdapter19.Dispose()
        dataAdapter_Global.Dispose()
        Dtset_Global.Reset()
        Dtset_S_E4.Reset()
        Dtset_S_E3.Reset()
        Dtset_S_E2.Reset()
        Dtset_S_E.Reset()
        Dtset_S_V.Reset()
        Dtset_S_V2.Reset()
        Dtset_S_V3.Reset()
        Family_Load_Dataset.Reset()
        Dtset_S_E_NW2.Reset()
        Dtset_S_E_NW.Reset()
        NEW_Dtset_S_E.Reset()
        NEW_Dtset_S_E2.Reset()
        DtsetME0.Reset()
        DtsetME1.Reset()
        DtsetME2.Reset()
        DtsetME3.Reset()
        DtsetME4.Reset()
        DtsetME5.Reset()
        DtsetME6.Reset()
        DtsetME7.Reset()
        DtsetME8.Reset()
        DtsetME9.Reset()
        DtsetME10.Reset()
        DtsetME11.Reset()
        DtsetME12.Reset()
        DtsetME13.Reset()
        DtsetME14.Reset()
        DtsetME15.Reset()
        DtsetME16.Reset()
        DtsetME17.Reset()
        DtsetME18.Reset()
        DtsetME19.Reset()
        Dtset_Unique.Reset()
        DtsetMV0.Reset()
        DtsetMVComplex.Reset()
        Dtset_S_E4.Dispose()
        Dtset_S_E3.Dispose()
        Dtset_S_E2.Dispose()
        Dtset_S_E.Dispose()
        Dtset_S_V.Dispose()
        Dtset_S_V2.Dispose()
        Family_Load_Dataset.Dispose()
        Dtset_S_E_NW2.Dispose()
        Dtset_S_E_NW.Dispose()
        Dtset_Global.Dispose()
        NEW_Dtset_S_E.Dispose()
        NEW_Dtset_S_E2.Dispose()
        DtsetME0.Dispose()
        DtsetME1.Dispose()
        DtsetME2.Dispose()
        DtsetME3.Dispose()
        DtsetME4.Dispose()
        DtsetME5.Dispose()
        DtsetME6.Dispose()
        DtsetME7.Dispose()
        DtsetME8.Dispose()
        DtsetME9.Dispose()
        DtsetME10.Dispose()
        DtsetME11.Dispose()
        DtsetME12.Dispose()
        DtsetME13.Dispose()
        DtsetME14.Dispose()
        DtsetME15.Dispose()
        DtsetME16.Dispose()
        DtsetME17.Dispose()
        DtsetME18.Dispose()
        DtsetME19.Dispose()
        DtsetMV0.Dispose()
        DtsetMVComplex.Dispose()
        Dtset_Unique.Dispose()
        Data_View.Dispose()
    End Sub


End Module
