-- SOLTEREL_Family.Pas: schema of the family database, worked out from the tables and saved queries (qry_..., as views)
-- that the SQL strings of 002/003 name and the columns their callers read. Plain SQLite DDL run through the Jet stand-in.
-- Every table has the autonumber key Dummy_Key that the command builder and the callers use; Number and Yes/No
-- columns default to 0, as Access gives them. Where callers spell a column two ways, each spelling is a column of
-- its own (the fullest use); a note above a table names any such pair within it. Each view carries the Dummy_Key
-- of its first table, so that the command builder can edit, add and delete rows of a one-table view.

CREATE TABLE [tbl_address] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [surname_id] LONG DEFAULT 0,
    [audio_note] TEXT,
    [Family_email] TEXT,
    [family_email_description] TEXT,
    [Family_email_hidden] LONG DEFAULT 0,
    [family_fax] TEXT,
    [family_fax_hidden] LONG DEFAULT 0,
    [family_Mobile] TEXT,
    [family_mobile_hidden] LONG DEFAULT 0,
    [phone] TEXT,
    [phone_hidden] LONG DEFAULT 0,
    [post_country] TEXT,
    [post_hidden] LONG DEFAULT 0,
    [post_state] TEXT,
    [post_street] TEXT,
    [post_street2] TEXT,
    [res_country] TEXT,
    [Res_hidden] LONG DEFAULT 0,
    [res_map] TEXT,
    [res_ref] TEXT,
    [res_state] TEXT,
    [res_street] TEXT,
    [res_street2] TEXT,
    [transfer_exists] LONG DEFAULT 0
);

CREATE TABLE [tbl_alert_venue] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Person_id] LONG DEFAULT 0,
    [Surname_id] LONG DEFAULT 0,
    [Venue_Project_Id] LONG DEFAULT 0,
    [Birthdate] DATETIME,
    [Name] TEXT,
    [surname] TEXT
);

CREATE TABLE [tbl_alerts_asset] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Category_id] LONG DEFAULT 0,
    [Alert_Days] LONG DEFAULT 0,
    [category] TEXT
);

CREATE TABLE [tbl_alerts_birthday] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Active] YESNO DEFAULT 0,
    [days] LONG DEFAULT 0,
    [Fam_Active] LONG DEFAULT 0,
    [Fam_Archive] LONG DEFAULT 0,
    [Fam_Privacy] LONG DEFAULT 0,
    [Fam_Prospect] LONG DEFAULT 0,
    [In_Active] LONG DEFAULT 0,
    [In_Archive] LONG DEFAULT 0,
    [In_Contacts] LONG DEFAULT 0,
    [In_Deceased] LONG DEFAULT 0,
    [In_Privacy] LONG DEFAULT 0,
    [In_Prospect] LONG DEFAULT 0,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_alerts_careplus] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Compliance_id] LONG DEFAULT 0,
    [Events_Id] LONG DEFAULT 0,
    [Alert_Days] LONG DEFAULT 0,
    [Display_Alert] TEXT
);

CREATE TABLE [tbl_alerts_family_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Family_date_id] LONG DEFAULT 0,
    [days] LONG DEFAULT 0,
    [Fam_Active] LONG DEFAULT 0,
    [Fam_Archive] LONG DEFAULT 0,
    [Fam_Privacy] LONG DEFAULT 0,
    [Fam_Prospect] LONG DEFAULT 0,
    [In_Active] LONG DEFAULT 0,
    [In_Archive] LONG DEFAULT 0,
    [In_Contacts] LONG DEFAULT 0,
    [In_Deceased] LONG DEFAULT 0,
    [In_Privacy] LONG DEFAULT 0,
    [In_Prospect] LONG DEFAULT 0,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_alerts_in_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [in_date_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [days] LONG DEFAULT 0,
    [Fam_Active] LONG DEFAULT 0,
    [Fam_Archive] LONG DEFAULT 0,
    [Fam_Privacy] LONG DEFAULT 0,
    [Fam_Prospect] LONG DEFAULT 0,
    [In_Active] LONG DEFAULT 0,
    [In_Archive] LONG DEFAULT 0,
    [In_Contacts] LONG DEFAULT 0,
    [in_date_tagged] YESNO DEFAULT 0,
    [In_Deceased] LONG DEFAULT 0,
    [In_Privacy] LONG DEFAULT 0,
    [In_Prospect] LONG DEFAULT 0,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_asset] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Asset_Id] LONG DEFAULT 0,
    [Category_id] LONG DEFAULT 0,
    [Location_id] LONG DEFAULT 0,
    [Status_id] LONG DEFAULT 0,
    [Acquisition] TEXT,
    [added] DATETIME,
    [Asset] TEXT,
    [Asset_Tag] TEXT,
    [Asset_Value] CURRENCY DEFAULT 0,
    [compliance] DATETIME,
    [Notes] MEMO,
    [Quanity] LONG DEFAULT 0,
    [Serial] TEXT,
    [Time_Stamp] DATETIME,
    [Used_BY] TEXT,
    [Warranty] TEXT
);

CREATE TABLE [tbl_asset_category_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Asset_Category_Id] LONG DEFAULT 0,
    [Category_id] LONG DEFAULT 0,
    [Asset] TEXT,
    [Asset_Category] TEXT,
    [Asset_Tag] TEXT,
    [Asset_Value] CURRENCY DEFAULT 0,
    [Category] TEXT,
    [compliance] TEXT,
    [Serial] TEXT,
    [Used_by] TEXT,
    [position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_asset_compliance] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [asset_id] LONG DEFAULT 0,
    [Category_id] LONG DEFAULT 0,
    [Compliance] DATETIME
);

CREATE TABLE [tbl_asset_location_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Asset_Location_Id] LONG DEFAULT 0,
    [Location_id] LONG DEFAULT 0,
    [Asset] TEXT,
    [Asset_Location] TEXT,
    [Asset_Tag] TEXT,
    [Asset_Value] CURRENCY DEFAULT 0,
    [compliance] TEXT,
    [Location] TEXT,
    [Position1] LONG DEFAULT 0,
    [Serial] TEXT,
    [Used_by] TEXT
);

CREATE TABLE [tbl_asset_locked_area] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [locked_area] TEXT
);

CREATE TABLE [tbl_asset_status_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Asset_Status_Id] LONG DEFAULT 0,
    [Status_id] LONG DEFAULT 0,
    [Asset] TEXT,
    [Asset_Status] TEXT,
    [Asset_Tag] TEXT,
    [Asset_Value] CURRENCY DEFAULT 0,
    [compliance] TEXT,
    [Serial] TEXT,
    [Status] TEXT,
    [Used_by] TEXT,
    [position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_asset_stock] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Asset_ID] LONG DEFAULT 0,
    [stock_Date_id] LONG DEFAULT 0,
    [stock_record] LONG DEFAULT 0
);

CREATE TABLE [tbl_asset_stock_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [stock_date_Id] LONG DEFAULT 0,
    [Stock_Date] DATETIME
);

CREATE TABLE [tbl_audio_note] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Description] TEXT,
    [File_Name] TEXT
);

CREATE TABLE [tbl_backup_archive] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [backup_date] DATETIME,
    [backup_where] TEXT
);

CREATE TABLE [tbl_careplus_application_details] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Application_id] LONG DEFAULT 0,
    [approval] TEXT,
    [approved_by] TEXT,
    [Notes] TEXT
);

CREATE TABLE [tbl_careplus_application_records] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Application_id] LONG DEFAULT 0,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [Application_date] DATETIME
);

CREATE TABLE [tbl_careplus_audit_incident] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [audit_id] LONG DEFAULT 0,
    [compliance_id] LONG DEFAULT 0,
    [incident_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [date1] DATETIME,
    [Incident_date] DATETIME,
    [user_name] TEXT
);

CREATE TABLE [tbl_careplus_audit_review] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [audit_id] LONG DEFAULT 0,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [review_id] LONG DEFAULT 0,
    [date1] DATETIME,
    [user_name] TEXT
);

CREATE TABLE [tbl_careplus_audit_risk] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [audit_id] LONG DEFAULT 0,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [risk_id] LONG DEFAULT 0,
    [date1] DATETIME,
    [user_name] TEXT
);

CREATE TABLE [tbl_careplus_audit_status] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [audit_id] LONG DEFAULT 0,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [Status_id] LONG DEFAULT 0,
    [date1] DATETIME,
    [user_name] TEXT
);

CREATE TABLE [tbl_careplus_comment] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [comment_id] LONG DEFAULT 0,
    [compliance_id] LONG DEFAULT 0,
    [comment] MEMO,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_careplus_compliance] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [compliance] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_careplus_event] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [event_id] LONG DEFAULT 0,
    [event] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_careplus_export_template] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE [tbl_careplus_flat_template] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE [tbl_careplus_incident] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [Incident_Id] LONG DEFAULT 0,
    [Incident] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_careplus_incident_details] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Conclusion] TEXT,
    [incident_id_in] LONG DEFAULT 0,
    [incident_reported] TEXT,
    [incident_status] LONG DEFAULT 0,
    [incident_time] TEXT,
    [Investigated_by] TEXT,
    [People_involved] TEXT,
    [recorded_by] TEXT,
    [Recorded_date] TEXT,
    [Recorded_time] TEXT
);

CREATE TABLE [tbl_careplus_incident_records] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [Incident_date] DATETIME,
    [incident_id_in] LONG DEFAULT 0
);

CREATE TABLE [tbl_careplus_locked] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [CarePlus_locked] LONG DEFAULT 0,
    [compliance] TEXT
);

CREATE TABLE [tbl_careplus_procedure] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [procedure_id] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [procedure1] TEXT
);

CREATE TABLE [tbl_careplus_referee_details] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [referee_id] LONG DEFAULT 0,
    [Address] TEXT,
    [given_name] TEXT,
    [Notes] TEXT,
    [phone] TEXT,
    [surname] TEXT
);

CREATE TABLE [tbl_careplus_referee_records] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [referee_id] LONG DEFAULT 0,
    [referee_date] DATETIME
);

CREATE TABLE [tbl_careplus_reviews] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [reviews_id] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [reviews] TEXT
);

CREATE TABLE [tbl_careplus_risk] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [Risk_id] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [Risk] TEXT
);

CREATE TABLE [tbl_careplus_security] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Application] LONG DEFAULT 0,
    [audit_remove] LONG DEFAULT 0,
    [authority] LONG DEFAULT 0,
    [available1] LONG DEFAULT 0,
    [available2] LONG DEFAULT 0,
    [available3] LONG DEFAULT 0,
    [available4] LONG DEFAULT 0,
    [available5] LONG DEFAULT 0,
    [available6] LONG DEFAULT 0,
    [document] LONG DEFAULT 0,
    [remove] LONG DEFAULT 0,
    [schedule] LONG DEFAULT 0,
    [user_name] TEXT,
    [user_password] TEXT
);

CREATE TABLE [tbl_careplus_security_archive] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [security_id] LONG DEFAULT 0,
    [entered] DATETIME,
    [Exit] DATETIME,
    [user_name] TEXT
);

CREATE TABLE [tbl_careplus_startup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [review_choice] TEXT,
    [risk_choice] TEXT,
    [startup_option] TEXT,
    [status_choice] TEXT
);

CREATE TABLE [tbl_careplus_status] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [status_id] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [status] TEXT
);

CREATE TABLE [tbl_careplus_store_active_people] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_careplus_store_comment] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [comment_id] LONG DEFAULT 0,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [description] MEMO
);

CREATE TABLE [tbl_careplus_store_document] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [Document_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [added_by] TEXT,
    [added_time] DATETIME,
    [file_name] TEXT,
    [file_title] TEXT
);

CREATE TABLE [tbl_careplus_store_event] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [event_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [event_date] DATETIME
);

CREATE TABLE [tbl_careplus_store_notes] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [Notes] TEXT
);

CREATE TABLE [tbl_careplus_store_procedure] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [procedure_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_careplus_store_reviews] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [reviews_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_careplus_store_risk] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [risk_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_careplus_store_status] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [compliance_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [status_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_careplus_template] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE [tbl_cloud_family_area] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Surname_ID] LONG DEFAULT 0,
    [Location] LONG DEFAULT 0,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_cloud_individual_area] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Person_ID] LONG DEFAULT 0,
    [Location] LONG DEFAULT 0,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_cloud_test] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Cloud_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_cloud_update] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Update_ID] LONG DEFAULT 0,
    [Mac_Address] TEXT
);

CREATE TABLE [tbl_country] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [country] TEXT
);

CREATE TABLE [tbl_custom_letter_lock] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [person_id] LONG DEFAULT 0,
    [Surname_id] LONG DEFAULT 0,
    [decease] YESNO DEFAULT 0,
    [Letter] MEMO,
    [Name] TEXT,
    [position1] LONG DEFAULT 0,
    [Surname] TEXT
);

CREATE TABLE [tbl_custom_report_lock] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [report] TEXT
);

CREATE TABLE [tbl_email_history] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [email_history_id] LONG DEFAULT 0,
    [history_id] LONG DEFAULT 0,
    [print_history_id] LONG DEFAULT 0,
    [Record] TEXT
);

CREATE TABLE [tbl_email_memory] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [person_id] LONG DEFAULT 0,
    [user_id] LONG DEFAULT 0,
    [business_email] TEXT,
    [family_email] TEXT,
    [personal_email] TEXT
);

CREATE TABLE [tbl_embedding_memory] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [user_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_events] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Surname_ID] LONG DEFAULT 0,
    [e_position] LONG DEFAULT 0,
    [event] TEXT,
    [event_date] DATETIME
);

CREATE TABLE [tbl_explore_titles] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Titles] TEXT
);

CREATE TABLE [tbl_family_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [fam_date_id] LONG DEFAULT 0,
    [family_date_ID] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [Surname_ID] LONG DEFAULT 0,
    [Date_Description] MEMO,
    [Family_date] DATETIME,
    [Family_Date_tagged] LONG DEFAULT 0,
    [flexi_tagged] YESNO DEFAULT 0,
    [in_date] DATETIME,
    [in_date_tagged] YESNO DEFAULT 0,
    [ministry_type] TEXT
);

CREATE TABLE [tbl_family_date_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Family_Date_Id] LONG DEFAULT 0,
    [Family_Date] DATETIME,
    [fam_date_id] LONG DEFAULT 0,
    [Date_Description] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_family_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [family_group_ID] LONG DEFAULT 0,
    [Surname_ID] LONG DEFAULT 0,
    [f_position] LONG DEFAULT 0,
    [Group1] TEXT
);

CREATE TABLE [tbl_family_group_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Family_Group_Id] LONG DEFAULT 0,
    [Family_Group] TEXT,
    [Group1] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_file_memo] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [surname_id] LONG DEFAULT 0,
    [memo_opening] LONG DEFAULT 0,
    [memo_record] TEXT
);

CREATE TABLE [tbl_finance_data] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [finance_date_id] LONG DEFAULT 0,
    [finance_project_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [Data] MEMO
);

CREATE TABLE [tbl_finance_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Finance_date_id] LONG DEFAULT 0,
    [Finance_project_id] LONG DEFAULT 0,
    [finance_date] DATETIME,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_finance_locked] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [finance_project_id] LONG DEFAULT 0,
    [finance_locked] LONG DEFAULT 0,
    [finance_project] TEXT
);

CREATE TABLE [tbl_finance_memo] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Finance_date_id] LONG DEFAULT 0,
    [Finance_project_id] LONG DEFAULT 0,
    [finance_date] DATETIME,
    [Notes] MEMO
);

CREATE TABLE [tbl_finance_project] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [finance_project_id] LONG DEFAULT 0,
    [finance_project] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_flexi] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [flexi_id] LONG DEFAULT 0,
    [Person_ID] LONG DEFAULT 0,
    [flexi] TEXT,
    [Flexi_Field] TEXT,
    [Flexi_tagged] LONG DEFAULT 0
);

CREATE TABLE [tbl_flexi_description] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Flexi_ID] LONG DEFAULT 0,
    [Flexi_Description] MEMO,
    [position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_flexi_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Flexi_Id] LONG DEFAULT 0,
    [Flexi] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_format_default] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Format_After_Alphabetical] LONG DEFAULT 0,
    [Format_After_record] LONG DEFAULT 0,
    [Format_Alph] LONG DEFAULT 0,
    [Format_Alph_Font] TEXT,
    [Format_Alpha_Bold] LONG DEFAULT 0,
    [Format_alpha_Colour] TEXT,
    [Format_Alpha_font_size] LONG DEFAULT 0,
    [Format_Alpha_Italic] LONG DEFAULT 0,
    [format_alpha_position] LONG DEFAULT 0,
    [Format_Alpha_Underline] LONG DEFAULT 0,
    [Format_force_break] LONG DEFAULT 0,
    [Format_Hide_Header] LONG DEFAULT 0,
    [Format_Hide_report_name] LONG DEFAULT 0,
    [Format_New_Name] TEXT,
    [Format_Object_bold] LONG DEFAULT 0,
    [Format_Object_Colour] TEXT,
    [Format_Object_font] TEXT,
    [Format_Object_font_size] LONG DEFAULT 0,
    [Format_object_Italic] LONG DEFAULT 0,
    [Format_Object_Size] LONG DEFAULT 0,
    [Format_Object_undeline] LONG DEFAULT 0,
    [Format_page_Break] LONG DEFAULT 0,
    [Format_page_Footer] LONG DEFAULT 0,
    [Format_Replace_Name_With] LONG DEFAULT 0,
    [Format_suppress_page_numbers] LONG DEFAULT 0,
    [Format_Title] LONG DEFAULT 0,
    [If_Portrait_Dont_exist] LONG DEFAULT 0,
    [include_vision_footer] LONG DEFAULT 0,
    [Include_vision_reports] LONG DEFAULT 0,
    [Portrait_1_active] LONG DEFAULT 0,
    [Portrait_1_position] LONG DEFAULT 0,
    [Portrait_2_active] LONG DEFAULT 0,
    [Portrait_2_position] LONG DEFAULT 0,
    [Portrait_3_active] LONG DEFAULT 0,
    [Portrait_3_position] LONG DEFAULT 0,
    [Silouetter] LONG DEFAULT 0,
    [title_church] LONG DEFAULT 0,
    [title_conditions] LONG DEFAULT 0,
    [title_data] LONG DEFAULT 0,
    [title_date] LONG DEFAULT 0,
    [title_filters] LONG DEFAULT 0,
    [title_logo] LONG DEFAULT 0,
    [Title_Logo_file] TEXT,
    [title_logo_size] LONG DEFAULT 0,
    [title_more] LONG DEFAULT 0,
    [title_tag] LONG DEFAULT 0,
    [title_title] TEXT,
    [vision] TEXT,
    [vision_alignment] LONG DEFAULT 0,
    [vision_bold] LONG DEFAULT 0,
    [vision_colour] TEXT,
    [vision_font] TEXT,
    [vision_font_size] LONG DEFAULT 0,
    [vision_italic] LONG DEFAULT 0,
    [vision_line] LONG DEFAULT 0,
    [vision_thick_line] LONG DEFAULT 0,
    [vision_underline] LONG DEFAULT 0,
    [Watermark_All_pages] LONG DEFAULT 0,
    [Watermark_current_file] TEXT,
    [Watermark_make_transparent] LONG DEFAULT 0,
    [Watermark_mode] LONG DEFAULT 0,
    [Watermark_pageorder] LONG DEFAULT 0,
    [Watermark_Position] LONG DEFAULT 0,
    [Watermark_sizemode] LONG DEFAULT 0
);

CREATE TABLE [tbl_fusion_data] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Record_ID] LONG DEFAULT 0,
    [d_item] TEXT,
    [Typ] LONG DEFAULT 0
);

CREATE TABLE [tbl_fusion_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Fusion_id] LONG DEFAULT 0,
    [Fusion_Group] TEXT
);

CREATE TABLE [tbl_fusion_more_filters] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Record_ID] LONG DEFAULT 0,
    [complex_filtering] LONG DEFAULT 0,
    [Fm_Active] YESNO DEFAULT 0,
    [FM_Archived] YESNO DEFAULT 0,
    [FM_Privacy] YESNO DEFAULT 0,
    [FM_Prospect] YESNO DEFAULT 0,
    [In_Active] YESNO DEFAULT 0,
    [In_Archived] YESNO DEFAULT 0,
    [In_Contacts] TEXT,
    [In_deceased] YESNO DEFAULT 0,
    [In_Privacy] YESNO DEFAULT 0,
    [In_Prospect] YESNO DEFAULT 0,
    [Marital_Adult_Age] LONG DEFAULT 0,
    [Marital_Option] LONG DEFAULT 0,
    [Matital_Filter] TEXT,
    [More_Add_distance] LONG DEFAULT 0,
    [More_adult_child] LONG DEFAULT 0,
    [More_Age] TEXT,
    [More_alpha_lower] TEXT,
    [More_alpha_upper] TEXT,
    [More_family_position] LONG DEFAULT 0,
    [More_find_distance_km_from] TEXT,
    [More_Find_distance_km_to] TEXT,
    [More_Find_distance_Map] TEXT,
    [More_Find_distance_Ref] TEXT,
    [More_find_map] TEXT,
    [More_find_map_co1] TEXT,
    [More_Find_map_co2] TEXT,
    [More_find_on_distance] LONG DEFAULT 0,
    [More_Find_on_map] LONG DEFAULT 0,
    [More_Gender] LONG DEFAULT 0,
    [More_Mapping] LONG DEFAULT 0,
    [More_school_enabled] YESNO DEFAULT 0,
    [More_school_lower] TEXT,
    [More_school_upper] TEXT
);

CREATE TABLE [tbl_fusion_records] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Filter_id] LONG DEFAULT 0,
    [Record_ID] LONG DEFAULT 0,
    [Filter_box] LONG DEFAULT 0,
    [Filter_pos] LONG DEFAULT 0,
    [Tag_description] MEMO,
    [Tag_option] LONG DEFAULT 0
);

CREATE TABLE [tbl_fusion_sort_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Sort_id] LONG DEFAULT 0,
    [Date_Age_From] TEXT,
    [Date_Age_to] TEXT,
    [Date_Date_From] DATETIME,
    [Date_Date_To] DATETIME,
    [Date_Search] LONG DEFAULT 0,
    [Enable_sort] LONG DEFAULT 0,
    [Family_Add_in_Surname] TEXT,
    [Family_Format] TEXT,
    [Family_show_Hidden] YESNO DEFAULT 0,
    [In_Use_Family_surname] TEXT,
    [In_Use_In_surname_hidden] YESNO DEFAULT 0,
    [Month_list] LONG DEFAULT 0,
    [Order_date] LONG DEFAULT 0,
    [Search_Criteria] LONG DEFAULT 0,
    [Sort_list] LONG DEFAULT 0,
    [Sort_Name] TEXT
);

CREATE TABLE [tbl_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Group_ID] LONG DEFAULT 0,
    [Person_ID] LONG DEFAULT 0,
    [surname_id] LONG DEFAULT 0,
    [g_position] LONG DEFAULT 0,
    [Group1] TEXT,
    [position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_group_details] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Group_Id] LONG DEFAULT 0,
    [Address] TEXT,
    [assistant_leader] TEXT,
    [assistant_leader_phone] TEXT,
    [Comments] TEXT,
    [Day1] TEXT,
    [Frequency] TEXT,
    [host] TEXT,
    [host_phone] TEXT,
    [leader] TEXT,
    [leader_phone] TEXT,
    [Time1] TEXT
);

CREATE TABLE [tbl_group_history] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [group_id] LONG DEFAULT 0,
    [history_id] LONG DEFAULT 0,
    [Person_id] LONG DEFAULT 0,
    [completed] LONG DEFAULT 0,
    [date_in] DATETIME,
    [date_out] DATETIME
);

CREATE TABLE [tbl_group_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Group_Id] LONG DEFAULT 0,
    [group1] TEXT,
    [not_active] YESNO DEFAULT 0,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_allegie] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_asset] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_asset_category_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_asset_location_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_asset_status_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_asset_stocktake_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_application] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_audit_incident] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_audit_review] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_audit_risk] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_audit_status] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_comment] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_compliance] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_document] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_event] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_incident] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_procedure] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_referee] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_reviews] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_risk] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_security] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_status] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_careplus_template] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_email_history] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_email_history_record] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_family_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_family_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_finance_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_finance_project] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_flexi] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_fusion] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_history] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_individual_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_library_asset] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_library_catagory] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_library_history] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_library_name] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_library_resource] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_list] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_master_duty] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_ministry] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_occupation] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_origin] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_person] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_print_history] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_registry_comittment_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_registry_commitment_record] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_registry_director_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_registry_funeral_record] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_registry_interment_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_registry_location_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_registry_marriage_record] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_registry_officiating_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_registry_sponsor_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_relationship] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_relationship_people] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_roll_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_roll_project] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_roster_dates] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_roster_duty] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_roster_duty_people] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_roster_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_roster_memory] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_roster_preflight] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_roster_project] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_roster_teams] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_security] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_sign_adult] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_sign_class] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_sign_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_sign_department] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_sign_student] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_sign_teacher] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_sms_history] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_sort_fusion] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_status] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_suburb] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_surname] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_title] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_user_id] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_venue_administrator] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_venue_booking] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_venue_event] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_venue_project] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_venue_room] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_visitation_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_weekly_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_weekly_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_weekly_project] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_individual_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [in_date_id] LONG DEFAULT 0,
    [Person_ID] LONG DEFAULT 0,
    [Date_Description] MEMO,
    [In_Date] DATETIME,
    [In_Date_Tagged] LONG DEFAULT 0
);

CREATE TABLE [tbl_individual_date_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Individual_Date_Id] LONG DEFAULT 0,
    [Individual_Date] DATETIME,
    [in_date_id] LONG DEFAULT 0,
    [Date_Description] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_last_portrait] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Surname_id] LONG DEFAULT 0,
    [Last_Portrait] TEXT
);

CREATE TABLE [tbl_library_asset] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Asset_id] LONG DEFAULT 0,
    [Library_id] LONG DEFAULT 0,
    [resource_id] LONG DEFAULT 0,
    [Author] TEXT,
    [Bar_Code_print] LONG DEFAULT 0,
    [Borrowed_Amount] CURRENCY DEFAULT 0,
    [Comment] TEXT,
    [Date1] DATETIME,
    [edition] LONG DEFAULT 0,
    [ISBN] TEXT,
    [loan_days] TEXT,
    [Status] LONG DEFAULT 0,
    [Title] TEXT
);

CREATE TABLE [tbl_library_asset_catagory] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [asset_id] LONG DEFAULT 0,
    [catagory_id] LONG DEFAULT 0,
    [Library_id] LONG DEFAULT 0,
    [resource_id] LONG DEFAULT 0,
    [Author] TEXT,
    [borrowed_amount] CURRENCY DEFAULT 0,
    [catagory] TEXT,
    [Comment] MEMO,
    [Date1] DATETIME,
    [edition] TEXT,
    [ISBN] TEXT,
    [Loan_days] LONG DEFAULT 0,
    [status] TEXT,
    [title] TEXT
);

CREATE TABLE [tbl_library_catagory] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [catagory_id] LONG DEFAULT 0,
    [library_id] LONG DEFAULT 0,
    [catagory] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_library_duplicate] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [asset_id] LONG DEFAULT 0,
    [duplicate_asset_id] LONG DEFAULT 0,
    [catagory] TEXT,
    [Loan_date] DATETIME,
    [loan_days] LONG DEFAULT 0,
    [name] TEXT,
    [surname] TEXT
);

CREATE TABLE [tbl_library_history] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [asset_id] LONG DEFAULT 0,
    [history_id] LONG DEFAULT 0,
    [Person_id] LONG DEFAULT 0,
    [Loan_Date] DATETIME,
    [Loan_Return] DATETIME
);

CREATE TABLE [tbl_library_loan] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [asset_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [Loan_Date] DATETIME,
    [loan_days] LONG DEFAULT 0
);

CREATE TABLE [tbl_library_locked] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [library_id] LONG DEFAULT 0,
    [library_locked] LONG DEFAULT 0,
    [library_name] TEXT
);

CREATE TABLE [tbl_library_name] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [library_ID] LONG DEFAULT 0,
    [borrow_amount] CURRENCY DEFAULT 0,
    [library_name] TEXT,
    [Position1] LONG DEFAULT 0,
    [borrowing_period] LONG DEFAULT 0
);

CREATE TABLE [tbl_library_on_hold] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [asset_id] LONG DEFAULT 0,
    [Person_id] LONG DEFAULT 0,
    [surname_id] LONG DEFAULT 0,
    [email_sent] DATETIME,
    [name] TEXT,
    [on_hold_date] DATETIME,
    [phone_call] DATETIME,
    [sms_sent] DATETIME,
    [surname] TEXT
);

CREATE TABLE [tbl_library_resource] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [library_id] LONG DEFAULT 0,
    [resource_id] LONG DEFAULT 0,
    [borrowing_period] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [resource] TEXT
);

CREATE TABLE [tbl_list_groups] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [List_id] LONG DEFAULT 0,
    [Person_ID] LONG DEFAULT 0,
    [surname_id] LONG DEFAULT 0,
    [forced_list] LONG DEFAULT 0,
    [forced_person] LONG DEFAULT 0,
    [surname] TEXT
);

CREATE TABLE [tbl_list_name] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [list_id] LONG DEFAULT 0,
    [list_hidden] LONG DEFAULT 0,
    [list_name] TEXT,
    [list_order] TEXT,
    [list_order_active] TEXT,
    [list_other_surname] LONG DEFAULT 0,
    [list_Send] TEXT,
    [list_type] LONG DEFAULT 0
);

CREATE TABLE [tbl_locked_area] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [locked_area] LONG DEFAULT 0
);

CREATE TABLE [tbl_locked_family_files] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [surname_id] LONG DEFAULT 0,
    [primary_name] TEXT,
    [surname] TEXT
);

CREATE TABLE [tbl_locked_group_edit] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Lock_id] LONG DEFAULT 0,
    [Archive] YESNO DEFAULT 0,
    [condition] TEXT,
    [Decease] YESNO DEFAULT 0,
    [Prospect] YESNO DEFAULT 0
);

CREATE TABLE [tbl_locked_visitation_management] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [visit_locked] LONG DEFAULT 0
);

CREATE TABLE [tbl_locked_visitation_request] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [visit_locked] LONG DEFAULT 0
);

CREATE TABLE [tbl_medical] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Medical_ID] LONG DEFAULT 0,
    [Person_ID] LONG DEFAULT 0,
    [M_position] LONG DEFAULT 0,
    [Medical] TEXT,
    [Medical_Notes] MEMO
);

CREATE TABLE [tbl_medical_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Medical_Id] LONG DEFAULT 0,
    [Medical] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_ministry] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Ministry_ID] LONG DEFAULT 0,
    [Person_ID] LONG DEFAULT 0,
    [m_position] LONG DEFAULT 0,
    [ministry] TEXT,
    [Ministry_Type] LONG DEFAULT 0
);

CREATE TABLE [tbl_ministry_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Ministry_Id] LONG DEFAULT 0,
    [Ministry] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_occupation] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Occupation_id] LONG DEFAULT 0,
    [Person_ID] LONG DEFAULT 0
);

CREATE TABLE [tbl_occupation_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [occupation_id] LONG DEFAULT 0,
    [occupation] TEXT,
    [position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_other_contact] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Surname_ID] LONG DEFAULT 0,
    [contact] TEXT,
    [phone] TEXT
);

CREATE TABLE [tbl_people] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Person_ID] LONG DEFAULT 0,
    [Surname_ID] LONG DEFAULT 0,
    [Active] LONG DEFAULT 0,
    [Archive] LONG DEFAULT 0,
    [Contact] LONG DEFAULT 0,
    [Decease] LONG DEFAULT 0,
    [Marital] LONG DEFAULT 0,
    [Marital_Fixed] LONG DEFAULT 0,
    [Name] TEXT,
    [Position1] LONG DEFAULT 0,
    [preferred_name] TEXT,
    [Preferred_Name_hidden] LONG DEFAULT 0,
    [Privacy] LONG DEFAULT 0,
    [Prospect] LONG DEFAULT 0
);

CREATE TABLE [tbl_people_mirror] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [person_ID] LONG DEFAULT 0,
    [Surname_ID] LONG DEFAULT 0
);

CREATE TABLE [tbl_personal_details] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Person_ID] LONG DEFAULT 0,
    [Surname_id] LONG DEFAULT 0,
    [Birthdate] DATETIME,
    [birthdate_hidden] LONG DEFAULT 0,
    [Business_Email] TEXT,
    [business_fax] TEXT,
    [Business_Phone] TEXT,
    [Bussiness_email_hidden] LONG DEFAULT 0,
    [Bussiness_fax_hidden] LONG DEFAULT 0,
    [Bussiness_hidden] LONG DEFAULT 0,
    [Bussiness_phone_hidden] LONG DEFAULT 0,
    [Email_hidden] LONG DEFAULT 0,
    [Gender] LONG DEFAULT 0,
    [Given] TEXT,
    [middle_hidden] LONG DEFAULT 0,
    [middle_name] TEXT,
    [Mobile_hidden] LONG DEFAULT 0,
    [Mobile_Phone] TEXT,
    [other_surname] TEXT,
    [Personal_Email] TEXT,
    [School_Year] LONG DEFAULT 0,
    [Sms_birthdate_year] LONG DEFAULT 0,
    [Surname] TEXT,
    [surname_hidden] LONG DEFAULT 0,
    [Title] TEXT,
    [Title_hidden] LONG DEFAULT 0
);

CREATE TABLE [tbl_pin] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Person_id] LONG DEFAULT 0,
    [personal_pin] LONG DEFAULT 0
);

CREATE TABLE [tbl_realtionship] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE [tbl_realtionship_people] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE [tbl_registry_commitment_lock] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Commitment_id] LONG DEFAULT 0
);

-- Two names: the registry lists and setup code write and read Commitment_id/Commitment (as its sibling setup
-- tables do); Registry_Commitment_Id/Registry_Commitment stay for the callers that name those.
CREATE TABLE [tbl_registry_commitment_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Registry_Commitment_Id] LONG DEFAULT 0,
    [Registry_Commitment] TEXT,
    [Commitment_id] LONG DEFAULT 0,
    [Commitment] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_registry_commitment_table] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Commitment_Record_id] LONG DEFAULT 0,
    [Location_id] LONG DEFAULT 0,
    [Officating_id] LONG DEFAULT 0,
    [Sponsor1_id] LONG DEFAULT 0,
    [Sponsor2_id] LONG DEFAULT 0,
    [Suburb_id] LONG DEFAULT 0,
    [BirthDate] TEXT,
    [Certificate_Number] TEXT,
    [Commitment_Date] TEXT,
    [Commitment_Type] TEXT,
    [Email] TEXT,
    [Given] TEXT,
    [Middle_Name] TEXT,
    [Mobile] TEXT,
    [Notes] MEMO,
    [Phone] TEXT,
    [Place_Of_Birth] TEXT,
    [Post_Code] TEXT,
    [Preffered_Name] TEXT,
    [Sponsor1] TEXT,
    [Sponsor2] TEXT,
    [State] TEXT,
    [Street1] TEXT,
    [Street2] TEXT,
    [Surname] TEXT,
    [Title] TEXT
);

CREATE TABLE [tbl_registry_director_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Director_id] LONG DEFAULT 0,
    [Registry_Director_Id] LONG DEFAULT 0,
    [Director] TEXT,
    [Registry_Director] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_registry_family_link] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Commitment_group_id] LONG DEFAULT 0,
    [Commitment_id] LONG DEFAULT 0,
    [Commitment_Person_id] LONG DEFAULT 0,
    [Funeral_id] LONG DEFAULT 0,
    [Funeral_Person_id] LONG DEFAULT 0,
    [Marriage_id] LONG DEFAULT 0,
    [Marriage_Person_id] LONG DEFAULT 0,
    [Surname_id] LONG DEFAULT 0,
    [Commitment] TEXT,
    [Marriage_pos] LONG DEFAULT 0,
    [Record_Date] TEXT
);

CREATE TABLE [tbl_registry_funeral_lock] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Funeral_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_registry_funeral_table] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Funeral_Directors_Id] LONG DEFAULT 0,
    [Funeral_Record_id] LONG DEFAULT 0,
    [Interment_id] LONG DEFAULT 0,
    [Location_id] LONG DEFAULT 0,
    [Officating_id] LONG DEFAULT 0,
    [Suburb_id] LONG DEFAULT 0,
    [BirthDate] TEXT,
    [Burial_Cremated] LONG DEFAULT 0,
    [Certificate_Number] TEXT,
    [Email] TEXT,
    [Funeral_Date] TEXT,
    [Given] TEXT,
    [Middle_Name] TEXT,
    [Mobile] TEXT,
    [Notes] TEXT,
    [Passed_Away] TEXT,
    [Phone] TEXT,
    [Post_Code] TEXT,
    [Preffered_Name] TEXT,
    [Rel_Given] TEXT,
    [Rel_Surname] TEXT,
    [Rel_Title] TEXT,
    [Relationship] TEXT,
    [State] TEXT,
    [Street1] TEXT,
    [Street2] TEXT,
    [Surname] TEXT,
    [Title] TEXT
);

CREATE TABLE [tbl_registry_interment_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Interment_id] LONG DEFAULT 0,
    [Interment] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_registry_location_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Location_id] LONG DEFAULT 0,
    [Registry_Location_Id] LONG DEFAULT 0,
    [Location] TEXT,
    [Registry_Location] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_registry_marriage_lock] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Marriage_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_registry_marriage_table] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Bride_Suburb_id] LONG DEFAULT 0,
    [Groom_Suburb_id] LONG DEFAULT 0,
    [Location_id] LONG DEFAULT 0,
    [Marriage_Record_id] LONG DEFAULT 0,
    [Officating_id] LONG DEFAULT 0,
    [Bride_BirthDate] TEXT,
    [Bride_Conjugal] LONG DEFAULT 0,
    [Bride_Email] TEXT,
    [Bride_Fathers_Country] TEXT,
    [Bride_Fathers_Name] TEXT,
    [Bride_Given] TEXT,
    [Bride_Marriage_Total] CURRENCY DEFAULT 0,
    [Bride_Middle_Name] TEXT,
    [Bride_Mobile] TEXT,
    [Bride_Mothers_Country] TEXT,
    [Bride_Mothers_Name] TEXT,
    [Bride_Occupation] LONG DEFAULT 0,
    [Bride_Phone] TEXT,
    [Bride_Place_Of_Birth] TEXT,
    [Bride_Post_Code] TEXT,
    [Bride_Preffered_Name] TEXT,
    [Bride_Residancy_Period] TEXT,
    [Bride_State] TEXT,
    [Bride_Street1] TEXT,
    [Bride_Street2] TEXT,
    [Bride_Surname] TEXT,
    [Bride_Title] TEXT,
    [Certificate_Number] TEXT,
    [Groom_BirthDate] TEXT,
    [Groom_Conjugal] LONG DEFAULT 0,
    [Groom_Email] TEXT,
    [Groom_Fathers_Country] TEXT,
    [Groom_Fathers_Name] TEXT,
    [Groom_Given] TEXT,
    [Groom_Marriage_Total] CURRENCY DEFAULT 0,
    [Groom_Middle_Name] TEXT,
    [Groom_Mobile] TEXT,
    [Groom_Mothers_Country] TEXT,
    [Groom_Mothers_Name] TEXT,
    [Groom_Occupation] LONG DEFAULT 0,
    [Groom_Phone] TEXT,
    [Groom_Place_Of_Birth] TEXT,
    [Groom_Post_Code] TEXT,
    [Groom_Preffered_Name] TEXT,
    [Groom_Residancy_Period] TEXT,
    [Groom_State] TEXT,
    [Groom_Street1] TEXT,
    [Groom_Street2] TEXT,
    [Groom_Surname] TEXT,
    [Groom_Title] TEXT,
    [Marriage_Date] TEXT,
    [Marriage_Notes] MEMO,
    [Submission_Date] TEXT,
    [Witness1] TEXT,
    [Witness2] TEXT
);

CREATE TABLE [tbl_registry_officiating_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Officiating_id] LONG DEFAULT 0,
    [Registry_Officiating_Id] LONG DEFAULT 0,
    [Officiating] TEXT,
    [Registry_Officiating] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_registry_options] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Registry_Auto_Save] LONG DEFAULT 0,
    [Registry_Commitment_Load] LONG DEFAULT 0,
    [Registry_Commitment_Move] LONG DEFAULT 0,
    [Registry_Double_Click] TEXT,
    [Registry_Funeral_Load] LONG DEFAULT 0,
    [Registry_Funeral_Move] LONG DEFAULT 0,
    [Registry_Marriage_Load] LONG DEFAULT 0,
    [Registry_Marriage_Move] LONG DEFAULT 0
);
-- Its one settings row, which Registry_Options and Registry_View_all_Links edit at row 0.
INSERT INTO [tbl_registry_options] ([Registry_Double_Click]) VALUES ('0');

CREATE TABLE [tbl_registry_sponsor_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Registry_Sponsor_Id] LONG DEFAULT 0,
    [Sponsor_id] LONG DEFAULT 0,
    [Registry_Sponsor] TEXT,
    [Sponsor] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_relationship] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Person_ID] LONG DEFAULT 0,
    [Relationship_ID] LONG DEFAULT 0,
    [Relationship_Key_id] LONG DEFAULT 0,
    [R_position] LONG DEFAULT 0,
    [relationship] TEXT
);

CREATE TABLE [tbl_relationship_people] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Person_Connected_ID] LONG DEFAULT 0,
    [Relationship_Key_ID] LONG DEFAULT 0,
    [Name] TEXT,
    [Surname] TEXT
);

CREATE TABLE [tbl_relationship_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [not_active] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [postcode] TEXT,
    [Relationship_ID] LONG DEFAULT 0,
    [relationship] TEXT
);

CREATE TABLE [tbl_roll_attendance] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [person_id] LONG DEFAULT 0,
    [roll_date_id] LONG DEFAULT 0,
    [roll_project_id] LONG DEFAULT 0,
    [Attendance] TEXT,
    [roll_date] DATETIME
);

CREATE TABLE [tbl_roll_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roll_date_id] LONG DEFAULT 0,
    [roll_project_id] LONG DEFAULT 0,
    [roll_date] DATETIME,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_roll_locked] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [roll_project_id] LONG DEFAULT 0,
    [roll_locked] LONG DEFAULT 0,
    [roll_project] TEXT
);

CREATE TABLE [tbl_roll_memo] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roll_date_id] LONG DEFAULT 0,
    [Roll_project_id] LONG DEFAULT 0,
    [Notes] MEMO,
    [roll_date] DATETIME
);

CREATE TABLE [tbl_roll_pre_programmed_buttons] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [roll_project_id] LONG DEFAULT 0,
    [absent_1] TEXT,
    [absent_2] TEXT,
    [absent_3] TEXT,
    [absent_4] TEXT,
    [f_key_no] LONG DEFAULT 0,
    [service_1] TEXT,
    [service_2] TEXT,
    [service_3] TEXT,
    [service_4] TEXT,
    [service_5] TEXT,
    [service_6] TEXT,
    [service_7] TEXT
);

CREATE TABLE [tbl_roll_project] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roll_project_id] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [Roll_project] TEXT
);

CREATE TABLE [tbl_roll_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [roll_project_id] LONG DEFAULT 0,
    [absent1] TEXT,
    [absent2] TEXT,
    [absent3] TEXT,
    [absent4] TEXT,
    [Append_Mode] LONG DEFAULT 0,
    [bar_individual] LONG DEFAULT 0,
    [bar_mouse_absent1] LONG DEFAULT 0,
    [bar_mouse_absent2] LONG DEFAULT 0,
    [bar_mouse_absent3] LONG DEFAULT 0,
    [bar_mouse_absent4] LONG DEFAULT 0,
    [bar_mouse_service1] LONG DEFAULT 0,
    [bar_mouse_service2] LONG DEFAULT 0,
    [bar_mouse_service3] LONG DEFAULT 0,
    [bar_mouse_service4] LONG DEFAULT 0,
    [bar_mouse_service5] LONG DEFAULT 0,
    [bar_mouse_service6] LONG DEFAULT 0,
    [bar_mouse_service7] LONG DEFAULT 0,
    [include1] LONG DEFAULT 0,
    [include2] LONG DEFAULT 0,
    [include3] LONG DEFAULT 0,
    [include4] LONG DEFAULT 0,
    [individual] LONG DEFAULT 0,
    [Location] TEXT,
    [Location1] TEXT,
    [Location10] TEXT,
    [Location11] TEXT,
    [Location2] TEXT,
    [Location3] TEXT,
    [Location4] TEXT,
    [Location5] TEXT,
    [Location6] TEXT,
    [Location7] TEXT,
    [Location8] TEXT,
    [Location9] TEXT,
    [memory_check] LONG DEFAULT 0,
    [mouse_absent1] LONG DEFAULT 0,
    [mouse_absent2] LONG DEFAULT 0,
    [mouse_absent3] LONG DEFAULT 0,
    [mouse_absent4] LONG DEFAULT 0,
    [mouse_service1] LONG DEFAULT 0,
    [mouse_service2] LONG DEFAULT 0,
    [mouse_service3] LONG DEFAULT 0,
    [mouse_service4] LONG DEFAULT 0,
    [mouse_service5] LONG DEFAULT 0,
    [mouse_service6] LONG DEFAULT 0,
    [mouse_service7] LONG DEFAULT 0,
    [service1] TEXT,
    [service2] TEXT,
    [service3] TEXT,
    [service4] TEXT,
    [service5] TEXT,
    [service6] TEXT,
    [service7] TEXT
);

CREATE TABLE [tbl_roll_tansfer_values] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [attendance] TEXT,
    [weekly_project] TEXT
);

CREATE TABLE [tbl_roll_visitors] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [roll_date_id] LONG DEFAULT 0,
    [service_id] LONG DEFAULT 0,
    [visitors] TEXT
);

CREATE TABLE [tbl_roster_absence] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [person_id] LONG DEFAULT 0,
    [Roster_people_id] LONG DEFAULT 0,
    [absent_from] DATETIME,
    [absent_to] DATETIME
);

CREATE TABLE [tbl_roster_build] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Date_id] LONG DEFAULT 0,
    [duty_id] LONG DEFAULT 0,
    [Roster_people_id] LONG DEFAULT 0,
    [add_family] TEXT,
    [Archive] YESNO DEFAULT 0,
    [Condition] TEXT,
    [contact] YESNO DEFAULT 0,
    [Decease] YESNO DEFAULT 0,
    [Prospect] YESNO DEFAULT 0,
    [team_memory] TEXT,
    [team_memory1] TEXT,
    [team_memory2] TEXT,
    [team_memory3] TEXT,
    [team_memory4] TEXT,
    [team_memory5] TEXT
);

CREATE TABLE [tbl_roster_comment] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [date_id] LONG DEFAULT 0,
    [Duty_Id] LONG DEFAULT 0,
    [comment] MEMO
);

CREATE TABLE [tbl_roster_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Date_id] LONG DEFAULT 0,
    [Roster_Project_Id] LONG DEFAULT 0,
    [Date1] DATETIME
);

CREATE TABLE [tbl_roster_date_sort] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [date_sort] DATETIME
);

CREATE TABLE [tbl_roster_duty] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Duty_Id] LONG DEFAULT 0,
    [master_duty_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [Roster_Project_id] LONG DEFAULT 0,
    [add_family] TEXT,
    [duty] TEXT,
    [five] LONG DEFAULT 0,
    [four] LONG DEFAULT 0,
    [Frequency] LONG DEFAULT 0,
    [frequency_start] TEXT,
    [max_people] LONG DEFAULT 0,
    [max_team] LONG DEFAULT 0,
    [one] LONG DEFAULT 0,
    [p_day] LONG DEFAULT 0,
    [pattern_pos] LONG DEFAULT 0,
    [position1] LONG DEFAULT 0,
    [primary_name] TEXT,
    [Surname] TEXT,
    [three] LONG DEFAULT 0,
    [two] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_duty_do] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [duty_id] LONG DEFAULT 0,
    [duty_do] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_duty_dont_do] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [duty_id] LONG DEFAULT 0,
    [duty_dont_do] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_grid_footer] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE [tbl_roster_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roster_id] LONG DEFAULT 0,
    [Roster_Group] TEXT
);

CREATE TABLE [tbl_roster_group_duty] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roster_Id] LONG DEFAULT 0,
    [Active] YESNO DEFAULT 0,
    [Duty] TEXT
);

CREATE TABLE [tbl_roster_group_flat] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roster_Id] LONG DEFAULT 0,
    [Contact_Active] LONG DEFAULT 0,
    [Contact_Hidden] LONG DEFAULT 0,
    [Contact_NoPhone] LONG DEFAULT 0,
    [Contact_Order] TEXT,
    [Contact_Order_Active] TEXT,
    [Contact_Position] YESNO DEFAULT 0,
    [Disable_Event] LONG DEFAULT 0,
    [Duty_display] LONG DEFAULT 0,
    [Duty_Split_lines] LONG DEFAULT 0,
    [Event_display] LONG DEFAULT 0,
    [Finish_Date] TEXT,
    [Format] LONG DEFAULT 0,
    [Grid_Layout] LONG DEFAULT 0,
    [Hidden_Emails] LONG DEFAULT 0,
    [Include_church_Email_Roster] LONG DEFAULT 0,
    [People_Include] LONG DEFAULT 0,
    [Start_Date] TEXT,
    [Team_Display] LONG DEFAULT 0,
    [Team_Event_Name] LONG DEFAULT 0,
    [Team_Replace] LONG DEFAULT 0,
    [Team_Text_Position] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_group_project] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Project_Id] LONG DEFAULT 0,
    [Roster_Id] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_group_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roster_Id] LONG DEFAULT 0,
    [Alternate_Back_colour] TEXT,
    [Cell_Sizing] LONG DEFAULT 0,
    [Column_Bold] LONG DEFAULT 0,
    [Column_Colour] TEXT,
    [Column_Font] TEXT,
    [Column_Italic] LONG DEFAULT 0,
    [Column_Position] LONG DEFAULT 0,
    [Column_Underline] LONG DEFAULT 0,
    [Darken] LONG DEFAULT 0,
    [Date_Format] LONG DEFAULT 0,
    [Duty_Back_Colour] TEXT,
    [Enable_Alternate] LONG DEFAULT 0,
    [Enable_Duty] LONG DEFAULT 0,
    [Enable_Event] LONG DEFAULT 0,
    [Enable_Grid] LONG DEFAULT 0,
    [Enable_Highlighting] LONG DEFAULT 0,
    [Event_Back_colour] TEXT,
    [Grid_Back_colour] TEXT,
    [Grid_Bold] LONG DEFAULT 0,
    [Grid_Colour] TEXT,
    [Grid_Font] TEXT,
    [Grid_Italic] LONG DEFAULT 0,
    [Grid_Position] LONG DEFAULT 0,
    [Grid_Underline] LONG DEFAULT 0,
    [Highlight_colour] TEXT,
    [Include_Message] LONG DEFAULT 0,
    [Left_Margin] LONG DEFAULT 0,
    [lines_per_cell] LONG DEFAULT 0,
    [message] MEMO,
    [message_position] LONG DEFAULT 0,
    [Name_Format] LONG DEFAULT 0,
    [Page_Layout] LONG DEFAULT 0,
    [Substitute] LONG DEFAULT 0,
    [Vertical_Centering] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_group_team] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roster_Id] LONG DEFAULT 0,
    [Team_Id] LONG DEFAULT 0,
    [Active] YESNO DEFAULT 0
);

CREATE TABLE [tbl_roster_locked] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [roster_project_id] LONG DEFAULT 0,
    [Roster_locked] LONG DEFAULT 0,
    [roster_project] TEXT
);

CREATE TABLE [tbl_roster_master_duty] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [master_duty_id] LONG DEFAULT 0,
    [master_duty] TEXT,
    [position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_max_table] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [amount] CURRENCY DEFAULT 0,
    [Id] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_memo] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [date_id] LONG DEFAULT 0,
    [Roster_project_id] LONG DEFAULT 0,
    [date1] DATETIME,
    [Notes] MEMO
);

CREATE TABLE [tbl_roster_memory] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE [tbl_roster_memory_list] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE [tbl_roster_not_connected] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [person_id] LONG DEFAULT 0,
    [roster_people_id] LONG DEFAULT 0,
    [date1] DATETIME,
    [duty] TEXT,
    [not_to_be_connected] LONG DEFAULT 0,
    [roster_project] TEXT
);

CREATE TABLE [tbl_roster_output_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roster_Output_Id] LONG DEFAULT 0,
    [Roster_Output] TEXT
);

CREATE TABLE [tbl_roster_people] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [duty_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [Roster_people_id] LONG DEFAULT 0,
    [absent_1st] LONG DEFAULT 0,
    [absent_2nd] LONG DEFAULT 0,
    [absent_3rd] LONG DEFAULT 0,
    [absent_4th] LONG DEFAULT 0,
    [absent_5th] LONG DEFAULT 0,
    [absent_day] YESNO DEFAULT 0,
    [add_family] LONG DEFAULT 0,
    [Display] TEXT,
    [every_day] YESNO DEFAULT 0,
    [every_Friday] LONG DEFAULT 0,
    [every_monday] LONG DEFAULT 0,
    [every_Saturday] LONG DEFAULT 0,
    [every_start] TEXT,
    [every_Sunday] LONG DEFAULT 0,
    [every_Thursday] LONG DEFAULT 0,
    [every_Tuesday] LONG DEFAULT 0,
    [every_Wednesday] LONG DEFAULT 0,
    [every_week] LONG DEFAULT 0,
    [people_max] LONG DEFAULT 0,
    [people_priority_frequency] LONG DEFAULT 0,
    [position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_preflight] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roster_id] LONG DEFAULT 0,
    [Roster_Group] TEXT
);

CREATE TABLE [tbl_roster_preflight_duty] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Duty_id] LONG DEFAULT 0,
    [Roster_Id] LONG DEFAULT 0,
    [Active] YESNO DEFAULT 0
);

CREATE TABLE [tbl_roster_preflight_event] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Project_Id] LONG DEFAULT 0,
    [Roster_Id] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_preflight_flat] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Roster_Id] LONG DEFAULT 0,
    [Finish_Date] DATETIME,
    [Hidden_Email] LONG DEFAULT 0,
    [Hidden_Phone] LONG DEFAULT 0,
    [Start_Date] DATETIME
);

CREATE TABLE [tbl_roster_project] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [roster_project_id] LONG DEFAULT 0,
    [active_in_view] LONG DEFAULT 0,
    [position1] LONG DEFAULT 0,
    [Roster_Project] TEXT
);

CREATE TABLE [tbl_roster_sort_list] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Count1] LONG DEFAULT 0,
    [ItemData] MEMO,
    [List] TEXT,
    [primary_sort_order] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_team] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [duty_id] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [team_id] LONG DEFAULT 0,
    [date1] DATETIME,
    [info] MEMO,
    [Name] TEXT,
    [position1] LONG DEFAULT 0,
    [surname] TEXT,
    [team] TEXT,
    [team_leader] TEXT,
    [team_leader_out_of_group] TEXT,
    [team_leader_phone] TEXT,
    [team_max] LONG DEFAULT 0,
    [team_priority_frequency] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_team_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [roster_people_id] LONG DEFAULT 0,
    [team_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_to_connected] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [roster_people_id] LONG DEFAULT 0,
    [to_be_connected] LONG DEFAULT 0
);

CREATE TABLE [tbl_roster_view_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [front_screen_surnames] TEXT,
    [stats_finish] DATETIME,
    [stats_start] DATETIME,
    [view_finish] DATETIME,
    [view_start] DATETIME
);

CREATE TABLE [tbl_security] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [User_id] LONG DEFAULT 0,
    [area] TEXT,
    [Dashboard_Default] TEXT,
    [email_address] TEXT,
    [email_name] TEXT,
    [notes] TEXT,
    [passwrd] TEXT,
    [Signature_Document] TEXT,
    [sms_details] MEMO,
    [sms_key] TEXT,
    [sms_pass] TEXT,
    [sms_user] TEXT,
    [UserName] TEXT,
    [Visitation_name] TEXT,
    [area0] LONG DEFAULT 0,
    [area1] LONG DEFAULT 0,
    [area2] LONG DEFAULT 0,
    [area3] LONG DEFAULT 0,
    [area4] LONG DEFAULT 0,
    [area5] LONG DEFAULT 0,
    [area6] LONG DEFAULT 0,
    [area7] LONG DEFAULT 0,
    [area8] LONG DEFAULT 0,
    [area9] LONG DEFAULT 0,
    [area10] LONG DEFAULT 0,
    [area11] LONG DEFAULT 0,
    [area12] LONG DEFAULT 0,
    [area13] LONG DEFAULT 0,
    [area14] LONG DEFAULT 0,
    [area15] LONG DEFAULT 0,
    [area16] LONG DEFAULT 0,
    [area17] LONG DEFAULT 0,
    [area18] LONG DEFAULT 0,
    [area19] LONG DEFAULT 0,
    [area20] LONG DEFAULT 0,
    [area21] LONG DEFAULT 0,
    [area22] LONG DEFAULT 0,
    [area23] LONG DEFAULT 0,
    [area24] LONG DEFAULT 0,
    [area25] LONG DEFAULT 0,
    [area26] LONG DEFAULT 0,
    [area27] LONG DEFAULT 0,
    [area28] LONG DEFAULT 0,
    [area29] LONG DEFAULT 0,
    [area30] LONG DEFAULT 0,
    [area31] LONG DEFAULT 0,
    [area32] LONG DEFAULT 0,
    [area33] LONG DEFAULT 0,
    [area34] LONG DEFAULT 0,
    [area35] LONG DEFAULT 0,
    [area36] LONG DEFAULT 0,
    [area37] LONG DEFAULT 0,
    [area38] LONG DEFAULT 0,
    [area39] LONG DEFAULT 0,
    [area40] LONG DEFAULT 0,
    [area41] LONG DEFAULT 0,
    [area42] LONG DEFAULT 0,
    [area43] LONG DEFAULT 0,
    [area44] LONG DEFAULT 0,
    [area45] LONG DEFAULT 0,
    [area46] LONG DEFAULT 0,
    [area47] LONG DEFAULT 0,
    [area48] LONG DEFAULT 0,
    [area49] LONG DEFAULT 0,
    [area50] LONG DEFAULT 0,
    [area51] LONG DEFAULT 0,
    [area52] LONG DEFAULT 0,
    [area53] LONG DEFAULT 0,
    [area54] LONG DEFAULT 0,
    [area55] LONG DEFAULT 0,
    [area56] LONG DEFAULT 0,
    [area57] LONG DEFAULT 0,
    [area58] LONG DEFAULT 0,
    [area59] LONG DEFAULT 0,
    [area60] LONG DEFAULT 0,
    [area61] LONG DEFAULT 0,
    [area62] LONG DEFAULT 0,
    [area63] LONG DEFAULT 0,
    [area64] LONG DEFAULT 0,
    [area65] LONG DEFAULT 0,
    [area66] LONG DEFAULT 0,
    [area67] LONG DEFAULT 0,
    [area68] LONG DEFAULT 0,
    [area69] LONG DEFAULT 0,
    [area70] LONG DEFAULT 0,
    [area71] LONG DEFAULT 0,
    [area72] LONG DEFAULT 0,
    [area73] LONG DEFAULT 0,
    [area74] LONG DEFAULT 0,
    [area75] LONG DEFAULT 0,
    [area76] LONG DEFAULT 0,
    [area77] LONG DEFAULT 0,
    [area78] LONG DEFAULT 0,
    [area79] LONG DEFAULT 0,
    [area80] LONG DEFAULT 0
);

CREATE TABLE [tbl_security2] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [area] TEXT,
    [User_id] LONG DEFAULT 0,
    [area81] LONG DEFAULT 0,
    [area82] LONG DEFAULT 0,
    [area83] LONG DEFAULT 0,
    [area84] LONG DEFAULT 0,
    [area85] LONG DEFAULT 0,
    [area86] LONG DEFAULT 0,
    [area87] LONG DEFAULT 0,
    [area88] LONG DEFAULT 0,
    [area89] LONG DEFAULT 0,
    [area90] LONG DEFAULT 0,
    [area91] LONG DEFAULT 0,
    [area92] LONG DEFAULT 0,
    [area93] LONG DEFAULT 0,
    [area94] LONG DEFAULT 0,
    [area95] LONG DEFAULT 0,
    [area96] LONG DEFAULT 0,
    [area97] LONG DEFAULT 0,
    [area98] LONG DEFAULT 0,
    [area99] LONG DEFAULT 0,
    [area100] LONG DEFAULT 0,
    [area101] LONG DEFAULT 0,
    [area102] LONG DEFAULT 0,
    [area103] LONG DEFAULT 0,
    [area104] LONG DEFAULT 0,
    [area105] LONG DEFAULT 0,
    [area106] LONG DEFAULT 0,
    [area107] LONG DEFAULT 0,
    [area108] LONG DEFAULT 0,
    [area109] LONG DEFAULT 0,
    [area110] LONG DEFAULT 0,
    [area111] LONG DEFAULT 0,
    [area112] LONG DEFAULT 0,
    [area113] LONG DEFAULT 0,
    [area114] LONG DEFAULT 0,
    [area115] LONG DEFAULT 0,
    [area116] LONG DEFAULT 0,
    [area117] LONG DEFAULT 0,
    [area118] LONG DEFAULT 0,
    [area119] LONG DEFAULT 0,
    [area120] LONG DEFAULT 0,
    [area121] LONG DEFAULT 0,
    [area122] LONG DEFAULT 0,
    [area123] LONG DEFAULT 0,
    [area124] LONG DEFAULT 0,
    [area125] LONG DEFAULT 0,
    [area126] LONG DEFAULT 0,
    [area127] LONG DEFAULT 0,
    [area128] LONG DEFAULT 0,
    [area129] LONG DEFAULT 0,
    [area130] LONG DEFAULT 0,
    [area131] LONG DEFAULT 0,
    [area132] LONG DEFAULT 0,
    [area133] LONG DEFAULT 0,
    [area134] LONG DEFAULT 0,
    [area135] LONG DEFAULT 0,
    [area136] LONG DEFAULT 0,
    [area137] LONG DEFAULT 0,
    [area138] LONG DEFAULT 0,
    [area139] LONG DEFAULT 0,
    [area140] LONG DEFAULT 0
);

CREATE TABLE [tbl_security_archive] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [security_id] LONG DEFAULT 0,
    [entered] TEXT,
    [Exit] DATETIME,
    [User_person] TEXT
);

CREATE TABLE [tbl_security_backdoor] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT
);

CREATE TABLE [tbl_sign_class] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Class_id] LONG DEFAULT 0,
    [Department_id] LONG DEFAULT 0,
    [Class_G] TEXT,
    [lock] YESNO DEFAULT 0,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_sign_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Sign_date_Id] LONG DEFAULT 0,
    [Sign_Date] DATETIME
);

CREATE TABLE [tbl_sign_default_time] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Time_List] TEXT
);

CREATE TABLE [tbl_sign_department] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Department_id] LONG DEFAULT 0,
    [Admin_password] TEXT,
    [Department] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_sign_link_class1] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Class_Id] LONG DEFAULT 0,
    [Department_ID] LONG DEFAULT 0,
    [Student_ID] LONG DEFAULT 0
);

CREATE TABLE [tbl_sign_link_class2] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Class_Id] LONG DEFAULT 0,
    [Student_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_sign_link_pickup1] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Adult_Id] LONG DEFAULT 0,
    [Student_ID] LONG DEFAULT 0
);

CREATE TABLE [tbl_sign_link_pickup2] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Adult_Id] LONG DEFAULT 0,
    [Student_ID] LONG DEFAULT 0
);

CREATE TABLE [tbl_sign_link_pickup3] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Adult_Id] LONG DEFAULT 0,
    [Student_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_sign_link_pickup4] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Adult_Id] LONG DEFAULT 0,
    [Student_id] LONG DEFAULT 0
);

-- Pickup_In/Pickup_Out hold the name of the person who brought or collected the student (text, not a time).
CREATE TABLE [tbl_sign_offline] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Class_ID] LONG DEFAULT 0,
    [Sign_Date_ID] LONG DEFAULT 0,
    [Student_ID] LONG DEFAULT 0,
    [Pickup_In] TEXT,
    [Pickup_Out] TEXT,
    [Sign_In] DATETIME,
    [Sign_Out] DATETIME,
    [Watch_DropOff_Time] DATETIME,
    [Watch_Pickup_Time] DATETIME,
    [Watch_Person_Drop_Time] DATETIME,
    [Watch_Person_Pickup_Time] DATETIME
);

CREATE TABLE [tbl_sign_online] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Class_Id] LONG DEFAULT 0,
    [Sign_Date_ID] LONG DEFAULT 0,
    [Student_ID] LONG DEFAULT 0,
    [Pickup_In] TEXT,
    [Pickup_Out] TEXT,
    [Sign_In] DATETIME,
    [Sign_Out] DATETIME,
    [Watch_DropOff_Time] DATETIME,
    [Watch_Pickup_Time] DATETIME,
    [Watch_Person_Drop_Time] DATETIME,
    [Watch_Person_Pickup_Time] DATETIME
);

-- A date's sign in / out records go with it, as Delete Data's by-date choices rely on (the stand-in keeps foreign keys off).
CREATE TRIGGER [tbl_sign_date_delete] AFTER DELETE ON [tbl_sign_date] BEGIN
    DELETE FROM [tbl_sign_online] WHERE [Sign_Date_ID] = OLD.[Sign_date_Id];
    DELETE FROM [tbl_sign_offline] WHERE [Sign_Date_ID] = OLD.[Sign_date_Id];
END;

CREATE TABLE [tbl_sign_parent_offline] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Adult_ID] LONG DEFAULT 0,
    [Pickup_ID] TEXT,
    [student_id] LONG DEFAULT 0,
    [added] DATETIME,
    [Email] TEXT,
    [Given] TEXT,
    [Mobile] TEXT,
    [Notes] MEMO,
    [Phone] TEXT,
    [PIN] TEXT,
    [Post] TEXT,
    [Street] TEXT,
    [Suburb] TEXT,
    [Surname] TEXT,
    [Time_Stamp] DATETIME,
    [Title] TEXT
);

CREATE TABLE [tbl_sign_parent_online] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Adult_ID] LONG DEFAULT 0,
    [Contact_Email_Person_ID] LONG DEFAULT 0,
    [Contact_Mobile_Person_ID] LONG DEFAULT 0,
    [Person_id] LONG DEFAULT 0,
    [Pickup_ID] TEXT,
    [Alternative_Email] TEXT,
    [Alternative_Mobile] TEXT,
    [Contact_Email_Option] TEXT,
    [Contact_Mobile_Option] TEXT,
    [Notes] MEMO,
    [PIN] TEXT,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_sign_student_offline] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Student_Id] LONG DEFAULT 0,
    [added] DATETIME,
    [BirthDate] TEXT,
    [Custody_Alert] LONG DEFAULT 0,
    [Dept_Position] LONG DEFAULT 0,
    [Email] TEXT,
    [Family_Violence] LONG DEFAULT 0,
    [Given] TEXT,
    [Medical] LONG DEFAULT 0,
    [Mobile] TEXT,
    [Notes] MEMO,
    [Phone] TEXT,
    [Post] TEXT,
    [Protection_Order] LONG DEFAULT 0,
    [Street] TEXT,
    [Suburb] TEXT,
    [Surname] TEXT,
    [Time_Stamp] DATETIME,
    [Title] TEXT
);

CREATE TABLE [tbl_sign_student_online] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [person_id] LONG DEFAULT 0,
    [Student_Id] LONG DEFAULT 0,
    [Custody_Alert] LONG DEFAULT 0,
    [Family_Violence] LONG DEFAULT 0,
    [Medical] LONG DEFAULT 0,
    [Notes] MEMO,
    [Protection_Order] LONG DEFAULT 0,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_sign_teacher] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Contact_Email_Person_ID] LONG DEFAULT 0,
    [Contact_Mobile_Person_ID] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [surname_id] LONG DEFAULT 0,
    [Teacher_Id] LONG DEFAULT 0,
    [Alternative_Email] TEXT,
    [Alternative_Mobile] TEXT,
    [Contact_Email_Option] TEXT,
    [Contact_Mobile_Option] TEXT,
    [Name] TEXT,
    [Notes] MEMO,
    [Surname] TEXT,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_sign_teacher_class] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Class_Id] LONG DEFAULT 0,
    [Teacher_Id] LONG DEFAULT 0,
    [Dept_Position] LONG DEFAULT 0
);

CREATE TABLE [tbl_smartphone_groups] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Smartphone_Groups] TEXT
);

CREATE TABLE [tbl_smartphone_last_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Last_Group_Used] TEXT
);

CREATE TABLE [tbl_sms_history] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [history_id] LONG DEFAULT 0,
    [list_id] LONG DEFAULT 0,
    [Person_ID] LONG DEFAULT 0,
    [surname_ID] LONG DEFAULT 0,
    [Decease] YESNO DEFAULT 0,
    [Name] TEXT,
    [Record] TEXT,
    [Surname] TEXT
);

CREATE TABLE [tbl_sms_roster_memory] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [user_id] LONG DEFAULT 0
);

CREATE TABLE [tbl_startup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Active_colour] TEXT,
    [address_format] YESNO DEFAULT 0,
    [Asset_auto_number_start] TEXT,
    [audio_prompt] YESNO DEFAULT 0,
    [Auto_Backup] LONG DEFAULT 0,
    [Auto_Backup_Amount] CURRENCY DEFAULT 0,
    [Backup_On_Exit] LONG DEFAULT 0,
    [Backup_Path] TEXT,
    [Backup_Path_Option] TEXT,
    [booked_out_code] TEXT,
    [compact_count] LONG DEFAULT 0,
    [compacting_Total] CURRENCY DEFAULT 0,
    [Default_Format] TEXT,
    [Disable_Portrait] LONG DEFAULT 0,
    [encrpted_notebook] YESNO DEFAULT 0,
    [Export_Path] TEXT,
    [Export_Path_Option] LONG DEFAULT 0,
    [follow_up] TEXT,
    [Main_Menu_Address_book] TEXT,
    [Message_Board] YESNO DEFAULT 0,
    [Pastoral_address_position] LONG DEFAULT 0,
    [pin_auto_number_start] TEXT,
    [Scribble_pad] MEMO,
    [Security] YESNO DEFAULT 0,
    [Security_Case_Sensitive] YESNO DEFAULT 0,
    [Security_on_startup] YESNO DEFAULT 0,
    [Spare1_integer] TEXT,
    [Spare1_string] TEXT,
    [Spare2_integer] TEXT,
    [Spare2_string] TEXT,
    [Spare4_integer] YESNO DEFAULT 0,
    [Tag_Barcode_Memory] TEXT,
    [Tag_Barcode_option] TEXT,
    [Updates_auto] TEXT,
    [Updates_Check_Days] LONG DEFAULT 0,
    [Version] TEXT,
    [vision] TEXT
);

CREATE TABLE [tbl_state] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [state] TEXT
);

CREATE TABLE [tbl_status] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Person_ID] LONG DEFAULT 0,
    [Status_ID] LONG DEFAULT 0,
    [S_position] LONG DEFAULT 0,
    [status] TEXT
);

CREATE TABLE [tbl_status_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Status_Id] LONG DEFAULT 0,
    [Status] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_suburb] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Suburb_ID] LONG DEFAULT 0,
    [Surname_ID] LONG DEFAULT 0,
    [postcode_var] TEXT,
    [suburb] TEXT,
    [Type] LONG DEFAULT 0
);

CREATE TABLE [tbl_suburb_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [suburb_id] LONG DEFAULT 0,
    [position1] LONG DEFAULT 0,
    [postcode] TEXT,
    [suburb] TEXT
);

CREATE TABLE [tbl_surname] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Surname_ID] LONG DEFAULT 0,
    [Cloud_Edit_File_Name] TEXT,
    [Condition] LONG DEFAULT 0,
    [Created] DATETIME,
    [Last_Edit] DATETIME,
    [Primary_Name] TEXT,
    [Surname] TEXT
);

CREATE TABLE [tbl_title] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [title_id] LONG DEFAULT 0,
    [Title] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_transferred] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [family_to_id] LONG DEFAULT 0,
    [Surname_ID] LONG DEFAULT 0,
    [comment] MEMO,
    [date1] DATETIME,
    [family_transfered_to] TEXT,
    [person_transfered] TEXT
);

CREATE TABLE [tbl_venue_administrator_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Administrator_Id] LONG DEFAULT 0,
    [Venue_Project_Id] LONG DEFAULT 0,
    [Administrator_Name] TEXT,
    [Position1] LONG DEFAULT 0,
    [Room_Name] TEXT
);

CREATE TABLE [tbl_venue_booking] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Booking_ID] LONG DEFAULT 0,
    [Venue_Project_Id] LONG DEFAULT 0,
    [Alert_Reminder] LONG DEFAULT 0,
    [Booking1_Date_Finish] DATETIME,
    [Booking1_Date_To] DATETIME,
    [Booking_Finish] DATETIME,
    [Booking_Start] DATETIME,
    [Booking_Type] LONG DEFAULT 0,
    [Pattern2_Date_Finish] DATETIME,
    [Pattern2_Date_Start] DATETIME,
    [Pattern2_Day] LONG DEFAULT 0,
    [Pattern2_Week] LONG DEFAULT 0,
    [Pattern_1] YESNO DEFAULT 0,
    [Pattern_2] YESNO DEFAULT 0,
    [Pattern_3] YESNO DEFAULT 0,
    [Pattern_4] YESNO DEFAULT 0,
    [Pattern_5] YESNO DEFAULT 0,
    [Pattern_Day] LONG DEFAULT 0,
    [Time_Stamp] DATETIME
);

CREATE TABLE [tbl_venue_booking_administrator] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Administrator_ID] LONG DEFAULT 0,
    [Booking_ID] LONG DEFAULT 0
);

CREATE TABLE [tbl_venue_booking_details] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Booking_ID] LONG DEFAULT 0,
    [Contact_Email] TEXT,
    [Contact_Given] TEXT,
    [Contact_Mobile] TEXT,
    [Contact_Phone] TEXT,
    [Contact_Surname] TEXT,
    [Created] DATETIME,
    [Event] TEXT,
    [Notes] TEXT
);

CREATE TABLE [tbl_venue_booking_exclusion] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Booking_ID] LONG DEFAULT 0,
    [Room_id] LONG DEFAULT 0,
    [Venue_Project_ID] LONG DEFAULT 0,
    [Finish_Date] DATETIME,
    [Start_Date] DATETIME
);

CREATE TABLE [tbl_venue_booking_room] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Booking_ID] LONG DEFAULT 0,
    [Room_ID] LONG DEFAULT 0,
    [Venue_Project_ID] LONG DEFAULT 0
);

CREATE TABLE [tbl_venue_default_period] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Period_List] TEXT
);

CREATE TABLE [tbl_venue_default_time] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Time_List] TEXT
);

CREATE TABLE [tbl_venue_event_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Event_Id] LONG DEFAULT 0,
    [Venue_Project_Id] LONG DEFAULT 0,
    [Event_Name] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_venue_locked] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Venue_Project_Id] LONG DEFAULT 0,
    [Venue_Project_Name] TEXT
);

CREATE TABLE [tbl_venue_project_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Venue_project_id] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [Venue_project_Name] TEXT
);

CREATE TABLE [tbl_venue_room_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Room_Id] LONG DEFAULT 0,
    [Venue_Project_Id] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [Room_Name] TEXT
);

CREATE TABLE [tbl_visitation] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Surname_ID] LONG DEFAULT 0,
    [Comments] TEXT,
    [Date1] DATETIME,
    [Pre_comments] TEXT,
    [Requested_by] TEXT,
    [visitor] TEXT
);

CREATE TABLE [tbl_visitation_history] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Cloud_ID] LONG DEFAULT 0,
    [person_id] LONG DEFAULT 0,
    [surname_id] LONG DEFAULT 0,
    [Date1] DATETIME
);

CREATE TABLE [tbl_visitation_request] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Cloud_ID] LONG DEFAULT 0,
    [Person_id] LONG DEFAULT 0,
    [surname_id] LONG DEFAULT 0,
    [team_id] LONG DEFAULT 0,
    [email] LONG DEFAULT 0,
    [name] TEXT,
    [Pre_notes] TEXT,
    [Request_Date] DATETIME,
    [Requested_by] TEXT,
    [surname] TEXT
);

CREATE TABLE [tbl_visitation_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Team_Id] LONG DEFAULT 0,
    [Team] TEXT,
    [Team_position] LONG DEFAULT 0
);

CREATE TABLE [tbl_visitation_target] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Surname_ID] LONG DEFAULT 0,
    [target] LONG DEFAULT 0
);

CREATE TABLE [tbl_visitation_team_members] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Person_id] LONG DEFAULT 0,
    [surname_id] LONG DEFAULT 0,
    [team_id] LONG DEFAULT 0,
    [Name] TEXT,
    [position1] LONG DEFAULT 0,
    [Surname] TEXT,
    [Team] TEXT
);

CREATE TABLE [tbl_weekly_amount] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [date_id] LONG DEFAULT 0,
    [Group_id] LONG DEFAULT 0,
    [amount] CURRENCY DEFAULT 0
);

CREATE TABLE [tbl_weekly_date] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Weekly_date_id] LONG DEFAULT 0,
    [Weekly_project_id] LONG DEFAULT 0,
    [Time_Stamp] DATETIME,
    [Weekly_date] DATETIME
);

CREATE TABLE [tbl_weekly_group] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [group_id] LONG DEFAULT 0,
    [weekly_project_id] LONG DEFAULT 0,
    [group1] TEXT,
    [group_type] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_weekly_locked] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [weekly_project_id] LONG DEFAULT 0,
    [weekly_locked] LONG DEFAULT 0,
    [weekly_project] TEXT
);

CREATE TABLE [tbl_weekly_memo] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Weekly_date_id] LONG DEFAULT 0,
    [Weekly_project_id] LONG DEFAULT 0,
    [weekly_date] DATETIME,
    [Notes] MEMO
);

CREATE TABLE [tbl_weekly_project] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Weekly_project_id] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [Weekly_project] TEXT
);

-- The settings rows that the programs read at row 0 (and the conversion writes into). The master is at the program's
-- database edition (Family_DB_Edition, Global_DB_Edition), as the start's upgrade check reads it.
INSERT INTO [tbl_startup] ([Version]) VALUES ('14.36');
INSERT INTO [tbl_format_default] DEFAULT VALUES;
INSERT INTO [tbl_roster_view_setup] ([front_screen_surnames]) VALUES ('-1');

CREATE VIEW [qry_alert_asset_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Alert_Days] AS [Alert_Days],
        t1.[Category] AS [category],
        t0.[Category_id] AS [Category_id]
    FROM ([tbl_alerts_asset] AS t0 LEFT JOIN [tbl_asset_category_setup] AS t1 ON t0.[Category_id] = t1.[Category_id]);

CREATE VIEW [qry_alert_birthdate] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Birthdate] AS [Birthdate],
        t0.[Name] AS [Name],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Person_ID] AS [Person_id],
        t2.[Surname] AS [surname],
        t0.[Surname_ID] AS [Surname_id],
        t0.[Active] AS [Active],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t0.[Archive] AS [Archive],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t2.[Condition] AS [Condition]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_personal_details] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t0.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_alert_careplus] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Archive] AS [Archive],
        t4.[compliance] AS [compliance],
        t0.[compliance_id] AS [compliance_id],
        t3.[Condition] AS [Condition],
        t1.[Decease] AS [Decease],
        t5.[event] AS [event],
        t0.[event_date] AS [event_date],
        t0.[event_id] AS [event_id],
        t1.[Name] AS [Name],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[person_id] AS [Person_id],
        t1.[Prospect] AS [Prospect],
        t3.[Surname] AS [surname],
        t1.[Surname_ID] AS [Surname_id]
    FROM (((([tbl_careplus_store_event] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[person_id] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t3 ON t1.[Surname_ID] = t3.[Surname_ID]) LEFT JOIN [tbl_careplus_compliance] AS t4 ON t0.[compliance_id] = t4.[compliance_id]) LEFT JOIN [tbl_careplus_event] AS t5 ON t0.[compliance_id] = t5.[compliance_id] AND t0.[event_id] = t5.[event_id]);

CREATE VIEW [qry_alert_careplus_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Alert_Days] AS [Alert_Days],
        t1.[compliance] AS [compliance],
        t0.[Compliance_id] AS [Compliance_id],
        t0.[Display_Alert] AS [Display_Alert],
        t2.[event] AS [event],
        t0.[Events_Id] AS [Events_Id]
    FROM (([tbl_alerts_careplus] AS t0 LEFT JOIN [tbl_careplus_compliance] AS t1 ON t0.[Compliance_id] = t1.[compliance_id]) LEFT JOIN [tbl_careplus_event] AS t2 ON t0.[Compliance_id] = t2.[compliance_id] AND t0.[Events_Id] = t2.[event_id]);

CREATE VIEW [qry_alert_family_date] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t3.[Date_Description] AS [Date_Description],
        t0.[Family_date] AS [Family_date],
        t0.[family_date_ID] AS [family_date_ID],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Person_ID] AS [person_id],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t2.[Active] AS [Active],
        t2.[Privacy] AS [Privacy],
        t2.[Prospect] AS [Prospect],
        t2.[Archive] AS [Archive],
        t2.[Contact] AS [Contact],
        t2.[Decease] AS [Decease],
        t1.[Condition] AS [Condition]
    FROM ((([tbl_family_date] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_people] AS t2 ON t0.[Surname_ID] = t2.[Surname_ID]) LEFT JOIN [tbl_family_date_setup] AS t3 ON t0.[family_date_ID] = t3.[fam_date_id]);

CREATE VIEW [qry_alert_individual_date] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t3.[Date_Description] AS [Date_Description],
        t0.[In_Date] AS [In_Date],
        t0.[in_date_id] AS [in_date_id],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Person_ID] AS [Person_ID],
        t1.[Surname] AS [Surname],
        t2.[Surname_ID] AS [Surname_id],
        t2.[Active] AS [Active],
        t2.[Privacy] AS [Privacy],
        t2.[Prospect] AS [Prospect],
        t2.[Archive] AS [Archive],
        t2.[Contact] AS [Contact],
        t2.[Decease] AS [Decease],
        t1.[Condition] AS [Condition]
    FROM ((([tbl_individual_date] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_individual_date_setup] AS t3 ON t0.[in_date_id] = t3.[in_date_id]);

CREATE VIEW [qry_analysis_condition] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Person_ID] AS [person_id],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_analysis_map] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[Birthdate] AS [Birthdate],
        t0.[Person_ID] AS [person_id],
        t0.[Position1] AS [Position1],
        t1.[res_map] AS [res_map]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_address] AS t1 ON t0.[Surname_ID] = t1.[surname_id]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]);

CREATE VIEW [qry_analysis_people] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Birthdate] AS [Birthdate],
        t1.[Gender] AS [Gender],
        t0.[Marital] AS [Marital],
        t0.[Person_ID] AS [person_id],
        t0.[Position1] AS [Position1]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_personal_details] AS t1 ON t0.[Person_ID] = t1.[Person_ID]);

CREATE VIEW [qry_asset_alert_find] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[Category] AS [category],
        t0.[Category_id] AS [Category_id],
        t1.[Compliance] AS [Compliance]
    FROM (([tbl_alerts_asset] AS t0 LEFT JOIN [tbl_asset_compliance] AS t1 ON t0.[Category_id] = t1.[Category_id]) LEFT JOIN [tbl_asset_category_setup] AS t2 ON t0.[Category_id] = t2.[Category_id]);

CREATE VIEW [qry_asset_auto] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Asset_Id] AS [Asset_Id],
        t0.[Asset_Tag] AS [Asset_Tag]
    FROM [tbl_asset] AS t0;

CREATE VIEW [qry_asset_category_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Asset] AS [Asset],
        t0.[Asset_Tag] AS [Asset_Tag],
        t0.[Asset_Value] AS [Asset_Value],
        t0.[Category] AS [Category],
        t0.[Category_id] AS [Category_id],
        t0.[compliance] AS [compliance],
        t0.[Serial] AS [Serial],
        t0.[Used_by] AS [Used_by],
        t0.[position1] AS [position1]
    FROM [tbl_asset_category_setup] AS t0;

CREATE VIEW [qry_asset_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Acquisition] AS [Acquisition],
        t0.[added] AS [added],
        t0.[Asset] AS [Asset],
        t0.[Asset_Id] AS [Asset_Id],
        t0.[Asset_Tag] AS [Asset_Tag],
        t0.[Asset_Value] AS [Asset_Value],
        t1.[Category_id] AS [Category_id],
        t1.[Compliance] AS [compliance],
        t0.[Location_id] AS [Location_id],
        t0.[Notes] AS [Notes],
        t0.[Quanity] AS [Quanity],
        t0.[Serial] AS [Serial],
        t0.[Status_id] AS [Status_id],
        t0.[Used_BY] AS [Used_BY],
        t0.[Warranty] AS [Warranty]
    FROM [tbl_asset] AS t0 LEFT JOIN [tbl_asset_compliance] AS t1 ON t0.[Asset_Id] = t1.[asset_id];

CREATE VIEW [qry_asset_location_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Asset] AS [Asset],
        t0.[Asset_Tag] AS [Asset_Tag],
        t0.[Asset_Value] AS [Asset_Value],
        t0.[compliance] AS [compliance],
        t0.[Location] AS [Location],
        t0.[Location_id] AS [Location_id],
        t0.[Position1] AS [Position1],
        t0.[Serial] AS [Serial],
        t0.[Used_by] AS [Used_by]
    FROM [tbl_asset_location_setup] AS t0;

CREATE VIEW [qry_asset_status_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Asset] AS [Asset],
        t0.[Asset_Tag] AS [Asset_Tag],
        t0.[Asset_Value] AS [Asset_Value],
        t0.[compliance] AS [compliance],
        t0.[Serial] AS [Serial],
        t0.[Status] AS [Status],
        t0.[Status_id] AS [Status_id],
        t0.[Used_by] AS [Used_by],
        t0.[position1] AS [position1]
    FROM [tbl_asset_status_setup] AS t0;

CREATE VIEW [qry_asset_stocktake_load_dates] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Stock_Date] AS [Stock_Date],
        t0.[stock_date_Id] AS [stock_date_Id]
    FROM [tbl_asset_stock_date] AS t0;

CREATE VIEW [qry_asset_used_by] AS
    SELECT DISTINCT t0.[Used_BY] AS [Used_BY]
    FROM [tbl_asset] AS t0;

CREATE VIEW [qry_birthdate_report] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Person_ID] AS [Person_ID],
        t1.[Surname_ID] AS [Surname_id],
        t0.[Birthdate] AS [Birthdate],
        t0.[birthdate_hidden] AS [birthdate_hidden]
    FROM [tbl_personal_details] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID];

CREATE VIEW [qry_careplus_application_records] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Application_date] AS [Application_date],
        t0.[Application_id] AS [Application_id],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id]
    FROM [tbl_careplus_application_records] AS t0;

CREATE VIEW [qry_careplus_application_report_data] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Application_date] AS [Application_date],
        t0.[Application_id] AS [Application_id],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id],
        t1.[approval] AS [approval],
        t1.[approved_by] AS [approved_by],
        t1.[Notes] AS [Notes]
    FROM [tbl_careplus_application_records] AS t0 LEFT JOIN [tbl_careplus_application_details] AS t1 ON t0.[Application_id] = t1.[Application_id];

CREATE VIEW [qry_careplus_audit_incident] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[audit_id] AS [audit_id],
        t0.[compliance_id] AS [compliance_id],
        t0.[date1] AS [date1],
        t0.[Incident_date] AS [Incident_date],
        t0.[incident_id] AS [incident_id],
        t0.[person_id] AS [person_id],
        t0.[user_name] AS [user_name]
    FROM [tbl_careplus_audit_incident] AS t0;

CREATE VIEW [qry_careplus_audit_review] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[audit_id] AS [audit_id],
        t0.[compliance_id] AS [compliance_id],
        t0.[date1] AS [date1],
        t0.[person_id] AS [person_id],
        t0.[review_id] AS [review_id],
        t0.[user_name] AS [user_name]
    FROM [tbl_careplus_audit_review] AS t0;

CREATE VIEW [qry_careplus_audit_risk] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[audit_id] AS [audit_id],
        t0.[compliance_id] AS [compliance_id],
        t0.[date1] AS [date1],
        t0.[person_id] AS [person_id],
        t0.[risk_id] AS [risk_id],
        t0.[user_name] AS [user_name]
    FROM [tbl_careplus_audit_risk] AS t0;

CREATE VIEW [qry_careplus_audit_status] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[audit_id] AS [audit_id],
        t0.[compliance_id] AS [compliance_id],
        t0.[date1] AS [date1],
        t0.[person_id] AS [person_id],
        t0.[Status_id] AS [Status_id],
        t0.[user_name] AS [user_name]
    FROM [tbl_careplus_audit_status] AS t0;

CREATE VIEW [qry_careplus_custom_reviews] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id],
        t0.[reviews_id] AS [reviews_id],
        t1.[reviews] AS [reviews],
        t1.[Position1] AS [Position1]
    FROM [tbl_careplus_store_reviews] AS t0 LEFT JOIN [tbl_careplus_reviews] AS t1 ON t0.[reviews_id] = t1.[reviews_id];

CREATE VIEW [qry_careplus_custom_risk] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id],
        t0.[risk_id] AS [risk_id],
        t1.[Risk] AS [Risk],
        t1.[Position1] AS [Position1]
    FROM [tbl_careplus_store_risk] AS t0 LEFT JOIN [tbl_careplus_risk] AS t1 ON t0.[risk_id] = t1.[risk_id];

CREATE VIEW [qry_careplus_custom_status] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id],
        t0.[status_id] AS [status_id],
        t1.[status] AS [status],
        t1.[Position1] AS [Position1]
    FROM [tbl_careplus_store_status] AS t0 LEFT JOIN [tbl_careplus_status] AS t1 ON t0.[status_id] = t1.[status_id];

CREATE VIEW [qry_careplus_dashboard_comment] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[comment_id] AS [comment_id],
        t0.[compliance_id] AS [compliance_id],
        t0.[description] AS [description],
        t2.[Name] AS [Name],
        t0.[person_id] AS [person_id],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Surname] AS [Surname],
        t2.[Surname_ID] AS [Surname_id]
    FROM (([tbl_careplus_store_comment] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_careplus_dashboard_event] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[event_date] AS [event_date],
        t0.[event_id] AS [event_id],
        t2.[Name] AS [Name],
        t0.[person_id] AS [person_id],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Surname] AS [Surname],
        t2.[Surname_ID] AS [Surname_id]
    FROM (([tbl_careplus_store_event] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_careplus_dashboard_procedure] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t2.[Name] AS [Name],
        t0.[person_id] AS [person_id],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[procedure_id] AS [procedure_id],
        t1.[Surname] AS [Surname],
        t2.[Surname_ID] AS [Surname_id]
    FROM (([tbl_careplus_store_procedure] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_careplus_dashboard_reviews] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t2.[Name] AS [Name],
        t0.[person_id] AS [person_id],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[reviews_id] AS [reviews_id],
        t1.[Surname] AS [Surname],
        t2.[Surname_ID] AS [Surname_id]
    FROM (([tbl_careplus_store_reviews] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_careplus_dashboard_risk] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t2.[Name] AS [Name],
        t0.[person_id] AS [person_id],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[risk_id] AS [risk_id],
        t1.[Surname] AS [Surname],
        t2.[Surname_ID] AS [Surname_id]
    FROM (([tbl_careplus_store_risk] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_careplus_dashboard_status] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t2.[Name] AS [Name],
        t0.[person_id] AS [person_id],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[status_id] AS [status_id],
        t1.[Surname] AS [Surname],
        t2.[Surname_ID] AS [Surname_id]
    FROM (([tbl_careplus_store_status] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_careplus_document_all_view] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[added_by] AS [added_by],
        t0.[added_time] AS [added_time],
        t0.[compliance_id] AS [compliance_id],
        t0.[Document_id] AS [Document_id],
        t0.[file_name] AS [file_name],
        t0.[file_title] AS [file_title],
        t0.[person_id] AS [person_id]
    FROM [tbl_careplus_store_document] AS t0;

-- qry_careplus_incident_export, _filters, _report_data and _statistics: a person's incident records with their details;
-- incident_status (the incident kind's id) also answers as incident_id, the id the ChildSafe statistics filter on.
CREATE VIEW [qry_careplus_incident_export] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id],
        t0.[Incident_date] AS [Incident_date],
        t0.[incident_id_in] AS [incident_id_in],
        t1.[incident_status] AS [incident_id],
        t1.[incident_status] AS [incident_status],
        t2.[Incident] AS [Incident],
        t1.[incident_time] AS [incident_time],
        t1.[Recorded_date] AS [Recorded_date],
        t1.[Recorded_time] AS [Recorded_time],
        t1.[recorded_by] AS [recorded_by],
        t1.[Investigated_by] AS [Investigated_by],
        t1.[incident_reported] AS [incident_reported],
        t1.[People_involved] AS [People_involved],
        t1.[Conclusion] AS [Conclusion]
    FROM (([tbl_careplus_incident_records] AS t0 LEFT JOIN [tbl_careplus_incident_details] AS t1 ON t0.[incident_id_in] = t1.[incident_id_in]) LEFT JOIN [tbl_careplus_incident] AS t2 ON t1.[incident_status] = t2.[Incident_Id]);

CREATE VIEW [qry_careplus_incident_filters] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id],
        t0.[Incident_date] AS [Incident_date],
        t0.[incident_id_in] AS [incident_id_in],
        t1.[incident_status] AS [incident_id],
        t1.[incident_status] AS [incident_status],
        t2.[Incident] AS [Incident],
        t1.[incident_time] AS [incident_time],
        t1.[Recorded_date] AS [Recorded_date],
        t1.[Recorded_time] AS [Recorded_time],
        t1.[recorded_by] AS [recorded_by],
        t1.[Investigated_by] AS [Investigated_by],
        t1.[incident_reported] AS [incident_reported],
        t1.[People_involved] AS [People_involved],
        t1.[Conclusion] AS [Conclusion]
    FROM (([tbl_careplus_incident_records] AS t0 LEFT JOIN [tbl_careplus_incident_details] AS t1 ON t0.[incident_id_in] = t1.[incident_id_in]) LEFT JOIN [tbl_careplus_incident] AS t2 ON t1.[incident_status] = t2.[Incident_Id]);

CREATE VIEW [qry_careplus_incident_records] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[Incident_date] AS [Incident_date],
        t0.[incident_id_in] AS [incident_id_in],
        t0.[person_id] AS [person_id]
    FROM [tbl_careplus_incident_records] AS t0;

CREATE VIEW [qry_careplus_incident_report_data] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id],
        t0.[Incident_date] AS [Incident_date],
        t0.[incident_id_in] AS [incident_id_in],
        t1.[incident_status] AS [incident_id],
        t1.[incident_status] AS [incident_status],
        t2.[Incident] AS [Incident],
        t1.[incident_time] AS [incident_time],
        t1.[Recorded_date] AS [Recorded_date],
        t1.[Recorded_time] AS [Recorded_time],
        t1.[recorded_by] AS [recorded_by],
        t1.[Investigated_by] AS [Investigated_by],
        t1.[incident_reported] AS [incident_reported],
        t1.[People_involved] AS [People_involved],
        t1.[Conclusion] AS [Conclusion]
    FROM (([tbl_careplus_incident_records] AS t0 LEFT JOIN [tbl_careplus_incident_details] AS t1 ON t0.[incident_id_in] = t1.[incident_id_in]) LEFT JOIN [tbl_careplus_incident] AS t2 ON t1.[incident_status] = t2.[Incident_Id]);

CREATE VIEW [qry_careplus_incident_statistics] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id],
        t0.[Incident_date] AS [Incident_date],
        t0.[incident_id_in] AS [incident_id_in],
        t1.[incident_status] AS [incident_id],
        t1.[incident_status] AS [incident_status],
        t2.[Incident] AS [Incident],
        t1.[incident_time] AS [incident_time],
        t1.[Recorded_date] AS [Recorded_date],
        t1.[Recorded_time] AS [Recorded_time],
        t1.[recorded_by] AS [recorded_by],
        t1.[Investigated_by] AS [Investigated_by],
        t1.[incident_reported] AS [incident_reported],
        t1.[People_involved] AS [People_involved],
        t1.[Conclusion] AS [Conclusion]
    FROM (([tbl_careplus_incident_records] AS t0 LEFT JOIN [tbl_careplus_incident_details] AS t1 ON t0.[incident_id_in] = t1.[incident_id_in]) LEFT JOIN [tbl_careplus_incident] AS t2 ON t1.[incident_status] = t2.[Incident_Id]);

CREATE VIEW [qry_careplus_load_comment] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[comment] AS [comment],
        t0.[comment_id] AS [comment_id],
        t0.[compliance_id] AS [compliance_id]
    FROM [tbl_careplus_comment] AS t0;

CREATE VIEW [qry_careplus_load_compliance] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance] AS [compliance],
        t0.[compliance_id] AS [compliance_id]
    FROM [tbl_careplus_compliance] AS t0;

CREATE VIEW [qry_careplus_load_event] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[event] AS [event],
        t0.[event_id] AS [event_id]
    FROM [tbl_careplus_event] AS t0;

CREATE VIEW [qry_careplus_load_incident] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[Incident] AS [Incident],
        t0.[Incident_Id] AS [Incident_Id]
    FROM [tbl_careplus_incident] AS t0;

CREATE VIEW [qry_careplus_load_procedure] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[procedure1] AS [procedure1],
        t0.[procedure_id] AS [procedure_id]
    FROM [tbl_careplus_procedure] AS t0;

CREATE VIEW [qry_careplus_load_reviews] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[reviews] AS [reviews],
        t0.[reviews_id] AS [reviews_id]
    FROM [tbl_careplus_reviews] AS t0;

CREATE VIEW [qry_careplus_load_risk] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[Risk] AS [Risk],
        t0.[Risk_id] AS [Risk_id]
    FROM [tbl_careplus_risk] AS t0;

CREATE VIEW [qry_careplus_load_status] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[status] AS [status],
        t0.[status_id] AS [status_id]
    FROM [tbl_careplus_status] AS t0;

CREATE VIEW [qry_careplus_referee_records] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id],
        t0.[referee_date] AS [referee_date],
        t0.[referee_id] AS [referee_id]
    FROM [tbl_careplus_referee_records] AS t0;

CREATE VIEW [qry_careplus_referee_report_data] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[compliance_id] AS [compliance_id],
        t0.[person_id] AS [person_id],
        t0.[referee_date] AS [referee_date],
        t0.[referee_id] AS [referee_id],
        t1.[Address] AS [Address],
        t1.[given_name] AS [given_name],
        t1.[Notes] AS [Notes],
        t1.[phone] AS [phone],
        t1.[surname] AS [surname]
    FROM [tbl_careplus_referee_records] AS t0 LEFT JOIN [tbl_careplus_referee_details] AS t1 ON t0.[referee_id] = t1.[referee_id];

CREATE VIEW [qry_custom_preview] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Decease] AS [decease],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [person_id],
        t0.[Position1] AS [position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_id]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_email_edit_family_details] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Family_email] AS [Family_email],
        t0.[surname_id] AS [Surname_ID]
    FROM [tbl_address] AS t0;

CREATE VIEW [qry_email_history] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[history_id] AS [history_id],
        t0.[Record] AS [Record]
    FROM [tbl_email_history] AS t0;

CREATE VIEW [qry_email_list_edit_individual_details] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Business_Email] AS [Business_Email],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Personal_Email] AS [Personal_Email],
        t1.[Position1] AS [Position1],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Surname_ID] AS [Surname_id]
    FROM ([tbl_personal_details] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]);

CREATE VIEW [qry_email_main_menu_group] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Business_Email] AS [Business_Email],
        t1.[Bussiness_email_hidden] AS [Bussiness_email_hidden],
        t1.[Email_hidden] AS [Email_hidden],
        t2.[Family_email] AS [Family_email],
        t2.[family_email_description] AS [family_email_description],
        t2.[Family_email_hidden] AS [Family_email_hidden],
        t3.[Name] AS [Name],
        t1.[other_surname] AS [other_surname],
        t0.[Person_ID] AS [Person_ID],
        t1.[Personal_Email] AS [Personal_Email],
        t3.[Position1] AS [Position1],
        t3.[preferred_name] AS [preferred_name],
        t3.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t4.[Surname] AS [Surname],
        t1.[surname_hidden] AS [surname_hidden],
        t0.[Surname_ID] AS [Surname_id]
    FROM (((([tbl_people] AS t0 LEFT JOIN [tbl_personal_details] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_address] AS t2 ON t0.[Surname_ID] = t2.[surname_id]) LEFT JOIN [tbl_people] AS t3 ON t0.[Person_ID] = t3.[Person_ID]) LEFT JOIN [tbl_surname] AS t4 ON t0.[Surname_ID] = t4.[Surname_ID]);

CREATE VIEW [qry_email_queue_load_names] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Business_Email] AS [Business_email],
        t2.[Family_email] AS [Family_email],
        t1.[Name] AS [Name],
        t0.[Personal_Email] AS [Personal_email],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t3.[Surname] AS [Surname]
    FROM ((([tbl_personal_details] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_address] AS t2 ON t1.[Surname_ID] = t2.[surname_id]) LEFT JOIN [tbl_surname] AS t3 ON t1.[Surname_ID] = t3.[Surname_ID])
    ORDER BY t3.[Surname], t1.[Name];

CREATE VIEW [qry_email_search] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[business_email] AS [business_email],
        t0.[family_email] AS [family_email],
        t0.[person_id] AS [person_id],
        t0.[personal_email] AS [personal_email]
    FROM [tbl_email_memory] AS t0;

CREATE VIEW [qry_family_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[family_group_ID] AS [family_group_ID],
        t0.[Surname_ID] AS [Surname_ID]
    FROM [tbl_family_group] AS t0;

CREATE VIEW [qry_family_date_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[family_date_ID] AS [family_date_ID],
        t0.[Family_Date_tagged] AS [Family_Date_tagged],
        t0.[Surname_ID] AS [Surname_ID]
    FROM [tbl_family_date] AS t0;

CREATE VIEW [qry_family_date_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Date_Description] AS [Date_Description],
        t0.[fam_date_id] AS [fam_date_id],
        t0.[Position1] AS [Position1]
    FROM [tbl_family_date_setup] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_family_date_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Date_Description] AS [Date_Description],
        t0.[Family_date] AS [Family_date],
        t0.[family_date_ID] AS [family_date_ID],
        t0.[Family_Date_tagged] AS [Family_Date_tagged],
        t0.[Surname_ID] AS [Surname_ID]
    FROM [tbl_family_date] AS t0 LEFT JOIN [tbl_family_date_setup] AS t1 ON t0.[family_date_ID] = t1.[fam_date_id];

CREATE VIEW [qry_family_group_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Family_Group_Id] AS [family_group_ID],
        t0.[Group1] AS [Group1],
        t0.[Position1] AS [Position1]
    FROM [tbl_family_group_setup] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_family_group_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[family_group_ID] AS [family_group_ID],
        t1.[Group1] AS [Group1],
        t0.[Surname_ID] AS [Surname_ID]
    FROM [tbl_family_group] AS t0 LEFT JOIN [tbl_family_group_setup] AS t1 ON t0.[family_group_ID] = t1.[Family_Group_Id];

CREATE VIEW [qry_filter10_occupation] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[Occupation_id] AS [occupation_id]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_occupation] AS f0 ON t0.[Person_ID] = f0.[Person_ID];

CREATE VIEW [qry_filter11_suburb] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[Suburb_ID] AS [suburb_id],
        f0.[suburb] AS [suburb],
        f0.[postcode_var] AS [postcode_var],
        f0.[Type] AS [Type]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_suburb] AS f0 ON t0.[Surname_ID] = f0.[Surname_ID];

CREATE VIEW [qry_filter13_medical] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[Medical_ID] AS [medical_id],
        f0.[Medical_Notes] AS [medical_notes]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_medical] AS f0 ON t0.[Person_ID] = f0.[Person_ID];

CREATE VIEW [qry_filter14_relationship] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[Relationship_ID] AS [relationship_id]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_relationship] AS f0 ON t0.[Person_ID] = f0.[Person_ID];

CREATE VIEW [qry_filter15_lists] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[List_id] AS [list_id]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_list_groups] AS f0 ON t0.[Person_ID] = f0.[Person_ID];

CREATE VIEW [qry_filter1_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_filter2_status] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[Status_ID] AS [status_id]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_status] AS f0 ON t0.[Person_ID] = f0.[Person_ID];

CREATE VIEW [qry_filter3_in_group] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[Group_ID] AS [group_id]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_group] AS f0 ON t0.[Person_ID] = f0.[Person_ID];

CREATE VIEW [qry_filter4_family_group] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[family_group_ID] AS [family_group_id]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_family_group] AS f0 ON t0.[Surname_ID] = f0.[Surname_ID];

CREATE VIEW [qry_filter5_ministry] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[Ministry_ID] AS [ministry_id],
        f0.[Ministry_Type] AS [ministry_type]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_ministry] AS f0 ON t0.[Person_ID] = f0.[Person_ID];

CREATE VIEW [qry_filter7_in_date] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[in_date_id] AS [in_date_id],
        f0.[In_Date_Tagged] AS [in_date_tagged],
        f0.[In_Date] AS [In_Date]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_individual_date] AS f0 ON t0.[Person_ID] = f0.[Person_ID];

CREATE VIEW [qry_filter8_family_date] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[family_date_ID] AS [family_date_id],
        f0.[Family_Date_tagged] AS [family_date_tagged],
        f0.[Family_date] AS [Family_Date]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_family_date] AS f0 ON t0.[Surname_ID] = f0.[Surname_ID];

CREATE VIEW [qry_filter9_flexi] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[flexi_id] AS [flexi_id],
        f0.[Flexi_tagged] AS [flexi_tagged],
        f0.[Flexi_Field] AS [Flexi_Field]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_flexi] AS f0 ON t0.[Person_ID] = f0.[Person_ID];

CREATE VIEW [qry_filter_check_null_suburb] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Suburb_ID] AS [Suburb_ID],
        t0.[Surname_ID] AS [Surname_ID],
        t0.[suburb] AS [suburb],
        t0.[postcode_var] AS [postcode_var]
    FROM [tbl_suburb] AS t0
    WHERE t0.[suburb] IS NOT NULL AND t0.[suburb] <> '';

CREATE VIEW [qry_filter_everything] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[Status_ID] AS [status_id],
        f1.[Group_ID] AS [group_id],
        f2.[Ministry_ID] AS [ministry_id],
        f2.[Ministry_Type] AS [ministry_type],
        f3.[in_date_id] AS [in_date_id],
        f3.[In_Date_Tagged] AS [in_date_tagged],
        f3.[In_Date] AS [In_Date],
        f4.[flexi_id] AS [flexi_id],
        f4.[Flexi_tagged] AS [flexi_tagged],
        f4.[Flexi_Field] AS [Flexi_Field],
        f5.[family_group_ID] AS [family_group_id],
        f6.[family_date_ID] AS [family_date_id],
        f6.[Family_Date_tagged] AS [family_date_tagged],
        f6.[Family_date] AS [Family_Date],
        f7.[Occupation_id] AS [occupation_id],
        f8.[Suburb_ID] AS [suburb_id],
        f8.[suburb] AS [suburb],
        f8.[postcode_var] AS [postcode_var],
        f8.[Type] AS [Type],
        f9.[Medical_ID] AS [medical_id],
        f9.[Medical_Notes] AS [medical_notes],
        f10.[Relationship_ID] AS [relationship_id],
        f11.[List_id] AS [list_id]
    FROM ((((((((((((([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_status] AS f0 ON t0.[Person_ID] = f0.[Person_ID]) LEFT JOIN [tbl_group] AS f1 ON t0.[Person_ID] = f1.[Person_ID]) LEFT JOIN [tbl_ministry] AS f2 ON t0.[Person_ID] = f2.[Person_ID]) LEFT JOIN [tbl_individual_date] AS f3 ON t0.[Person_ID] = f3.[Person_ID]) LEFT JOIN [tbl_flexi] AS f4 ON t0.[Person_ID] = f4.[Person_ID]) LEFT JOIN [tbl_family_group] AS f5 ON t0.[Surname_ID] = f5.[Surname_ID]) LEFT JOIN [tbl_family_date] AS f6 ON t0.[Surname_ID] = f6.[Surname_ID]) LEFT JOIN [tbl_occupation] AS f7 ON t0.[Person_ID] = f7.[Person_ID]) LEFT JOIN [tbl_suburb] AS f8 ON t0.[Surname_ID] = f8.[Surname_ID]) LEFT JOIN [tbl_medical] AS f9 ON t0.[Person_ID] = f9.[Person_ID]) LEFT JOIN [tbl_relationship] AS f10 ON t0.[Person_ID] = f10.[Person_ID]) LEFT JOIN [tbl_list_groups] AS f11 ON t0.[Person_ID] = f11.[Person_ID];

CREATE VIEW [qry_filter_everything_age] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID];

CREATE VIEW [qry_filter_everything_personal_date] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[in_date_id] AS [in_date_id],
        f0.[In_Date_Tagged] AS [in_date_tagged],
        f0.[In_Date] AS [In_Date],
        f1.[family_date_ID] AS [family_date_id],
        f1.[Family_Date_tagged] AS [family_date_tagged],
        f1.[Family_date] AS [Family_Date],
        f2.[Date1] AS [date1],
        f3.[event_date] AS [event_date],
        CAST(strftime('%m', t2.[Birthdate]) AS INTEGER) AS [birthdate_month],
        CAST(strftime('%d', t2.[Birthdate]) AS INTEGER) AS [birthdate_day],
        CAST(strftime('%m', t1.[Created]) AS INTEGER) AS [created_month],
        CAST(strftime('%d', t1.[Created]) AS INTEGER) AS [created_day],
        CAST(strftime('%m', t1.[Last_Edit]) AS INTEGER) AS [last_edit_month],
        CAST(strftime('%d', t1.[Last_Edit]) AS INTEGER) AS [last_edit_day],
        CAST(strftime('%m', f0.[In_Date]) AS INTEGER) AS [In_month],
        CAST(strftime('%d', f0.[In_Date]) AS INTEGER) AS [In_day],
        CAST(strftime('%m', f1.[Family_date]) AS INTEGER) AS [family_month],
        CAST(strftime('%d', f1.[Family_date]) AS INTEGER) AS [family_day],
        CAST(strftime('%m', f2.[Date1]) AS INTEGER) AS [visit_month],
        CAST(strftime('%d', f2.[Date1]) AS INTEGER) AS [visit_day],
        CAST(strftime('%m', f3.[event_date]) AS INTEGER) AS [event_month],
        CAST(strftime('%d', f3.[event_date]) AS INTEGER) AS [event_day]
    FROM ((((([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_individual_date] AS f0 ON t0.[Person_ID] = f0.[Person_ID]) LEFT JOIN [tbl_family_date] AS f1 ON t0.[Surname_ID] = f1.[Surname_ID]) LEFT JOIN [tbl_visitation] AS f2 ON t0.[Surname_ID] = f2.[Surname_ID]) LEFT JOIN [tbl_events] AS f3 ON t0.[Surname_ID] = f3.[Surname_ID];

CREATE VIEW [qry_filter_everything_personal_sort] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Active] AS [Active],
        t0.[Archive] AS [Archive],
        t1.[Condition] AS [Condition],
        t0.[Contact] AS [Contact],
        t0.[Decease] AS [Decease],
        t0.[Marital] AS [Marital],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t0.[Privacy] AS [Privacy],
        t0.[Prospect] AS [Prospect],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID],
        t1.[Created] AS [Created],
        t1.[Last_Edit] AS [Last_Edit],
        t2.[Birthdate] AS [Birthdate],
        t2.[Gender] AS [Gender],
        t2.[other_surname] AS [other_surname],
        t2.[School_Year] AS [School_Year],
        t2.[surname_hidden] AS [surname_hidden],
        f0.[Suburb_ID] AS [suburb_id],
        f0.[suburb] AS [suburb],
        f0.[postcode_var] AS [postcode_var],
        f0.[Type] AS [Type],
        CAST(strftime('%m', t2.[Birthdate]) AS INTEGER) AS [birthdate_month],
        CAST(strftime('%d', t2.[Birthdate]) AS INTEGER) AS [birthdate_day]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_suburb] AS f0 ON t0.[Surname_ID] = f0.[Surname_ID];

CREATE VIEW [qry_finance_data] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Data] AS [Data],
        t0.[finance_date_id] AS [finance_date_id],
        t1.[Finance_project_id] AS [finance_project_id],
        t0.[person_id] AS [person_id]
    FROM ([tbl_finance_data] AS t0 LEFT JOIN [tbl_finance_date] AS t1 ON t0.[finance_date_id] = t1.[Finance_date_id]);

CREATE VIEW [qry_finance_individual_analysis] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Data] AS [Data],
        t1.[finance_date] AS [finance_date],
        t1.[Finance_project_id] AS [finance_project_id],
        t0.[person_id] AS [person_id]
    FROM ([tbl_finance_data] AS t0 LEFT JOIN [tbl_finance_date] AS t1 ON t0.[finance_date_id] = t1.[Finance_date_id]);

CREATE VIEW [qry_finance_load_dates] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[finance_date] AS [finance_date],
        t0.[Finance_date_id] AS [Finance_date_id],
        t0.[Finance_project_id] AS [Finance_project_id]
    FROM [tbl_finance_date] AS t0;

CREATE VIEW [qry_finance_load_project] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[finance_project] AS [finance_project],
        t0.[finance_project_id] AS [finance_project_id]
    FROM [tbl_finance_project] AS t0;

CREATE VIEW [qry_finance_memo] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[finance_date] AS [finance_date],
        t0.[Finance_date_id] AS [Finance_date_id],
        t1.[Finance_project_id] AS [Finance_project_id],
        t0.[Notes] AS [Notes]
    FROM [tbl_finance_memo] AS t0 INNER JOIN [tbl_finance_date] AS t1 ON t0.[Finance_date_id] = t1.[Finance_date_id];

CREATE VIEW [qry_finance_pin_order] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Data] AS [Data],
        t0.[Person_id] AS [Person_id],
        t0.[personal_pin] AS [personal_pin]
    FROM ([tbl_pin] AS t0 LEFT JOIN [tbl_finance_data] AS t1 ON t0.[Person_id] = t1.[person_id]);

CREATE VIEW [qry_flexi_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[flexi_id] AS [flexi_id],
        t0.[Flexi_tagged] AS [Flexi_tagged],
        t0.[Person_ID] AS [Person_ID]
    FROM [tbl_flexi] AS t0;

CREATE VIEW [qry_flexi_description_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Flexi_Description] AS [Flexi_Description],
        t0.[Flexi_ID] AS [Flexi_ID],
        t0.[position1] AS [Position1]
    FROM [tbl_flexi_description] AS t0 ORDER BY t0.[position1];

CREATE VIEW [qry_flexi_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Flexi] AS [Flexi],
        t0.[Flexi_Id] AS [Flexi_Id],
        t0.[Position1] AS [Position1]
    FROM [tbl_flexi_setup] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_flexi_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Flexi] AS [flexi],
        t0.[Flexi_Field] AS [Flexi_Field],
        t0.[flexi_id] AS [flexi_id],
        t0.[Flexi_tagged] AS [Flexi_tagged],
        t0.[Person_ID] AS [Person_ID]
    FROM [tbl_flexi] AS t0 LEFT JOIN [tbl_flexi_setup] AS t1 ON t0.[flexi_id] = t1.[Flexi_Id];

CREATE VIEW [qry_group_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Group_ID] AS [Group_ID],
        t0.[Person_ID] AS [Person_ID],
        t1.[Position1] AS [position1],
        t1.[Surname_ID] AS [surname_id]
    FROM ([tbl_group] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]);

CREATE VIEW [qry_group_edit_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Condition] AS [condition],
        t0.[Archive] AS [Archive],
        t0.[Decease] AS [Decease],
        t0.[Prospect] AS [Prospect],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Position1] AS [Position1],
        t1.[Primary_Name] AS [Primary_Name],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID])
    ORDER BY t1.[Surname], t0.[Surname_ID], t0.[Position1];

-- The family lists' views (qry_group_edit_load2, _family, _family2, _all_family, qry_legend_family, _family2, _family_date)
-- list a family's adults (Position1 1 and 2), whom Sort_Family_Names joins as "Surname A & B".
CREATE VIEW [qry_group_edit_load2] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Condition] AS [condition],
        t0.[Archive] AS [Archive],
        t0.[Decease] AS [Decease],
        t0.[Prospect] AS [Prospect],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Position1] AS [Position1],
        t1.[Primary_Name] AS [Primary_Name],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID])
    WHERE t0.[Position1] = 1 OR t0.[Position1] = 2 ORDER BY t1.[Surname], t0.[Surname_ID], t0.[Position1];

CREATE VIEW [qry_group_edit_load_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Condition] AS [condition],
        t0.[Archive] AS [Archive],
        t0.[Decease] AS [Decease],
        t0.[Prospect] AS [Prospect],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Position1] AS [Position1],
        t1.[Primary_Name] AS [Primary_Name],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID])
    ORDER BY t1.[Surname], t0.[Surname_ID], t0.[Position1];

CREATE VIEW [qry_group_edit_load_family] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Condition] AS [condition],
        t0.[Archive] AS [Archive],
        t0.[Decease] AS [Decease],
        t0.[Prospect] AS [Prospect],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Position1] AS [Position1],
        t1.[Primary_Name] AS [Primary_Name],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID])
    WHERE t0.[Position1] = 1 OR t0.[Position1] = 2 ORDER BY t1.[Surname], t0.[Surname_ID], t0.[Position1];

CREATE VIEW [qry_group_edit_load_family2] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Condition] AS [condition],
        t0.[Archive] AS [Archive],
        t0.[Decease] AS [Decease],
        t0.[Prospect] AS [Prospect],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Position1] AS [Position1],
        t1.[Primary_Name] AS [Primary_Name],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID])
    WHERE t0.[Position1] = 1 OR t0.[Position1] = 2 ORDER BY t1.[Surname], t0.[Surname_ID], t0.[Position1];

CREATE VIEW [qry_group_edit_load_all_family] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Condition] AS [condition],
        t0.[Archive] AS [Archive],
        t0.[Decease] AS [Decease],
        t0.[Prospect] AS [Prospect],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Position1] AS [Position1],
        t1.[Primary_Name] AS [Primary_Name],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID])
    WHERE t0.[Position1] = 1 OR t0.[Position1] = 2 ORDER BY t1.[Surname], t0.[Surname_ID], t0.[Position1];

CREATE VIEW [qry_group_edit_load_family_group] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[family_group_ID] AS [family_group_ID],
        t1.[Name] AS [Name],
        t1.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Position1] AS [Position1],
        t2.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_family_group] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_surname] AS t2 ON t0.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_group_edit_load_family_group_with_decease] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Archive] AS [Archive],
        t1.[Decease] AS [Decease],
        t0.[family_group_ID] AS [family_group_ID],
        t1.[Name] AS [Name],
        t1.[Position1] AS [Position1],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_family_group] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_surname] AS t2 ON t0.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_group_history_group_records] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[date_in] AS [date_in],
        t0.[date_out] AS [date_out],
        t0.[group_id] AS [group_id],
        t0.[history_id] AS [history_id],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Surname] AS [Surname]
    FROM (([tbl_group_history] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[Person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_group_history_records] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[date_in] AS [date_in],
        t0.[date_out] AS [date_out],
        t0.[group_id] AS [group_id],
        t1.[group1] AS [group1],
        t0.[history_id] AS [history_id],
        t0.[Person_id] AS [Person_id]
    FROM ([tbl_group_history] AS t0 LEFT JOIN [tbl_group_setup] AS t1 ON t0.[group_id] = t1.[group_id]);

CREATE VIEW [qry_group_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[group1] AS [group1],
        t0.[group_id] AS [group_id]
    FROM [tbl_group_setup] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_group_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[group1] AS [Group1],
        t0.[Group_ID] AS [Group_ID],
        t0.[Person_ID] AS [Person_ID]
    FROM [tbl_group] AS t0 LEFT JOIN [tbl_group_setup] AS t1 ON t0.[Group_ID] = t1.[Group_Id];

CREATE VIEW [qry_group_setup] AS
    SELECT t0.*
    FROM [tbl_group_setup] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_in_date_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[in_date_id] AS [in_date_id],
        t0.[in_date_tagged] AS [in_date_tagged],
        t0.[person_id] AS [person_id]
    FROM [tbl_individual_date] AS t0;

CREATE VIEW [qry_individual_date_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Date_Description] AS [Date_Description],
        t0.[in_date_id] AS [in_date_id],
        t0.[Position1] AS [Position1]
    FROM [tbl_individual_date_setup] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_individual_date_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Date_Description] AS [Date_Description],
        t0.[In_Date] AS [In_Date],
        t0.[in_date_id] AS [in_date_id],
        t0.[In_Date_Tagged] AS [In_Date_Tagged],
        t0.[Person_ID] AS [Person_ID]
    FROM [tbl_individual_date] AS t0 LEFT JOIN [tbl_individual_date_setup] AS t1 ON t0.[in_date_id] = t1.[in_date_id];

CREATE VIEW [qry_legend_email_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t0.[List_id] AS [List_id],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_list_groups] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_legend_family] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[family_group_ID] AS [family_group_ID],
        t1.[Condition] AS [condition],
        t0.[Archive] AS [Archive],
        t0.[Decease] AS [Decease],
        t0.[Prospect] AS [Prospect],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) INNER JOIN [tbl_family_group] AS t2 ON t0.[Surname_ID] = t2.[Surname_ID])
    WHERE t0.[Position1] = 1 OR t0.[Position1] = 2 ORDER BY t1.[Surname], t0.[Surname_ID], t0.[Position1];

CREATE VIEW [qry_legend_family2] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[family_group_ID] AS [family_group_ID],
        t1.[Condition] AS [condition],
        t0.[Archive] AS [Archive],
        t0.[Decease] AS [Decease],
        t0.[Prospect] AS [Prospect],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Primary_Name] AS [Primary_Name],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) INNER JOIN [tbl_family_group] AS t2 ON t0.[Surname_ID] = t2.[Surname_ID])
    WHERE t0.[Position1] = 1 OR t0.[Position1] = 2 ORDER BY t1.[Surname], t0.[Surname_ID], t0.[Position1];

CREATE VIEW [qry_legend_family_date] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t0.[Family_date] AS [Family_date],
        t0.[family_date_ID] AS [family_date_ID],
        t0.[Family_Date_tagged] AS [Family_Date_tagged],
        t1.[Name] AS [Name],
        t1.[Person_ID] AS [Person_ID],
        t1.[Position1] AS [Position1],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_family_date] AS t0 INNER JOIN [tbl_people] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_surname] AS t2 ON t0.[Surname_ID] = t2.[Surname_ID])
    WHERE t1.[Position1] = 1 OR t1.[Position1] = 2 ORDER BY t2.[Surname], t0.[Surname_ID], t1.[Position1];

CREATE VIEW [qry_legend_flexi] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t0.[Flexi_Field] AS [Flexi_Field],
        t0.[flexi_id] AS [flexi_id],
        t0.[Flexi_tagged] AS [Flexi_tagged],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_flexi] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_legend_group] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t0.[Group_ID] AS [Group_ID],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [surname_id]
    FROM (([tbl_group] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_legend_individual_dates] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t0.[In_Date] AS [In_Date],
        t0.[in_date_id] AS [in_date_id],
        t0.[In_Date_Tagged] AS [In_Date_Tagged],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_individual_date] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_legend_medical] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t0.[Medical_ID] AS [Medical_ID],
        t0.[Medical_Notes] AS [Medical_Notes],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_medical] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_legend_ministry] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t0.[Ministry_ID] AS [Ministry_ID],
        t0.[Ministry_Type] AS [Ministry_Type],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_ministry] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_legend_occupation] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t1.[Name] AS [Name],
        t0.[Occupation_id] AS [Occupation_id],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_occupation] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_legend_relationship] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Relationship_ID] AS [Relationship_ID],
        t0.[Relationship_Key_id] AS [Relationship_Key_id],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_relationship] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_legend_sms_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t0.[List_id] AS [List_id],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_list_groups] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_legend_status] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Decease] AS [Decease],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Status_ID] AS [Status_ID],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [Surname_ID]
    FROM (([tbl_status] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_library_asset_catagory_find] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[asset_id] AS [asset_id],
        t1.[catagory] AS [catagory],
        t0.[catagory_id] AS [catagory_id]
    FROM ([tbl_library_asset_catagory] AS t0 LEFT JOIN [tbl_library_catagory] AS t1 ON t0.[catagory_id] = t1.[catagory_id]);

CREATE VIEW [qry_library_asset_history] AS
    SELECT t1.[asset_id] AS [Asset_id],
        t1.[Dummy_Key] AS [Dummy_Key],
        t0.[ISBN] AS [ISBN],
        t0.[Library_id] AS [Library_id],
        t1.[Loan_Date] AS [Loan_Date],
        t1.[Loan_Return] AS [Loan_Return],
        t3.[Name] AS [Name],
        t1.[Person_id] AS [Person_id],
        t3.[preferred_name] AS [preferred_name],
        t3.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t3.[Surname_ID] AS [Surname_id],
        t0.[Title] AS [Title]
    FROM ((([tbl_library_history] AS t1 LEFT JOIN [tbl_library_asset] AS t0 ON t1.[asset_id] = t0.[Asset_id]) LEFT JOIN [tbl_people] AS t3 ON t1.[Person_id] = t3.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t3.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_library_asset_history_report] AS
    SELECT t0.*,
        t1.[Title] AS [Title],
        t1.[Library_id] AS [library_id],
        t1.[resource_id] AS [resource_id],
        t1.[edition] AS [edition],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname_ID] AS [Surname_id],
        t2.[Position1] AS [Position1],
        t4.[Surname] AS [Surname],
        t4.[Primary_Name] AS [Primary_name]
    FROM (([tbl_library_history] AS t0 LEFT JOIN [tbl_library_asset] AS t1 ON t0.[asset_id] = t1.[Asset_id]) LEFT JOIN [tbl_people] AS t2 ON t0.[Person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t4 ON t2.[Surname_ID] = t4.[Surname_ID];

CREATE VIEW [qry_library_asset_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Asset_id] AS [Asset_id],
        t0.[Author] AS [Author],
        t0.[Bar_Code_print] AS [Bar_Code_print],
        t0.[Comment] AS [Comment],
        t0.[Date1] AS [Date1],
        t0.[edition] AS [edition],
        t0.[ISBN] AS [ISBN],
        t0.[Library_id] AS [Library_id],
        t0.[loan_days] AS [loan_days],
        t0.[resource_id] AS [resource_id],
        t0.[Status] AS [Status],
        t0.[Title] AS [Title]
    FROM [tbl_library_asset] AS t0;

CREATE VIEW [qry_library_asset_load_catagory] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Asset_id] AS [asset_id],
        t0.[Author] AS [Author],
        t2.[catagory] AS [catagory],
        t1.[catagory_id] AS [catagory_id],
        t0.[Comment] AS [Comment],
        t0.[Date1] AS [Date1],
        t0.[edition] AS [edition],
        t0.[ISBN] AS [ISBN],
        t0.[Library_id] AS [Library_id],
        t0.[loan_days] AS [Loan_days],
        t0.[resource_id] AS [resource_id],
        t0.[Status] AS [status],
        t0.[Title] AS [title]
    FROM (([tbl_library_asset] AS t0 LEFT JOIN [tbl_library_asset_catagory] AS t1 ON t0.[Asset_id] = t1.[asset_id]) LEFT JOIN [tbl_library_catagory] AS t2 ON t1.[catagory_id] = t2.[catagory_id])
    ORDER BY t0.[Asset_id];

CREATE VIEW [qry_library_asset_loan_find] AS
    SELECT t0.*,
        t2.[Surname] AS [Surname]
    FROM (([tbl_library_loan] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[person_id] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_library_assets_on_hold] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[asset_id] AS [asset_id],
        t1.[Library_id] AS [Library_id],
        t2.[Loan_date] AS [Loan_date],
        t1.[loan_days] AS [Loan_days],
        t0.[Person_id] AS [Person_id],
        t1.[Title] AS [title]
    FROM (([tbl_library_on_hold] AS t0 LEFT JOIN [tbl_library_asset] AS t1 ON t0.[asset_id] = t1.[Asset_id]) LEFT JOIN [tbl_library_duplicate] AS t2 ON t0.[asset_id] = t2.[asset_id]);

CREATE VIEW [qry_library_assets_on_loan] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[asset_id] AS [asset_id],
        t1.[Library_id] AS [Library_id],
        t0.[person_id] AS [person_id],
        t1.[Title] AS [Title]
    FROM ([tbl_library_loan] AS t0 LEFT JOIN [tbl_library_asset] AS t1 ON t0.[asset_id] = t1.[Asset_id]);

CREATE VIEW [qry_library_catagory_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[catagory] AS [catagory],
        t0.[catagory_id] AS [catagory_id],
        t0.[library_id] AS [library_id]
    FROM [tbl_library_catagory] AS t0;

CREATE VIEW [qry_library_check_loan_amount] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Library_id] AS [Library_id],
        t0.[person_id] AS [person_id]
    FROM ([tbl_library_loan] AS t0 LEFT JOIN [tbl_library_asset] AS t1 ON t0.[asset_id] = t1.[Asset_id]);

CREATE VIEW [qry_library_loan_check] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[asset_id] AS [asset_id],
        t0.[Loan_Date] AS [Loan_Date],
        t0.[loan_days] AS [loan_days],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[person_id] AS [person_id],
        t1.[Surname] AS [Surname]
    FROM (([tbl_library_loan] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_library_name_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[borrow_amount] AS [borrow_amount],
        t0.[library_ID] AS [library_ID],
        t0.[library_name] AS [library_name]
    FROM [tbl_library_name] AS t0;

CREATE VIEW [qry_library_on_hold_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[asset_id] AS [asset_id],
        t0.[email_sent] AS [email_sent],
        t1.[Name] AS [name],
        t0.[on_hold_date] AS [on_hold_date],
        t0.[Person_id] AS [Person_id],
        t0.[phone_call] AS [phone_call],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[sms_sent] AS [sms_sent],
        t2.[Surname] AS [surname],
        t1.[Surname_ID] AS [surname_id]
    FROM (([tbl_library_on_hold] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_id] = t1.[Person_id]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_library_on_hold_people_family_details] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[family_Mobile] AS [family_Mobile],
        t0.[Person_id] AS [Person_id],
        t1.[phone] AS [phone]
    FROM (([tbl_library_on_hold] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[Person_id] = t2.[Person_ID]) LEFT JOIN [tbl_address] AS t1 ON t2.[Surname_ID] = t1.[surname_id]);

CREATE VIEW [qry_library_on_hold_total] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Library_id] AS [Library_id]
    FROM ([tbl_library_on_hold] AS t0 LEFT JOIN [tbl_library_asset] AS t1 ON t0.[asset_id] = t1.[Asset_id]);

CREATE VIEW [qry_library_on_loan] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[asset_id] AS [asset_id],
        t1.[ISBN] AS [ISBN],
        t1.[Library_id] AS [Library_id],
        t0.[Loan_Date] AS [Loan_Date],
        t0.[loan_days] AS [Loan_days],
        t3.[Name] AS [name],
        t0.[person_id] AS [Person_id],
        t3.[preferred_name] AS [preferred_name],
        t3.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [surname],
        t3.[Surname_ID] AS [surname_id],
        t1.[Title] AS [title]
    FROM (([tbl_library_loan] AS t0 LEFT JOIN [tbl_library_asset] AS t1 ON t0.[asset_id] = t1.[Asset_id]) LEFT JOIN [tbl_people] AS t3 ON t0.[person_id] = t3.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t3.[Surname_ID] = t2.[Surname_ID];

CREATE VIEW [qry_library_on_loan_report] AS
    SELECT t0.*,
        t1.[Title] AS [Title],
        t1.[Library_id] AS [library_id],
        t1.[resource_id] AS [resource_id],
        t1.[edition] AS [edition],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname_ID] AS [Surname_id],
        t2.[Position1] AS [Position1],
        t4.[Surname] AS [Surname],
        t4.[Primary_Name] AS [Primary_name],
        datetime(t0.[Loan_Date], '+' || t0.[loan_days] || ' days') AS [Due_Date]
    FROM (([tbl_library_loan] AS t0 LEFT JOIN [tbl_library_asset] AS t1 ON t0.[asset_id] = t1.[Asset_id]) LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t4 ON t2.[Surname_ID] = t4.[Surname_ID];

CREATE VIEW [qry_library_on_loan_total] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Library_id] AS [Library_id],
        t0.[Loan_Date] AS [Loan_Date],
        t0.[loan_days] AS [loan_days]
    FROM ([tbl_library_loan] AS t0 LEFT JOIN [tbl_library_asset] AS t1 ON t0.[asset_id] = t1.[Asset_id]);

CREATE VIEW [qry_library_reserve_report] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[asset_id] AS [asset_id],
        t0.[Person_id] AS [Person_id],
        t0.[email_sent] AS [email_sent],
        t0.[on_hold_date] AS [on_hold_date],
        t0.[phone_call] AS [phone_call],
        t0.[sms_sent] AS [sms_sent],
        t2.[Surname_ID] AS [surname_id],
        t2.[Name] AS [name],
        t3.[Surname] AS [surname],
        t1.[Title] AS [Title],
        t1.[Library_id] AS [library_id],
        t1.[resource_id] AS [resource_id],
        t1.[Status] AS [status],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden]
    FROM ((([tbl_library_on_hold] AS t0 LEFT JOIN [tbl_library_asset] AS t1 ON t0.[asset_id] = t1.[Asset_id]) LEFT JOIN [tbl_people] AS t2 ON t0.[Person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t3 ON t2.[Surname_ID] = t3.[Surname_ID]);

CREATE VIEW [qry_library_reserved_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[asset_id] AS [asset_id],
        t0.[email_sent] AS [email_sent],
        t1.[ISBN] AS [ISBN],
        t1.[Library_id] AS [Library_id],
        t2.[Name] AS [name],
        t0.[on_hold_date] AS [on_hold_date],
        t0.[Person_id] AS [Person_id],
        t0.[phone_call] AS [phone_call],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[sms_sent] AS [sms_sent],
        t1.[Status] AS [status],
        t3.[Surname] AS [surname],
        t2.[Surname_ID] AS [surname_id],
        t1.[Title] AS [title]
    FROM ((([tbl_library_on_hold] AS t0 LEFT JOIN [tbl_library_asset] AS t1 ON t0.[asset_id] = t1.[Asset_id]) LEFT JOIN [tbl_people] AS t2 ON t0.[Person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t3 ON t2.[Surname_ID] = t3.[Surname_ID]);

CREATE VIEW [qry_library_resource_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[borrowing_period] AS [borrowing_period],
        t0.[library_id] AS [library_id],
        t0.[resource] AS [resource],
        t0.[resource_id] AS [resource_id]
    FROM [tbl_library_resource] AS t0;

CREATE VIEW [qry_library_who_borrowed] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[asset_id] AS [asset_id],
        t0.[Loan_Date] AS [Loan_Date],
        t0.[loan_days] AS [loan_days],
        t0.[person_id] AS [person_id],
        t1.[Name] AS [Name],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname]
    FROM (([tbl_library_loan] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[person_id] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_list_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[forced_list] AS [forced_list],
        t0.[forced_person] AS [forced_person],
        t0.[List_id] AS [List_id],
        t0.[Person_ID] AS [Person_ID],
        t2.[Surname] AS [surname],
        t1.[Surname_ID] AS [surname_id]
    FROM (([tbl_list_groups] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID]);

CREATE VIEW [qry_list_quick_sms] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[list_id] AS [list_id],
        t1.[Name] AS [Name],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [surname_ID]
    FROM (([tbl_list_groups] AS t0 INNER JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID])
    ORDER BY t2.[Surname], t1.[Surname_ID], t1.[Position1];

CREATE VIEW [qry_lists_editor_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[list_id] AS [list_id],
        t0.[list_name] AS [list_name],
        t0.[list_type] AS [list_type],
        t1.[Person_ID] AS [Person_ID]
    FROM ([tbl_list_name] AS t0 LEFT JOIN [tbl_list_groups] AS t1 ON t0.[list_id] = t1.[List_id]);

CREATE VIEW [qry_load_master_duty] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[master_duty] AS [master_duty],
        t0.[master_duty_id] AS [master_duty_id]
    FROM [tbl_roster_master_duty] AS t0;

CREATE VIEW [qry_locked_careplus] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[compliance] AS [compliance],
        t0.[CarePlus_locked] AS [compliance_id]
    FROM ([tbl_careplus_locked] AS t0 LEFT JOIN [tbl_careplus_compliance] AS t1 ON t0.[CarePlus_locked] = t1.[compliance_id]);

CREATE VIEW [qry_locked_family_files] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Primary_Name] AS [primary_name],
        t1.[Surname] AS [surname],
        t0.[surname_id] AS [surname_id]
    FROM ([tbl_locked_family_files] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[surname_id] = t1.[Surname_ID]);

CREATE VIEW [qry_locked_family_personal_id_find] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Person_ID] AS [Person_ID]
    FROM ([tbl_locked_family_files] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[surname_id] = t1.[Surname_ID]);

CREATE VIEW [qry_locked_finance] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[finance_project] AS [finance_project],
        t0.[finance_locked] AS [finance_project_id]
    FROM ([tbl_finance_locked] AS t0 LEFT JOIN [tbl_finance_project] AS t1 ON t0.[finance_locked] = t1.[finance_project_id]);

CREATE VIEW [qry_locked_library] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[library_locked] AS [library_id],
        t1.[library_name] AS [library_name]
    FROM ([tbl_library_locked] AS t0 LEFT JOIN [tbl_library_name] AS t1 ON t0.[library_locked] = t1.[library_ID]);

CREATE VIEW [qry_locked_roll] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Roll_project] AS [roll_project],
        t0.[roll_locked] AS [roll_project_id]
    FROM ([tbl_roll_locked] AS t0 LEFT JOIN [tbl_roll_project] AS t1 ON t0.[roll_locked] = t1.[Roll_project_id]);

CREATE VIEW [qry_locked_roster] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Roster_Project] AS [roster_project],
        t0.[Roster_locked] AS [roster_project_id]
    FROM ([tbl_roster_locked] AS t0 LEFT JOIN [tbl_roster_project] AS t1 ON t0.[Roster_locked] = t1.[roster_project_id]);

CREATE VIEW [qry_locked_venue] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Venue_Project_Id] AS [Venue_Project_Id],
        t0.[Venue_Project_Name] AS [Venue_Project_Name]
    FROM [tbl_venue_locked] AS t0;

CREATE VIEW [qry_locked_weekly] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Weekly_project] AS [weekly_project],
        t0.[weekly_locked] AS [weekly_project_id]
    FROM ([tbl_weekly_locked] AS t0 LEFT JOIN [tbl_weekly_project] AS t1 ON t0.[weekly_locked] = t1.[Weekly_project_id]);

CREATE VIEW [qry_map_distance_denisity] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Birthdate] AS [Birthdate],
        t0.[Person_ID] AS [person_id],
        t0.[Position1] AS [position1]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_personal_details] AS t1 ON t0.[Person_ID] = t1.[Person_ID]);

CREATE VIEW [qry_medical_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Medical_ID] AS [Medical_ID],
        t0.[Person_ID] AS [Person_ID]
    FROM [tbl_medical] AS t0;

CREATE VIEW [qry_medical_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Medical] AS [Medical],
        t0.[Medical_Id] AS [Medical_Id],
        t0.[Position1] AS [Position1]
    FROM [tbl_medical_setup] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_medical_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Medical] AS [Medical],
        t0.[Medical_ID] AS [Medical_ID],
        t0.[Medical_Notes] AS [Medical_Notes],
        t0.[Person_ID] AS [Person_ID]
    FROM [tbl_medical] AS t0 LEFT JOIN [tbl_medical_setup] AS t1 ON t0.[Medical_ID] = t1.[Medical_Id];

CREATE VIEW [qry_ministry_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Ministry_ID] AS [Ministry_ID],
        t0.[Ministry_Type] AS [Ministry_Type],
        t0.[Person_ID] AS [Person_ID]
    FROM [tbl_ministry] AS t0;

CREATE VIEW [qry_ministry_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Ministry] AS [Ministry],
        t0.[Ministry_Id] AS [Ministry_Id],
        t0.[Position1] AS [Position1]
    FROM [tbl_ministry_setup] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_ministry_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Ministry] AS [ministry],
        t0.[Ministry_ID] AS [Ministry_ID],
        t0.[Ministry_Type] AS [Ministry_Type],
        t0.[Person_ID] AS [Person_ID]
    FROM [tbl_ministry] AS t0 LEFT JOIN [tbl_ministry_setup] AS t1 ON t0.[Ministry_ID] = t1.[Ministry_Id];

CREATE VIEW [qry_move_up_down] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Condition] AS [Condition],
        t0.[Surname] AS [Surname],
        t0.[Surname_ID] AS [surname_id]
    FROM [tbl_surname] AS t0 ORDER BY t0.[Surname], t0.[Surname_ID];

CREATE VIEW [qry_occupation_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[occupation] AS [occupation],
        t0.[occupation_id] AS [occupation_id],
        t0.[position1] AS [Position1]
    FROM [tbl_occupation_setup] AS t0 ORDER BY t0.[position1];

CREATE VIEW [qry_occupation_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Person_ID] AS [Person_ID],
        t0.[Occupation_id] AS [Occupation_id],
        t1.[occupation] AS [occupation],
        t2.[Bussiness_hidden] AS [Bussiness_hidden]
    FROM (([tbl_occupation] AS t0 LEFT JOIN [tbl_occupation_setup] AS t1 ON t0.[Occupation_id] = t1.[occupation_id]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]);

CREATE VIEW [qry_occupation_report] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Person_ID] AS [Person_ID],
        t0.[Occupation_id] AS [Occupation_id],
        t1.[occupation] AS [occupation],
        t2.[Bussiness_hidden] AS [Bussiness_hidden]
    FROM (([tbl_occupation] AS t0 LEFT JOIN [tbl_occupation_setup] AS t1 ON t0.[Occupation_id] = t1.[occupation_id]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]);

-- The address book's two views list a family's adults (Position1 1 and 2), whom its callers join as "Surname A & B".
CREATE VIEW [qry_pastoral_address_book] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Archive] AS [Archive],
        t2.[Condition] AS [Condition],
        t1.[Decease] AS [Decease],
        t1.[Name] AS [Name],
        t1.[Position1] AS [Position1],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Prospect] AS [Prospect],
        t2.[Surname] AS [Surname],
        t0.[surname_id] AS [surname_id]
    FROM (([tbl_address] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[surname_id] = t1.[Surname_ID]) LEFT JOIN [tbl_surname] AS t2 ON t0.[surname_id] = t2.[Surname_ID])
    WHERE t1.[Position1] = 1 OR t1.[Position1] = 2 ORDER BY t2.[Surname], t0.[surname_id], t1.[Position1];

CREATE VIEW [qry_pastoral_address_book_include_decease] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Archive] AS [Archive],
        t1.[Decease] AS [Decease],
        t1.[Name] AS [Name],
        t1.[Position1] AS [Position1],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Prospect] AS [Prospect],
        t2.[Surname] AS [Surname],
        t0.[surname_id] AS [surname_id]
    FROM (([tbl_address] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[surname_id] = t1.[Surname_ID]) LEFT JOIN [tbl_surname] AS t2 ON t0.[surname_id] = t2.[Surname_ID])
    WHERE t1.[Position1] = 1 OR t1.[Position1] = 2 ORDER BY t2.[Surname], t0.[surname_id], t1.[Position1];

CREATE VIEW [qry_pin_look_up_pin] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[Name] AS [Name],
        t0.[personal_pin] AS [personal_pin],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Surname] AS [Surname]
    FROM (([tbl_pin] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[Person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_registry_comittment_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Commitment] AS [Commitment],
        t0.[Commitment_id] AS [Commitment_id],
        t0.[Position1] AS [Position1]
    FROM [tbl_registry_commitment_setup] AS t0;

CREATE VIEW [qry_registry_commitment_move_up_down] AS
    SELECT t0.*
    FROM [tbl_registry_commitment_table] AS t0;

CREATE VIEW [qry_registry_commitment_move_up_down_date] AS
    SELECT t0.*
    FROM [tbl_registry_commitment_table] AS t0;

CREATE VIEW [qry_registry_connect_people] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Decease] AS [Decease],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Surname] AS [Surname],
        t0.[Surname_ID] AS [Surname_ID]
    FROM ([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_registry_connect_people_details] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Birthdate] AS [Birthdate],
        t1.[Family_email] AS [Family_email],
        t1.[family_Mobile] AS [family_Mobile],
        t0.[middle_name] AS [middle_name],
        t0.[Mobile_Phone] AS [Mobile_Phone],
        t2.[Name] AS [Name],
        t4.[Occupation_id] AS [Occupation_id],
        t0.[other_surname] AS [other_surname],
        t0.[Person_ID] AS [Person_ID],
        t0.[Personal_Email] AS [Personal_Email],
        t1.[phone] AS [phone],
        t3.[postcode_var] AS [postcode_var],
        t2.[preferred_name] AS [preferred_name],
        t1.[res_state] AS [res_state],
        t1.[res_street] AS [res_street],
        t1.[res_street2] AS [res_street2],
        t3.[Suburb_ID] AS [Suburb_ID],
        t5.[Surname] AS [Surname],
        t0.[surname_hidden] AS [surname_hidden],
        t0.[Title] AS [Title]
    FROM ((((([tbl_personal_details] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_address] AS t1 ON t2.[Surname_ID] = t1.[surname_id]) LEFT JOIN [tbl_suburb] AS t3 ON t2.[Surname_ID] = t3.[Surname_ID] AND t3.[Type] = 1) LEFT JOIN [tbl_occupation] AS t4 ON t0.[Person_ID] = t4.[Person_ID]) LEFT JOIN [tbl_surname] AS t5 ON t2.[Surname_ID] = t5.[Surname_ID]);

CREATE VIEW [qry_registry_director_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Director] AS [Director],
        t0.[Director_id] AS [Director_id],
        t0.[Position1] AS [Position1]
    FROM [tbl_registry_director_setup] AS t0;

CREATE VIEW [qry_registry_family_link] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Commitment_group_id] AS [Commitment_group_id],
        t0.[Commitment_id] AS [Commitment_id],
        t0.[Commitment_Person_id] AS [Commitment_Person_id],
        t0.[Funeral_id] AS [Funeral_id],
        t0.[Funeral_Person_id] AS [Funeral_Person_id],
        t0.[Marriage_id] AS [Marriage_id],
        t0.[Marriage_Person_id] AS [Marriage_Person_id],
        t0.[Marriage_pos] AS [Marriage_pos],
        t0.[Record_Date] AS [Record_Date],
        t0.[Surname_id] AS [Surname_id]
    FROM [tbl_registry_family_link] AS t0;

CREATE VIEW [qry_registry_find_commitment_order_date1] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Commitment_Date] AS [Commitment_Date],
        t0.[Commitment_Record_id] AS [Commitment_Record_id],
        t0.[Commitment_Type] AS [Commitment_Type],
        t0.[Given] AS [Given],
        t0.[Location_id] AS [Location_id],
        t0.[Officating_id] AS [Officating_id],
        t0.[Surname] AS [Surname]
    FROM [tbl_registry_commitment_table] AS t0;

CREATE VIEW [qry_registry_find_commitment_order_date2] AS
    SELECT t0.*
    FROM [tbl_registry_commitment_table] AS t0;

CREATE VIEW [qry_registry_find_commitment_order_surname1] AS
    SELECT t0.*
    FROM [tbl_registry_commitment_table] AS t0;

CREATE VIEW [qry_registry_find_commitment_order_surname2] AS
    SELECT t0.*
    FROM [tbl_registry_commitment_table] AS t0;

CREATE VIEW [qry_registry_find_funeral_order_date1] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Funeral_Date] AS [Funeral_Date],
        t0.[Funeral_Directors_Id] AS [Funeral_Directors_Id],
        t0.[Funeral_Record_id] AS [Funeral_Record_id],
        t0.[Given] AS [Given],
        t0.[Location_id] AS [Location_id],
        t0.[Officating_id] AS [Officating_id],
        t0.[Surname] AS [Surname]
    FROM [tbl_registry_funeral_table] AS t0;

CREATE VIEW [qry_registry_find_funeral_order_date2] AS
    SELECT t0.*
    FROM [tbl_registry_funeral_table] AS t0;

CREATE VIEW [qry_registry_find_funeral_order_surname1] AS
    SELECT t0.*
    FROM [tbl_registry_funeral_table] AS t0;

CREATE VIEW [qry_registry_find_funeral_order_surname2] AS
    SELECT t0.*
    FROM [tbl_registry_funeral_table] AS t0;

CREATE VIEW [qry_registry_find_marriage_order_date1] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Bride_Given] AS [Bride_Given],
        t0.[Bride_Surname] AS [Bride_Surname],
        t0.[Groom_Given] AS [Groom_Given],
        t0.[Groom_Surname] AS [Groom_Surname],
        t0.[Location_id] AS [Location_id],
        t0.[Marriage_Date] AS [Marriage_Date],
        t0.[Marriage_Record_id] AS [Marriage_Record_id],
        t0.[Officating_id] AS [Officating_id]
    FROM [tbl_registry_marriage_table] AS t0;

CREATE VIEW [qry_registry_find_marriage_order_surname1] AS
    SELECT t0.*
    FROM [tbl_registry_marriage_table] AS t0;

CREATE VIEW [qry_registry_funeral_move_up_down] AS
    SELECT t0.*
    FROM [tbl_registry_funeral_table] AS t0;

CREATE VIEW [qry_registry_funeral_move_up_down_date] AS
    SELECT t0.*
    FROM [tbl_registry_funeral_table] AS t0;

CREATE VIEW [qry_registry_interment_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Interment] AS [Interment],
        t0.[Interment_id] AS [Interment_id],
        t0.[Position1] AS [Position1]
    FROM [tbl_registry_interment_setup] AS t0;

CREATE VIEW [qry_registry_location_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Location] AS [Location],
        t0.[Location_id] AS [Location_id],
        t0.[Position1] AS [Position1]
    FROM [tbl_registry_location_setup] AS t0;

CREATE VIEW [qry_registry_marriage_move_up_down] AS
    SELECT t0.*
    FROM [tbl_registry_marriage_table] AS t0;

CREATE VIEW [qry_registry_marriage_move_up_down_date] AS
    SELECT t0.*
    FROM [tbl_registry_marriage_table] AS t0;

CREATE VIEW [qry_registry_officiating_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Officiating] AS [Officiating],
        t0.[Officiating_id] AS [Officiating_id],
        t0.[Position1] AS [Position1]
    FROM [tbl_registry_officiating_setup] AS t0;

CREATE VIEW [qry_registry_sponsor_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Sponsor] AS [Sponsor],
        t0.[Sponsor_id] AS [Sponsor_id],
        t0.[Position1] AS [Position1]
    FROM [tbl_registry_sponsor_setup] AS t0;

CREATE VIEW [qry_relationship_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Person_ID] AS [Person_ID],
        t0.[Relationship_ID] AS [Relationship_ID]
    FROM [tbl_relationship] AS t0;

CREATE VIEW [qry_relationship_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[relationship] AS [relationship],
        t0.[Relationship_ID] AS [Relationship_ID],
        t0.[Position1] AS [Position1]
    FROM [tbl_relationship_setup] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_relationship_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Person_ID] AS [Person_ID],
        t1.[relationship] AS [relationship],
        t0.[Relationship_ID] AS [Relationship_ID],
        t0.[Relationship_Key_id] AS [Relationship_Key_id]
    FROM [tbl_relationship] AS t0 LEFT JOIN [tbl_relationship_setup] AS t1 ON t0.[Relationship_ID] = t1.[Relationship_ID];

-- Two names: tbl_relationship_people keeps Person_Connected_ID (the editor writes it); the reports and the editor
-- read the connected person as Relationship_People_id, which these views also give.
CREATE VIEW [qry_relationship_load_connected_people] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Person_Connected_ID] AS [Person_Connected_ID],
        t0.[Person_Connected_ID] AS [Relationship_People_id],
        t0.[Relationship_Key_ID] AS [Relationship_Key_ID],
        t1.[Name] AS [Name],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname]
    FROM ([tbl_relationship_people] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_Connected_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID];

CREATE VIEW [qry_relationship_people_view] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Name] AS [Name],
        t0.[Person_Connected_ID] AS [Person_Connected_ID],
        t0.[Person_Connected_ID] AS [Relationship_People_id],
        t0.[Relationship_Key_ID] AS [Relationship_Key_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname]
    FROM ([tbl_relationship_people] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_Connected_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID];

CREATE VIEW [qry_roll_last_at_church] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Attendance] AS [Attendance],
        t0.[person_id] AS [person_id],
        t1.[roll_date] AS [roll_date],
        t0.[roll_date_id] AS [roll_date_id],
        t1.[roll_project_id] AS [roll_project_id]
    FROM ([tbl_roll_attendance] AS t0 INNER JOIN [tbl_roll_date] AS t1 ON t0.[roll_date_id] = t1.[Roll_date_id]);

CREATE VIEW [qry_roll_load_attendance] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Attendance] AS [Attendance],
        t0.[person_id] AS [person_id],
        t1.[roll_date] AS [roll_date],
        t0.[roll_date_id] AS [roll_date_id],
        t1.[roll_project_id] AS [roll_project_id]
    FROM ([tbl_roll_attendance] AS t0 INNER JOIN [tbl_roll_date] AS t1 ON t0.[roll_date_id] = t1.[Roll_date_id]);

CREATE VIEW [qry_roll_load_dates] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[roll_date] AS [roll_date],
        t0.[Roll_date_id] AS [Roll_date_id],
        t0.[roll_project_id] AS [roll_project_id]
    FROM [tbl_roll_date] AS t0;

CREATE VIEW [qry_roll_load_project] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Roll_project] AS [Roll_project],
        t0.[Roll_project_id] AS [Roll_project_id]
    FROM [tbl_roll_project] AS t0;

CREATE VIEW [qry_roll_lookback_visitors] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[roll_date_id] AS [roll_date_id],
        t1.[roll_project_id] AS [roll_project_id],
        t0.[service_id] AS [service_id],
        t0.[visitors] AS [visitors]
    FROM ([tbl_roll_visitors] AS t0 LEFT JOIN [tbl_roll_date] AS t1 ON t0.[roll_date_id] = t1.[Roll_date_id]);

CREATE VIEW [qry_roll_memo] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[roll_date] AS [roll_date],
        t0.[Roll_date_id] AS [Roll_date_id],
        t1.[roll_project_id] AS [roll_project_id],
        t0.[Notes] AS [Notes]
    FROM [tbl_roll_memo] AS t0 INNER JOIN [tbl_roll_date] AS t1 ON t0.[Roll_date_id] = t1.[Roll_date_id];

CREATE VIEW [qry_roster_absence_report] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[absent_from] AS [absent_from],
        t0.[absent_to] AS [absent_to],
        t1.[person_id] AS [person_id],
        t1.[duty_id] AS [duty_id],
        t2.[duty] AS [duty],
        t2.[Roster_Project_id] AS [roster_project_id]
    FROM (([tbl_roster_absence] AS t0 LEFT JOIN [tbl_roster_people] AS t1 ON t0.[Roster_people_id] = t1.[Roster_people_id]) LEFT JOIN [tbl_roster_duty] AS t2 ON t1.[duty_id] = t2.[Duty_Id]);

CREATE VIEW [qry_roster_association_get_people1] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[person_id] AS [person_id],
        t1.[duty] AS [tbl_roster_duty.duty],
        d1.[duty] AS [tbl_roster_duty_1.duty],
        t2.[Roster_Project] AS [tbl_roster_project.roster_project],
        p1.[Roster_Project] AS [tbl_roster_project_1.roster_project],
        p1.[roster_project_id] AS [tbl_roster_project_1.roster_project_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM ((((((((([tbl_roster_to_connected] AS c INNER JOIN [tbl_roster_people] AS t0 ON c.[roster_people_id] = t0.[Roster_people_id]) LEFT JOIN [tbl_roster_duty] AS t1 ON t0.[duty_id] = t1.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t2 ON t1.[Roster_Project_id] = t2.[roster_project_id]) INNER JOIN [tbl_roster_people] AS r1 ON c.[to_be_connected] = r1.[Roster_people_id]) LEFT JOIN [tbl_roster_duty] AS d1 ON r1.[duty_id] = d1.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS p1 ON d1.[Roster_Project_id] = p1.[roster_project_id]) LEFT JOIN [tbl_people] AS pp ON r1.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON r1.[person_id] = pd.[Person_ID]);

CREATE VIEW [qry_roster_association_get_people2] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[person_id] AS [person_id],
        t1.[duty] AS [tbl_roster_duty.duty],
        d1.[duty] AS [tbl_roster_duty_1.duty],
        t2.[Roster_Project] AS [tbl_roster_project.roster_project],
        p1.[Roster_Project] AS [tbl_roster_project_1.roster_project],
        p1.[roster_project_id] AS [tbl_roster_project_1.roster_project_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM ((((((((([tbl_roster_not_connected] AS c INNER JOIN [tbl_roster_people] AS t0 ON c.[roster_people_id] = t0.[Roster_people_id]) LEFT JOIN [tbl_roster_duty] AS t1 ON t0.[duty_id] = t1.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t2 ON t1.[Roster_Project_id] = t2.[roster_project_id]) INNER JOIN [tbl_roster_people] AS r1 ON c.[not_to_be_connected] = r1.[Roster_people_id]) LEFT JOIN [tbl_roster_duty] AS d1 ON r1.[duty_id] = d1.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS p1 ON d1.[Roster_Project_id] = p1.[roster_project_id]) LEFT JOIN [tbl_people] AS pp ON r1.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON r1.[person_id] = pd.[Person_ID]);

CREATE VIEW [qry_roster_auto_build_associate] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[duty_id] AS [Duty_Id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t2.[to_be_connected] AS [to_be_connected]
    FROM (([tbl_roster_build] AS t0 LEFT JOIN [tbl_roster_people] AS t1 ON t0.[Roster_people_id] = t1.[Roster_people_id]) LEFT JOIN [tbl_roster_to_connected] AS t2 ON t0.[Roster_people_id] = t2.[roster_people_id]);

CREATE VIEW [qry_roster_auto_build_history] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Date1] AS [Date1],
        t2.[duty_id] AS [Duty_Id],
        t0.[Roster_people_id] AS [Roster_people_id]
    FROM (([tbl_roster_build] AS t0 LEFT JOIN [tbl_roster_date] AS t1 ON t0.[Date_id] = t1.[Date_id]) LEFT JOIN [tbl_roster_people] AS t2 ON t0.[Roster_people_id] = t2.[Roster_people_id]);

CREATE VIEW [qry_roster_auto_build_history_team] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t3.[Date1] AS [Date1],
        t2.[duty_id] AS [duty_id],
        t1.[team_id] AS [team_id],
        t0.[team_memory1] AS [team_memory1],
        t0.[team_memory2] AS [team_memory2],
        t0.[team_memory3] AS [team_memory3],
        t0.[team_memory4] AS [team_memory4],
        t0.[team_memory5] AS [team_memory5]
    FROM ((([tbl_roster_build] AS t0 LEFT JOIN [tbl_roster_team_setup] AS t1 ON t0.[Roster_people_id] = t1.[roster_people_id]) LEFT JOIN [tbl_roster_team] AS t2 ON t1.[team_id] = t2.[team_id]) LEFT JOIN [tbl_roster_date] AS t3 ON t0.[Date_id] = t3.[Date_id]);

CREATE VIEW [qry_roster_availability_copy] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id]
    FROM [tbl_roster_people] AS t0;

CREATE VIEW [qry_roster_availability_family] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Duty_Id] AS [Duty_Id],
        t1.[Roster_people_id] AS [Roster_people_id],
        t0.[Roster_Project_id] AS [Roster_Project_id],
        t2.[Surname_id] AS [Surname_id]
    FROM (([tbl_roster_duty] AS t0 LEFT JOIN [tbl_roster_people] AS t1 ON t0.[Duty_Id] = t1.[duty_id]) LEFT JOIN [tbl_people] AS t2 ON t1.[person_id] = t2.[Person_ID]);

CREATE VIEW [qry_roster_availability_function] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t1.[Surname_id] AS [Surname_id]
    FROM ([tbl_roster_people] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[person_id] = t1.[Person_ID]);

CREATE VIEW [qry_roster_availability_report_person] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[absent_1st] AS [absent_1st],
        t0.[absent_2nd] AS [absent_2nd],
        t0.[absent_3rd] AS [absent_3rd],
        t0.[absent_4th] AS [absent_4th],
        t0.[absent_5th] AS [absent_5th],
        t0.[absent_day] AS [absent_day],
        t1.[duty] AS [duty],
        t0.[every_day] AS [every_day],
        t0.[every_Friday] AS [every_Friday],
        t0.[every_monday] AS [every_monday],
        t0.[every_Saturday] AS [every_Saturday],
        t0.[every_start] AS [every_start],
        t0.[every_Sunday] AS [every_Sunday],
        t0.[every_Thursday] AS [every_Thursday],
        t0.[every_Tuesday] AS [every_Tuesday],
        t0.[every_Wednesday] AS [every_Wednesday],
        t0.[every_week] AS [every_week],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t0.[duty_id] AS [duty_id],
        t1.[Roster_Project_id] AS [roster_project_id],
        t2.[Roster_Project] AS [Roster_Project]
    FROM (([tbl_roster_people] AS t0 LEFT JOIN [tbl_roster_duty] AS t1 ON t0.[duty_id] = t1.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t2 ON t1.[Roster_Project_id] = t2.[roster_project_id]);

CREATE VIEW [qry_roster_build_clear] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Date1] AS [Date1],
        t0.[Date_id] AS [Date_id],
        t2.[duty_id] AS [Duty_Id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t0.[team_memory1] AS [team_memory1],
        t0.[team_memory2] AS [team_memory2],
        t0.[team_memory3] AS [team_memory3],
        t0.[team_memory4] AS [team_memory4],
        t0.[team_memory5] AS [team_memory5]
    FROM (([tbl_roster_build] AS t0 LEFT JOIN [tbl_roster_date] AS t1 ON t0.[Date_id] = t1.[Date_id]) LEFT JOIN [tbl_roster_people] AS t2 ON t0.[Roster_people_id] = t2.[Roster_people_id]);

CREATE VIEW [qry_roster_build_find_date_id] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Date1] AS [Date1],
        t0.[Date_id] AS [Date_id],
        t1.[Duty_Id] AS [Duty_Id]
    FROM ([tbl_roster_date] AS t0 INNER JOIN [tbl_roster_duty] AS t1 ON t0.[Roster_Project_Id] = t1.[Roster_Project_id])
    ORDER BY t0.[Date1];

CREATE VIEW [qry_roster_build_priotity] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[duty_id] AS [duty_id],
        t1.[people_priority_frequency] AS [people_priority_frequency],
        t0.[Roster_people_id] AS [Roster_people_id],
        t1.[person_id] AS [person_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM (((([tbl_roster_build] AS t0 LEFT JOIN [tbl_roster_people] AS t1 ON t0.[Roster_people_id] = t1.[Roster_people_id])) LEFT JOIN [tbl_people] AS pp ON t1.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t1.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_build_team_availability] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[date1] AS [date1]
    FROM [tbl_roster_team] AS t0;

CREATE VIEW [qry_roster_bulk_people_find] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[date1] AS [date1],
        t1.[Roster_Project_Id] AS [roster_project_id],
        t0.[person_id] AS [person_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM (((([tbl_roster_build] AS tb INNER JOIN [tbl_roster_people] AS t0 ON tb.[Roster_people_id] = t0.[Roster_people_id]) INNER JOIN [tbl_roster_date] AS t1 ON tb.[Date_id] = t1.[Date_id]) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_check_status] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Archive] AS [Archive],
        t0.[Condition] AS [Condition],
        t0.[contact] AS [contact],
        t0.[Decease] AS [Decease],
        t0.[Prospect] AS [Prospect],
        t0.[Roster_people_id] AS [Roster_people_id],
        rp.[person_id] AS [person_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM (((([tbl_roster_build] AS t0) LEFT JOIN [tbl_roster_people] AS rp ON t0.[Roster_people_id] = rp.[Roster_people_id]) LEFT JOIN [tbl_people] AS pp ON rp.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON rp.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_comment_duty_find] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Duty_Id] AS [Duty_Id],
        t0.[Roster_Project_id] AS [Roster_Project_id]
    FROM [tbl_roster_duty] AS t0;

CREATE VIEW [qry_roster_comment_duty_find2] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[date_id] AS [date_id],
        t0.[Duty_Id] AS [Duty_Id]
    FROM [tbl_roster_comment] AS t0;

CREATE VIEW [qry_roster_date_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Date1] AS [Date1],
        t0.[Date_id] AS [Date_id],
        t0.[Roster_Project_Id] AS [Roster_Project_Id]
    FROM [tbl_roster_date] AS t0;

CREATE VIEW [qry_roster_date_load_asscending] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Date1] AS [Date1],
        t0.[Date_id] AS [Date_id],
        t0.[Roster_Project_Id] AS [Roster_Project_Id]
    FROM [tbl_roster_date] AS t0;

CREATE VIEW [qry_roster_date_rebuild] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Date1] AS [Date1],
        t0.[Date_id] AS [Date_id],
        t0.[Roster_Project_Id] AS [Roster_Project_Id]
    FROM [tbl_roster_date] AS t0;

CREATE VIEW [qry_roster_date_sort] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[date_sort] AS [date_sort]
    FROM [tbl_roster_date_sort] AS t0;

CREATE VIEW [qry_roster_display_duty] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Duty_Id] AS [Duty_Id],
        t1.[master_duty] AS [master_duty],
        t0.[Roster_Project_id] AS [Roster_Project_id]
    FROM ([tbl_roster_duty] AS t0 LEFT JOIN [tbl_roster_master_duty] AS t1 ON t0.[master_duty_id] = t1.[master_duty_id]);

CREATE VIEW [qry_roster_display_people] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[date_id] AS [date_id],
        t0.[duty_id] AS [duty_id],
        t0.[person_id] AS [person_id],
        t3.[Roster_Project_Id] AS [Roster_Project_Id],
        t1.[Surname_ID] AS [Surname_ID],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname],
        t0.[Display] AS [display],
        t0.[add_family] AS [add_family],
        t2.[team_memory1] AS [team_memory1],
        t2.[team_memory2] AS [team_memory2],
        t2.[team_memory3] AS [team_memory3],
        t2.[team_memory4] AS [team_memory4],
        t2.[team_memory5] AS [team_memory5]
    FROM (((((([tbl_roster_people] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[person_id] = t1.[Person_ID]) INNER JOIN [tbl_roster_build] AS t2 ON t0.[Roster_people_id] = t2.[Roster_people_id]) LEFT JOIN [tbl_roster_date] AS t3 ON t2.[date_id] = t3.[Date_id])) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_duty_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[duty] AS [duty],
        t0.[Duty_Id] AS [Duty_Id],
        t0.[max_people] AS [max_people],
        t0.[max_team] AS [max_team],
        t0.[Roster_Project_id] AS [Roster_Project_id]
    FROM [tbl_roster_duty] AS t0;

CREATE VIEW [qry_roster_duty_report] AS
    SELECT t0.*, t1.[Roster_Project] AS [roster_project]
    FROM ([tbl_roster_duty] AS t0 LEFT JOIN [tbl_roster_project] AS t1 ON t0.[Roster_Project_id] = t1.[roster_project_id]);

CREATE VIEW [qry_roster_duty_report_person] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[duty] AS [duty],
        t0.[Duty_Id] AS [Duty_Id],
        t2.[person_id] AS [person_id],
        t0.[Roster_Project_id] AS [roster_project_id],
        t2.[Display] AS [Display],
        t2.[people_max] AS [people_max],
        t2.[people_priority_frequency] AS [people_priority_frequency],
        t1.[Roster_Project] AS [Roster_Project]
    FROM (([tbl_roster_duty] AS t0 LEFT JOIN [tbl_roster_project] AS t1 ON t0.[Roster_Project_id] = t1.[roster_project_id]) LEFT JOIN [tbl_roster_people] AS t2 ON t0.[Duty_Id] = t2.[duty_id]);

CREATE VIEW [qry_roster_duty_setup] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Duty_Id] AS [Duty_Id],
        t0.[master_duty_id] AS [master_duty_id],
        t0.[person_id] AS [person_id],
        t0.[Roster_Project_id] AS [Roster_Project_id],
        t0.[add_family] AS [add_family],
        t0.[duty] AS [duty],
        t0.[five] AS [five],
        t0.[four] AS [four],
        t0.[Frequency] AS [Frequency],
        t0.[frequency_start] AS [frequency_start],
        t0.[max_people] AS [max_people],
        t0.[max_team] AS [max_team],
        t0.[one] AS [one],
        t0.[p_day] AS [p_day],
        t0.[pattern_pos] AS [pattern_pos],
        t0.[position1] AS [position1],
        t0.[primary_name] AS [primary_name],
        t0.[Surname] AS [Surname],
        t0.[three] AS [three],
        t0.[two] AS [two],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM ((([tbl_roster_duty] AS t0) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_duty_setup2] AS
    SELECT t2.[Dummy_Key] AS [Dummy_Key],
        t2.[Person_ID] AS [person_id],
        t2.[Name] AS [name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Position1] AS [Position1],
        t2.[Surname_ID] AS [Surname_ID],
        t3.[Surname] AS [Surname],
        t3.[Primary_Name] AS [primary_name],
        t4.[other_surname] AS [other_surname],
        t4.[surname_hidden] AS [surname_hidden],
        CASE WHEN t4.[other_surname] IS NULL OR t4.[other_surname] = '' THEN t3.[Surname] ELSE t4.[other_surname] END AS [sort_surname]
    FROM (([tbl_people] AS t2 LEFT JOIN [tbl_surname] AS t3 ON t2.[Surname_ID] = t3.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t4 ON t2.[Person_ID] = t4.[Person_ID]);

CREATE VIEW [qry_roster_email_history] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[email_history_id] AS [email_history_id],
        t0.[Record] AS [Record]
    FROM [tbl_email_history] AS t0;

CREATE VIEW [qry_roster_find_not] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[date1] AS [date1],
        t0.[duty] AS [duty],
        t0.[person_id] AS [person_id],
        t0.[roster_project] AS [roster_project]
    FROM [tbl_roster_not_connected] AS t0;

CREATE VIEW [qry_roster_find_not_people_id] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id]
    FROM [tbl_roster_people] AS t0;

CREATE VIEW [qry_roster_load_associate_people] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[add_family] AS [add_family],
        t1.[duty] AS [duty],
        t2.[roster_people_id] AS [Roster_people_id],
        t3.[Roster_Project] AS [roster_project],
        t2.[to_be_connected] AS [to_be_connected],
        t0.[person_id] AS [person_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM (((((([tbl_roster_to_connected] AS t2 LEFT JOIN [tbl_roster_people] AS t0 ON t2.[to_be_connected] = t0.[Roster_people_id]) LEFT JOIN [tbl_roster_duty] AS t1 ON t0.[duty_id] = t1.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t3 ON t1.[Roster_Project_id] = t3.[roster_project_id])) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_load_build] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        rp.[add_family] AS [add_family],
        t0.[Date_id] AS [Date_id],
        rp.[duty_id] AS [duty_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t0.[team_memory1] AS [team_memory1],
        t0.[team_memory2] AS [team_memory2],
        t0.[team_memory3] AS [team_memory3],
        t0.[team_memory4] AS [team_memory4],
        t0.[team_memory5] AS [team_memory5],
        rp.[person_id] AS [person_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM (((([tbl_roster_build] AS t0) LEFT JOIN [tbl_roster_people] AS rp ON t0.[Roster_people_id] = rp.[Roster_people_id]) LEFT JOIN [tbl_people] AS pp ON rp.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON rp.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_load_not_associate_people] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[add_family] AS [add_family],
        t2.[duty] AS [duty],
        t0.[not_to_be_connected] AS [not_to_be_connected],
        t0.[roster_people_id] AS [roster_people_id],
        t3.[Roster_Project] AS [roster_project],
        t1.[person_id] AS [person_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM (((((([tbl_roster_not_connected] AS t0 LEFT JOIN [tbl_roster_people] AS t1 ON t0.[not_to_be_connected] = t1.[Roster_people_id]) LEFT JOIN [tbl_roster_duty] AS t2 ON t1.[duty_id] = t2.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t3 ON t2.[Roster_Project_id] = t3.[roster_project_id])) LEFT JOIN [tbl_people] AS pp ON t1.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t1.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_load_output_team] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[duty] AS [duty],
        t2.[Roster_Project] AS [Roster_Project],
        t0.[team] AS [team],
        t0.[team_id] AS [team_id],
        t1.[Roster_Project_id] AS [roster_project_id]
    FROM (([tbl_roster_team] AS t0 LEFT JOIN [tbl_roster_duty] AS t1 ON t0.[duty_id] = t1.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t2 ON t1.[Roster_Project_id] = t2.[roster_project_id]);

CREATE VIEW [qry_roster_load_people] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[add_family] AS [add_family],
        t0.[Display] AS [Display],
        t0.[duty_id] AS [duty_id],
        t0.[people_max] AS [people_max],
        t0.[people_priority_frequency] AS [people_priority_frequency],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM ((([tbl_roster_people] AS t0) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_load_people_a_z] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[duty_id] AS [duty_id],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM ((([tbl_roster_people] AS t0) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID]
    ORDER BY [sort_surname], pp.[Name];

CREATE VIEW [qry_roster_load_people_association] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[add_family] AS [add_family],
        t2.[duty] AS [duty],
        t0.[Roster_people_id] AS [Roster_people_id],
        t1.[Roster_Project] AS [roster_project],
        t2.[Roster_Project_id] AS [Roster_Project_id],
        t0.[person_id] AS [person_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM ((((([tbl_roster_people] AS t0 LEFT JOIN [tbl_roster_duty] AS t2 ON t0.[duty_id] = t2.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t1 ON t2.[Roster_Project_id] = t1.[roster_project_id])) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_load_people_random] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[duty_id] AS [duty_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t0.[person_id] AS [person_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM ((([tbl_roster_people] AS t0) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_load_people_team] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[add_family] AS [add_family],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t1.[team_id] AS [team_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM (((([tbl_roster_people] AS t0 INNER JOIN [tbl_roster_team_setup] AS t1 ON t0.[Roster_people_id] = t1.[roster_people_id])) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_load_people_z_a] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[duty_id] AS [duty_id],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM ((([tbl_roster_people] AS t0) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID]
    ORDER BY [sort_surname] DESC, pp.[Name] DESC;

CREATE VIEW [qry_roster_load_project] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[active_in_view] AS [active_in_view],
        t0.[Roster_Project] AS [Roster_Project],
        t0.[roster_project_id] AS [roster_project_id]
    FROM [tbl_roster_project] AS t0;

CREATE VIEW [qry_roster_load_team] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[duty_id] AS [duty_id],
        t0.[team] AS [team],
        t0.[team_id] AS [team_id]
    FROM [tbl_roster_team] AS t0;

CREATE VIEW [qry_roster_load_team_a_z] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[duty_id] AS [duty_id],
        t0.[team] AS [team],
        t0.[team_id] AS [team_id]
    FROM [tbl_roster_team] AS t0
    ORDER BY t0.[team];

CREATE VIEW [qry_roster_load_team_priority] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[duty_id] AS [duty_id],
        t0.[team] AS [team],
        t0.[team_id] AS [team_id],
        t0.[team_priority_frequency] AS [team_priority_frequency]
    FROM [tbl_roster_team] AS t0
    WHERE t0.[team_priority_frequency] > 0;

CREATE VIEW [qry_roster_load_team_random] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[duty_id] AS [duty_id],
        t0.[team] AS [team],
        t0.[team_id] AS [team_id]
    FROM [tbl_roster_team] AS t0;

CREATE VIEW [qry_roster_load_team_z_a] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[duty_id] AS [duty_id],
        t0.[team] AS [team],
        t0.[team_id] AS [team_id]
    FROM [tbl_roster_team] AS t0
    ORDER BY t0.[team] DESC;

CREATE VIEW [qry_roster_memo] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Date1] AS [Date1],
        t0.[date_id] AS [date_id],
        t1.[Roster_Project_Id] AS [Roster_Project_Id],
        t0.[Notes] AS [Notes]
    FROM [tbl_roster_memo] AS t0 INNER JOIN [tbl_roster_date] AS t1 ON t0.[date_id] = t1.[date_id];

CREATE VIEW [qry_roster_non_participation] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t0.[duty_id] AS [duty_id],
        t1.[duty] AS [duty],
        t1.[Roster_Project_id] AS [roster_project_id],
        t2.[Name] AS [name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Position1] AS [Position1],
        t2.[Surname_ID] AS [Surname_ID],
        t3.[Surname] AS [Surname],
        t3.[Primary_Name] AS [primary_name],
        t4.[other_surname] AS [other_surname],
        t4.[surname_hidden] AS [surname_hidden],
        CASE WHEN t4.[other_surname] IS NULL OR t4.[other_surname] = '' THEN t3.[Surname] ELSE t4.[other_surname] END AS [sort_surname]
    FROM (((([tbl_roster_people] AS t0 LEFT JOIN [tbl_roster_duty] AS t1 ON t0.[duty_id] = t1.[Duty_Id]) LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t3 ON t2.[Surname_ID] = t3.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t4 ON t0.[person_id] = t4.[Person_ID]);

CREATE VIEW [qry_roster_not_allowed] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[date1] AS [date1],
        t0.[roster_people_id] AS [roster_people_id],
        t0.[person_id] AS [person_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM ((([tbl_roster_not_connected] AS t0) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_participation] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[Date1] AS [Date1],
        t1.[person_id] AS [person_id],
        pp.[Position1] AS [position1],
        ps.[Primary_Name] AS [primary_name],
        ps.[Surname] AS [Surname],
        t3.[Roster_Project_id] AS [Roster_project_id],
        t1.[duty_id] AS [Duty_id],
        pp.[Name] AS [Name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden]
    FROM ((((([tbl_roster_build] AS t0 INNER JOIN [tbl_roster_people] AS t1 ON t0.[Roster_people_id] = t1.[Roster_people_id]) INNER JOIN [tbl_roster_date] AS t2 ON t0.[Date_id] = t2.[Date_id]) INNER JOIN [tbl_roster_duty] AS t3 ON t1.[duty_id] = t3.[Duty_Id]) LEFT JOIN [tbl_people] AS pp ON t1.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t1.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_participation_reminder] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[Date1] AS [date1],
        t0.[Date_id] AS [Date_id],
        t3.[duty] AS [duty],
        t1.[duty_id] AS [Duty_id],
        t1.[person_id] AS [person_id],
        pp.[Position1] AS [position1],
        ps.[Primary_Name] AS [primary_name],
        t4.[Roster_Project] AS [roster_project],
        t3.[Roster_Project_id] AS [roster_project_id],
        ps.[Surname] AS [Surname],
        pp.[Surname_ID] AS [Surname_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM (((((([tbl_roster_build] AS t0 INNER JOIN [tbl_roster_people] AS t1 ON t0.[Roster_people_id] = t1.[Roster_people_id]) INNER JOIN [tbl_roster_date] AS t2 ON t0.[Date_id] = t2.[Date_id]) INNER JOIN [tbl_roster_duty] AS t3 ON t1.[duty_id] = t3.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t4 ON t3.[Roster_Project_id] = t4.[roster_project_id]) LEFT JOIN [tbl_people] AS pp ON t1.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t1.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_participation_sub] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[Date1] AS [date1],
        t3.[duty] AS [duty],
        t1.[duty_id] AS [Duty_Id],
        t1.[person_id] AS [person_id],
        t4.[Roster_Project] AS [roster_project],
        t3.[Roster_Project_id] AS [Roster_Project_id]
    FROM (((([tbl_roster_build] AS t0 INNER JOIN [tbl_roster_people] AS t1 ON t0.[Roster_people_id] = t1.[Roster_people_id]) INNER JOIN [tbl_roster_date] AS t2 ON t0.[Date_id] = t2.[Date_id]) INNER JOIN [tbl_roster_duty] AS t3 ON t1.[duty_id] = t3.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t4 ON t3.[Roster_Project_id] = t4.[roster_project_id]);

CREATE VIEW [qry_roster_participation_sub_stats] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[person_id] AS [person_id],
        t2.[Date1] AS [Date1],
        t3.[Roster_Project_id] AS [Roster_project_id],
        t4.[Roster_Project] AS [roster_project],
        t1.[duty_id] AS [Duty_id],
        t3.[duty] AS [duty]
    FROM (((([tbl_roster_build] AS t0 INNER JOIN [tbl_roster_people] AS t1 ON t0.[Roster_people_id] = t1.[Roster_people_id]) INNER JOIN [tbl_roster_date] AS t2 ON t0.[Date_id] = t2.[Date_id]) INNER JOIN [tbl_roster_duty] AS t3 ON t1.[duty_id] = t3.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t4 ON t3.[Roster_Project_id] = t4.[roster_project_id])
    ORDER BY t4.[position1], t3.[position1], t1.[duty_id];

CREATE VIEW [qry_roster_print_history] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[print_history_id] AS [print_history_id],
        t0.[Record] AS [Record]
    FROM [tbl_email_history] AS t0;

CREATE VIEW [qry_roster_report_association_people] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t0.[duty_id] AS [duty_id],
        t1.[duty] AS [duty],
        t1.[Roster_Project_id] AS [roster_project_id],
        t2.[Name] AS [name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Position1] AS [Position1],
        t2.[Surname_ID] AS [Surname_ID],
        t3.[Surname] AS [Surname],
        t3.[Primary_Name] AS [primary_name],
        t4.[other_surname] AS [other_surname],
        t4.[surname_hidden] AS [surname_hidden],
        CASE WHEN t4.[other_surname] IS NULL OR t4.[other_surname] = '' THEN t3.[Surname] ELSE t4.[other_surname] END AS [sort_surname]
    FROM (((([tbl_roster_people] AS t0 LEFT JOIN [tbl_roster_duty] AS t1 ON t0.[duty_id] = t1.[Duty_Id]) LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t3 ON t2.[Surname_ID] = t3.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t4 ON t0.[person_id] = t4.[Person_ID]);

CREATE VIEW [qry_roster_report_availability_people] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t0.[duty_id] AS [duty_id],
        t1.[duty] AS [duty],
        t1.[Roster_Project_id] AS [roster_project_id],
        t0.[absent_1st] AS [absent_1st],
        t0.[absent_2nd] AS [absent_2nd],
        t0.[absent_3rd] AS [absent_3rd],
        t0.[absent_4th] AS [absent_4th],
        t0.[absent_5th] AS [absent_5th],
        t0.[every_start] AS [every_start],
        t2.[Name] AS [name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Position1] AS [Position1],
        t2.[Surname_ID] AS [Surname_ID],
        t3.[Surname] AS [Surname],
        t3.[Primary_Name] AS [primary_name],
        t4.[other_surname] AS [other_surname],
        t4.[surname_hidden] AS [surname_hidden],
        CASE WHEN t4.[other_surname] IS NULL OR t4.[other_surname] = '' THEN t3.[Surname] ELSE t4.[other_surname] END AS [sort_surname]
    FROM (((([tbl_roster_people] AS t0 LEFT JOIN [tbl_roster_duty] AS t1 ON t0.[duty_id] = t1.[Duty_Id]) LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t3 ON t2.[Surname_ID] = t3.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t4 ON t0.[person_id] = t4.[Person_ID]);

CREATE VIEW [qry_roster_report_duty_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[add_family] AS [add_family],
        t0.[Duty_Id] AS [Duty_Id],
        t0.[person_id] AS [person_id],
        pp.[Name] AS [name],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Surname] AS [Surname],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM ((([tbl_roster_people] AS t0) LEFT JOIN [tbl_people] AS pp ON t0.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t0.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_report_duty_people] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[person_id] AS [person_id],
        t0.[Roster_people_id] AS [Roster_people_id],
        t0.[duty_id] AS [duty_id],
        t1.[duty] AS [duty],
        t1.[Roster_Project_id] AS [roster_project_id],
        t2.[Name] AS [name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Position1] AS [Position1],
        t2.[Surname_ID] AS [Surname_ID],
        t3.[Surname] AS [Surname],
        t3.[Primary_Name] AS [primary_name],
        t4.[other_surname] AS [other_surname],
        t4.[surname_hidden] AS [surname_hidden],
        CASE WHEN t4.[other_surname] IS NULL OR t4.[other_surname] = '' THEN t3.[Surname] ELSE t4.[other_surname] END AS [sort_surname]
    FROM (((([tbl_roster_people] AS t0 LEFT JOIN [tbl_roster_duty] AS t1 ON t0.[duty_id] = t1.[Duty_Id]) LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t3 ON t2.[Surname_ID] = t3.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t4 ON t0.[person_id] = t4.[Person_ID]);

CREATE VIEW [qry_roster_report_output_team] AS
    SELECT t0.*, t1.[duty] AS [duty], t1.[Roster_Project_id] AS [roster_project_id], t2.[Roster_Project] AS [roster_project]
    FROM (([tbl_roster_team] AS t0 LEFT JOIN [tbl_roster_duty] AS t1 ON t0.[duty_id] = t1.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t2 ON t1.[Roster_Project_id] = t2.[roster_project_id]);

CREATE VIEW [qry_roster_report_team_load] AS
    SELECT t1.[Dummy_Key] AS [Dummy_Key],
        t0.[info] AS [info],
        pp.[Name] AS [Name],
        t2.[person_id] AS [person_id],
        ps.[Surname] AS [surname],
        t0.[team_id] AS [team_id],
        CASE WHEN t0.[team_leader] = t1.[roster_people_id] THEN -1 ELSE 0 END AS [team_leader],
        t0.[team_leader_phone] AS [team_leader_phone],
        pp.[preferred_name] AS [preferred_name],
        pp.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        pp.[Surname_ID] AS [Surname_ID],
        ps.[Primary_Name] AS [primary_name],
        pd.[other_surname] AS [other_surname],
        pd.[surname_hidden] AS [surname_hidden],
        CASE WHEN pd.[other_surname] IS NULL OR pd.[other_surname] = '' THEN ps.[Surname] ELSE pd.[other_surname] END AS [sort_surname]
    FROM (((([tbl_roster_team] AS t0 INNER JOIN [tbl_roster_team_setup] AS t1 ON t0.[team_id] = t1.[team_id]) LEFT JOIN [tbl_roster_people] AS t2 ON t1.[roster_people_id] = t2.[Roster_people_id]) LEFT JOIN [tbl_people] AS pp ON t2.[person_id] = pp.[Person_ID]) LEFT JOIN [tbl_surname] AS ps ON pp.[Surname_ID] = ps.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS pd ON t2.[person_id] = pd.[Person_ID];

CREATE VIEW [qry_roster_sort_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Count1] AS [Count1],
        t0.[ItemData] AS [ItemData],
        t0.[List] AS [List],
        t0.[primary_sort_order] AS [primary_sort_order]
    FROM [tbl_roster_sort_list] AS t0
    ORDER BY t0.[Count1], t0.[primary_sort_order];

CREATE VIEW [qry_roster_team_leader_setup] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [person_id],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Surname] AS [surname]
    FROM [tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID];

CREATE VIEW [qry_roster_team_report] AS
    SELECT t1.[Dummy_Key] AS [Dummy_Key],
        t0.[info] AS [info],
        t3.[Name] AS [Name],
        t3.[preferred_name] AS [preferred_name],
        t3.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t4.[Surname] AS [surname],
        t0.[team] AS [team],
        t0.[team_id] AS [team_id],
        CASE WHEN t1.[roster_people_id] IS NULL OR t0.[team_leader] = t1.[roster_people_id] THEN -1 ELSE 0 END AS [team_leader],
        t0.[team_leader_phone] AS [team_leader_phone]
    FROM ((([tbl_roster_team] AS t0 LEFT JOIN [tbl_roster_team_setup] AS t1 ON t0.[team_id] = t1.[team_id]) LEFT JOIN [tbl_roster_people] AS t2 ON t1.[roster_people_id] = t2.[Roster_people_id]) INNER JOIN [tbl_people] AS t3 ON IFNULL(t2.[person_id], t0.[team_leader_out_of_group]) = t3.[Person_ID]) LEFT JOIN [tbl_surname] AS t4 ON t3.[Surname_ID] = t4.[Surname_ID];

CREATE VIEW [qry_roster_team_report_person] AS
    SELECT t1.[Dummy_Key] AS [Dummy_Key],
        t2.[person_id] AS [person_id],
        t0.[team] AS [team],
        t0.[duty_id] AS [Duty_id],
        t3.[duty] AS [duty],
        t3.[Roster_Project_id] AS [roster_project_id],
        t4.[Roster_Project] AS [roster_project]
    FROM ((([tbl_roster_team] AS t0 INNER JOIN [tbl_roster_team_setup] AS t1 ON t0.[team_id] = t1.[team_id]) INNER JOIN [tbl_roster_people] AS t2 ON t1.[roster_people_id] = t2.[Roster_people_id]) LEFT JOIN [tbl_roster_duty] AS t3 ON t0.[duty_id] = t3.[Duty_Id]) LEFT JOIN [tbl_roster_project] AS t4 ON t3.[Roster_Project_id] = t4.[roster_project_id];

CREATE VIEW [qry_roster_view_date_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Date1] AS [Date1],
        t0.[Date_id] AS [Date_id],
        t0.[Roster_Project_Id] AS [Roster_Project_Id]
    FROM [tbl_roster_date] AS t0;

CREATE VIEW [qry_search_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[preferred_name] AS [preferred_name],
        t0.[Surname_ID] AS [surname_id],
        t1.[Surname] AS [surname],
        t2.[middle_name] AS [middle_name],
        t2.[other_surname] AS [other_surname],
        t2.[Business_Email] AS [business_email],
        t2.[business_fax] AS [business_fax],
        t2.[Business_Phone] AS [business_phone],
        t2.[Mobile_Phone] AS [Mobile_phone],
        t2.[Personal_Email] AS [Personal_email],
        t3.[Family_email] AS [family_email],
        t3.[family_fax] AS [family_fax],
        t3.[phone] AS [phone],
        t3.[post_country] AS [post_country],
        t3.[post_state] AS [post_state],
        t3.[post_street] AS [post_street],
        t3.[post_street2] AS [post_street2],
        t3.[res_country] AS [res_country],
        t3.[res_map] AS [res_map],
        t3.[res_state] AS [res_state],
        t3.[res_street] AS [res_street],
        t3.[res_street2] AS [res_street2]
    FROM ((([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) LEFT JOIN [tbl_address] AS t3 ON t0.[Surname_ID] = t3.[surname_id]) ORDER BY t1.[Surname], t0.[Surname_ID], t0.[Position1];

CREATE VIEW [qry_search_names] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Surname_ID] AS [surname_id],
        t1.[Surname] AS [surname],
        t2.[middle_name] AS [middle_name],
        t2.[other_surname] AS [other_surname]
    FROM (([tbl_people] AS t0 LEFT JOIN [tbl_surname] AS t1 ON t0.[Surname_ID] = t1.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t2 ON t0.[Person_ID] = t2.[Person_ID]) ORDER BY t1.[Surname], t0.[Surname_ID], t0.[Position1];

CREATE VIEW [qry_sign_1_online_parent_pickup_online_students] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Adult_ID] AS [Adult_ID],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t4.[person_id] AS [Person_id],
        t3.[student_id] AS [student_id],
        t1.[Surname] AS [Surname]
    FROM ((([tbl_sign_parent_online] AS t0 INNER JOIN [tbl_sign_link_pickup1] AS t3 ON t0.[Adult_ID] = t3.[Adult_Id]) INNER JOIN [tbl_sign_student_online] AS t4 ON t3.[Student_ID] = t4.[Student_Id]) LEFT JOIN [tbl_people] AS t2 ON t4.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID];

-- qry_sign_2/3/4 (as 1): the students a pickup person is linked to, with their names, through the link table Create Link
-- writes for that pair (online adult and visiting student: pickup3; visiting adult and online student: pickup2; both
-- visiting: pickup4).
CREATE VIEW [qry_sign_2_online_parent_pickup_offline_students] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Adult_Id] AS [Adult_ID],
        t1.[Given] AS [Given],
        t1.[Student_Id] AS [student_id],
        t1.[Surname] AS [Surname]
    FROM [tbl_sign_link_pickup3] AS t0 INNER JOIN [tbl_sign_student_offline] AS t1 ON t0.[Student_id] = t1.[Student_Id];

CREATE VIEW [qry_sign_3_offline_parent_pickup_online_students] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Adult_ID] AS [Adult_ID],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[person_id] AS [Person_id],
        t0.[Student_ID] AS [student_id],
        t3.[Surname] AS [Surname]
    FROM ((([tbl_sign_link_pickup2] AS t0 INNER JOIN [tbl_sign_student_online] AS t1 ON t0.[Student_ID] = t1.[Student_Id]) LEFT JOIN [tbl_people] AS t2 ON t1.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t3 ON t2.[Surname_ID] = t3.[Surname_ID]);

CREATE VIEW [qry_sign_4_offline_parent_pickup_offline_students] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Adult_Id] AS [Adult_ID],
        t1.[Given] AS [Given],
        t1.[Student_Id] AS [student_id],
        t1.[Surname] AS [Surname]
    FROM [tbl_sign_link_pickup4] AS t0 INNER JOIN [tbl_sign_student_offline] AS t1 ON t0.[Student_id] = t1.[Student_Id];

CREATE VIEW [qry_sign_attendance_offline_records] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Class_Id] AS [Class_Id],
        t0.[Sign_Date_ID] AS [Sign_Date_ID],
        t1.[Sign_Date] AS [Sign_Date],
        t0.[Sign_In] AS [Sign_In],
        t0.[Sign_Out] AS [Sign_Out],
        t0.[Student_ID] AS [Student_ID]
    FROM [tbl_sign_offline] AS t0 LEFT JOIN [tbl_sign_date] AS t1 ON t0.[Sign_Date_ID] = t1.[Sign_date_Id];

CREATE VIEW [qry_sign_attendance_online_records] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Class_Id] AS [Class_Id],
        t0.[Sign_Date_ID] AS [Sign_Date_ID],
        t1.[Sign_Date] AS [Sign_Date],
        t0.[Sign_In] AS [Sign_In],
        t0.[Sign_Out] AS [Sign_Out],
        t0.[Student_ID] AS [Student_ID]
    FROM [tbl_sign_online] AS t0 LEFT JOIN [tbl_sign_date] AS t1 ON t0.[Sign_Date_ID] = t1.[Sign_date_Id];

CREATE VIEW [qry_sign_class_link1] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Class_G] AS [Class_G],
        t0.[Class_id] AS [Class_id],
        t0.[Department_id] AS [Department_ID],
        t0.[Position1] AS [Position1]
    FROM [tbl_sign_class] AS t0;

CREATE VIEW [qry_sign_class_link2] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Class_G] AS [Class_G],
        t0.[Class_id] AS [Class_id],
        t0.[Department_id] AS [Department_ID],
        t0.[Position1] AS [Position1]
    FROM [tbl_sign_class] AS t0;

CREATE VIEW [qry_sign_class_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Class_G] AS [Class_G],
        t0.[Class_id] AS [Class_id],
        t0.[Department_id] AS [Department_id]
    FROM [tbl_sign_class] AS t0;

CREATE VIEW [qry_sign_class_teacher_load_sms_email_class_sort] AS
    SELECT t0.*
    FROM [tbl_sign_teacher_class] AS t0;

CREATE VIEW [qry_sign_class_teacher_load_sms_email_name_sort] AS
    SELECT t0.*
    FROM [tbl_sign_teacher_class] AS t0;

CREATE VIEW [qry_sign_contact_parent_offline] AS
    SELECT t0.*
    FROM [tbl_sign_parent_offline] AS t0;

CREATE VIEW [qry_sign_contact_parent_online] AS
    SELECT t0.*
    FROM [tbl_sign_parent_online] AS t0;

CREATE VIEW [qry_sign_contact_student_offline] AS
    SELECT t0.*
    FROM [tbl_sign_student_offline] AS t0;

CREATE VIEW [qry_sign_department_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Admin_password] AS [Admin_password],
        t0.[Department] AS [Department],
        t0.[Department_id] AS [Department_id]
    FROM [tbl_sign_department] AS t0;

CREATE VIEW [qry_sign_find_online_pickup_surname_id] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Adult_ID] AS [Adult_ID],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Notes] AS [Notes],
        t0.[Person_id] AS [Person_id],
        t0.[Pickup_ID] AS [Pickup_ID],
        t0.[PIN] AS [PIN],
        t1.[Surname] AS [Surname],
        t2.[Surname_ID] AS [Surname_id]
    FROM (([tbl_sign_parent_online] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[Person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_sign_find_online_pickup_surname_id_with_notes] AS
    SELECT t0.*
    FROM [tbl_sign_online] AS t0;

-- qry_sign_find_student_class_offline/online: the classes a student is linked to (the link tables Create Link writes).
CREATE VIEW [qry_sign_find_student_class_offline] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Class_Id] AS [Class_ID],
        t0.[Student_Id] AS [Student_Id]
    FROM ([tbl_sign_student_offline] AS t0 INNER JOIN [tbl_sign_link_class2] AS t1 ON t0.[Student_Id] = t1.[Student_id]);

CREATE VIEW [qry_sign_find_student_class_online] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Class_Id] AS [Class_Id],
        t0.[person_id] AS [person_id],
        t0.[Student_Id] AS [Student_Id]
    FROM ([tbl_sign_student_online] AS t0 INNER JOIN [tbl_sign_link_class1] AS t1 ON t0.[Student_Id] = t1.[Student_ID]);

CREATE VIEW [qry_sign_find_teacher_class_online] AS
    SELECT t0.*
    FROM [tbl_sign_teacher_class] AS t0;

CREATE VIEW [qry_sign_link_teacher] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Class_G] AS [Class_G],
        t0.[Class_id] AS [Class_id],
        t0.[Department_id] AS [Department_ID],
        t0.[Position1] AS [Position1]
    FROM [tbl_sign_class] AS t0;

CREATE VIEW [qry_sign_load_dates] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Sign_Date] AS [Sign_Date],
        t0.[Sign_date_Id] AS [Sign_date_Id]
    FROM [tbl_sign_date] AS t0;

CREATE VIEW [qry_sign_load_link_class1] AS
    SELECT t0.*
    FROM [tbl_sign_link_class1] AS t0;

CREATE VIEW [qry_sign_load_link_class2] AS
    SELECT t0.*
    FROM [tbl_sign_link_class1] AS t0;

CREATE VIEW [qry_sign_load_offline_in_out] AS
    SELECT t0.*,
        t1.[Department_id] AS [Department_ID]
    FROM ([tbl_sign_offline] AS t0 LEFT JOIN [tbl_sign_class] AS t1 ON t0.[Class_ID] = t1.[Class_id]);

CREATE VIEW [qry_sign_load_offline_students_with_class] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[Class_G] AS [Class_G],
        t1.[Class_ID] AS [Class_ID],
        t0.[Custody_Alert] AS [Custody_Alert],
        t2.[Department_id] AS [Department_ID],
        t6.[Position1] AS [Dept_Position],
        t0.[Email] AS [Email],
        t0.[Family_Violence] AS [Family_Violence],
        t0.[Given] AS [Given],
        t0.[Medical] AS [Medical],
        t0.[Mobile] AS [Mobile],
        t5.[Name] AS [Name],
        t5.[preferred_name] AS [preferred_name],
        t5.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t4.[other_surname] AS [other_surname],
        t3.[person_id] AS [person_id],
        t2.[Position1] AS [Position1],
        t0.[Protection_Order] AS [Protection_Order],
        t0.[Student_Id] AS [Student_Id],
        t0.[Surname] AS [Surname],
        t4.[surname_hidden] AS [surname_hidden]
    FROM (((((([tbl_sign_student_offline] AS t0 INNER JOIN [tbl_sign_link_class2] AS t1 ON t0.[Student_Id] = t1.[Student_id]) LEFT JOIN [tbl_sign_class] AS t2 ON t1.[Class_Id] = t2.[Class_id]) LEFT JOIN [tbl_sign_department] AS t6 ON t2.[Department_id] = t6.[Department_id]) LEFT JOIN [tbl_sign_student_online] AS t3 ON t0.[Student_Id] = t3.[Student_Id]) LEFT JOIN [tbl_personal_details] AS t4 ON t3.[person_id] = t4.[Person_ID]) LEFT JOIN [tbl_people] AS t5 ON t3.[person_id] = t5.[Person_ID]);

CREATE VIEW [qry_sign_load_online_in_out] AS
    SELECT t0.*,
        t1.[Department_id] AS [Department_ID]
    FROM ([tbl_sign_online] AS t0 LEFT JOIN [tbl_sign_class] AS t1 ON t0.[Class_Id] = t1.[Class_id]);

CREATE VIEW [qry_sign_load_online_students] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Custody_Alert] AS [Custody_Alert],
        t0.[Family_Violence] AS [Family_Violence],
        t0.[Medical] AS [Medical],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Notes] AS [Notes],
        t0.[person_id] AS [person_id],
        t0.[Protection_Order] AS [Protection_Order],
        t0.[Student_Id] AS [Student_Id],
        t1.[Surname] AS [Surname],
        t2.[Surname_ID] AS [Surname_id]
    FROM (([tbl_sign_student_online] AS t0 LEFT JOIN [tbl_people] AS t2 ON t0.[person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_sign_load_online_students_with_class] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Class_G] AS [Class_G],
        t0.[Class_Id] AS [Class_id],
        t1.[Department_id] AS [Department_ID],
        t2.[Position1] AS [Dept_Position],
        t3.[Custody_Alert] AS [Custody_alert],
        t3.[Family_Violence] AS [Family_Violence],
        t3.[Medical] AS [Medical],
        t3.[Protection_Order] AS [Protection_Order],
        t4.[Name] AS [Name],
        t4.[preferred_name] AS [preferred_name],
        t4.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t5.[Surname] AS [Surname],
        t3.[person_id] AS [person_id],
        t1.[Position1] AS [Position1],
        t0.[Student_ID] AS [Student_ID]
    FROM (((([tbl_sign_link_class1] AS t0 INNER JOIN [tbl_sign_student_online] AS t3 ON t0.[Student_ID] = t3.[Student_Id]) LEFT JOIN [tbl_sign_class] AS t1 ON t0.[Class_Id] = t1.[Class_id]) LEFT JOIN [tbl_sign_department] AS t2 ON t1.[Department_id] = t2.[Department_id]) LEFT JOIN [tbl_people] AS t4 ON t3.[person_id] = t4.[Person_ID]) LEFT JOIN [tbl_surname] AS t5 ON t4.[Surname_ID] = t5.[Surname_ID];

CREATE VIEW [qry_sign_load_teacher_link] AS
    SELECT t0.*
    FROM [tbl_sign_teacher] AS t0;

CREATE VIEW [qry_sign_main_menu_load_offline_students_with_class] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[Class_G] AS [Class_G],
        t1.[Class_Id] AS [Class_Id],
        t0.[Custody_Alert] AS [Custody_Alert],
        t2.[Department_id] AS [Department_ID],
        t0.[Dept_Position] AS [Dept_Position],
        t0.[Family_Violence] AS [Family_Violence],
        t0.[Given] AS [Given],
        t0.[Medical] AS [Medical],
        t0.[Given] AS [Name],
        t0.[Notes] AS [Notes],
        NULL AS [other_surname],
        NULL AS [person_id],
        t2.[Position1] AS [Position1],
        t0.[Protection_Order] AS [Protection_Order],
        t0.[Student_Id] AS [Student_Id],
        t0.[Surname] AS [Surname],
        NULL AS [surname_hidden]
    FROM (([tbl_sign_student_offline] AS t0 LEFT JOIN [tbl_sign_link_class2] AS t1 ON t0.[Student_Id] = t1.[Student_id]) LEFT JOIN [tbl_sign_class] AS t2 ON t1.[Class_Id] = t2.[Class_id]);

CREATE VIEW [qry_sign_main_menu_load_online_students_with_class] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t3.[Class_G] AS [Class_G],
        t2.[Class_Id] AS [Class_Id],
        t0.[Custody_Alert] AS [Custody_Alert],
        t3.[Department_id] AS [Department_ID],
        t4.[Position1] AS [Dept_Position],
        t0.[Family_Violence] AS [Family_Violence],
        t1.[Name] AS [Name],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Notes] AS [Notes],
        t6.[other_surname] AS [other_surname],
        t0.[person_id] AS [person_id],
        t3.[Position1] AS [Position1],
        t0.[Protection_Order] AS [Protection_Order],
        t0.[Student_Id] AS [Student_Id],
        t1.[Surname_ID] AS [Surname_ID],
        t6.[surname_hidden] AS [surname_hidden],
        t0.[Medical] AS [Medical],
        t5.[Surname] AS [Surname]
    FROM (((((([tbl_sign_student_online] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[person_id] = t1.[Person_ID]) LEFT JOIN [tbl_sign_link_class1] AS t2 ON t0.[Student_Id] = t2.[Student_ID]) LEFT JOIN [tbl_sign_class] AS t3 ON t2.[Class_Id] = t3.[Class_id]) LEFT JOIN [tbl_sign_department] AS t4 ON t3.[Department_id] = t4.[Department_id]) LEFT JOIN [tbl_surname] AS t5 ON t1.[Surname_ID] = t5.[Surname_ID]) LEFT JOIN [tbl_personal_details] AS t6 ON t0.[person_id] = t6.[Person_ID]);

CREATE VIEW [qry_sign_offline_date_filter] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Sign_date_Id] AS [Sign_date_Id],
        t0.[Sign_Date] AS [Sign_Date],
        t1.[Class_Id] AS [Class_Id],
        t2.[Department_id] AS [Department_id]
    FROM (([tbl_sign_date] AS t0 INNER JOIN [tbl_sign_offline] AS t1 ON t0.[Sign_date_Id] = t1.[Sign_Date_ID]) LEFT JOIN [tbl_sign_class] AS t2 ON t1.[Class_Id] = t2.[Class_id]);

CREATE VIEW [qry_sign_offline_student_records_class_order] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Sign_Date_ID] AS [Sign_Date_ID]
    FROM ([tbl_sign_student_offline] AS t0 LEFT JOIN [tbl_sign_offline] AS t1 ON t0.[Student_Id] = t1.[Student_ID]);

CREATE VIEW [qry_sign_offline_student_records_date_order] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Class_Id] AS [Class_Id],
        t1.[Sign_Date_ID] AS [Sign_Date_ID],
        t2.[Sign_Date] AS [Sign_Date],
        t1.[Sign_In] AS [Sign_In],
        t1.[Sign_Out] AS [Sign_Out],
        t0.[Student_Id] AS [Student_Id]
    FROM (([tbl_sign_student_offline] AS t0 LEFT JOIN [tbl_sign_offline] AS t1 ON t0.[Student_Id] = t1.[Student_ID]) LEFT JOIN [tbl_sign_date] AS t2 ON t1.[Sign_Date_ID] = t2.[Sign_date_Id]);

CREATE VIEW [qry_sign_offline_visitor_pickup_load_names] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Adult_ID] AS [Adult_ID],
        t0.[Given] AS [Given],
        t0.[Surname] AS [Surname]
    FROM [tbl_sign_parent_offline] AS t0;

CREATE VIEW [qry_sign_offline_visitor_student_load_names] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Given] AS [Given],
        t0.[Student_Id] AS [Student_Id],
        t0.[Surname] AS [Surname]
    FROM [tbl_sign_student_offline] AS t0;

CREATE VIEW [qry_sign_online_date_filter] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Sign_date_Id] AS [Sign_date_Id],
        t0.[Sign_Date] AS [Sign_Date],
        t1.[Class_Id] AS [Class_Id],
        t2.[Department_id] AS [Department_id]
    FROM (([tbl_sign_date] AS t0 INNER JOIN [tbl_sign_online] AS t1 ON t0.[Sign_date_Id] = t1.[Sign_Date_ID]) LEFT JOIN [tbl_sign_class] AS t2 ON t1.[Class_Id] = t2.[Class_id]);

CREATE VIEW [qry_sign_online_student_records_class_order] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Sign_Date_ID] AS [Sign_Date_ID]
    FROM ([tbl_sign_student_online] AS t0 LEFT JOIN [tbl_sign_online] AS t1 ON t0.[Student_Id] = t1.[Student_ID]);

CREATE VIEW [qry_sign_online_student_records_date_order] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Class_Id] AS [Class_Id],
        t1.[Sign_Date_ID] AS [Sign_Date_ID],
        t2.[Sign_Date] AS [Sign_Date],
        t1.[Sign_In] AS [Sign_In],
        t1.[Sign_Out] AS [Sign_Out],
        t0.[Student_Id] AS [Student_Id]
    FROM (([tbl_sign_student_online] AS t0 LEFT JOIN [tbl_sign_online] AS t1 ON t0.[Student_Id] = t1.[Student_ID]) LEFT JOIN [tbl_sign_date] AS t2 ON t1.[Sign_Date_ID] = t2.[Sign_date_Id]);

CREATE VIEW [qry_sign_pickup_student_offline_parent_offline] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Adult_ID] AS [Adult_ID],
        t0.[Given] AS [Given],
        t0.[student_id] AS [student_id],
        t0.[Surname] AS [Surname]
    FROM [tbl_sign_parent_offline] AS t0;

CREATE VIEW [qry_sign_pickup_student_offline_parent_online] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Adult_ID] AS [Adult_ID],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[person_id] AS [person_id],
        t0.[student_id] AS [student_id],
        t0.[Surname] AS [Surname]
    FROM (([tbl_sign_parent_offline] AS t0 LEFT JOIN [tbl_sign_student_online] AS t1 ON t0.[student_id] = t1.[Student_Id]) LEFT JOIN [tbl_people] AS t2 ON t1.[person_id] = t2.[Person_ID]);

CREATE VIEW [qry_sign_pickup_student_online_parent_offline] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Adult_ID] AS [Adult_ID],
        t0.[Given] AS [Given],
        t0.[student_id] AS [student_id],
        t0.[Surname] AS [Surname]
    FROM [tbl_sign_parent_offline] AS t0;

CREATE VIEW [qry_sign_pickup_student_online_parent_online] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Adult_ID] AS [Adult_ID],
        t2.[Name] AS [Name],
        t2.[preferred_name] AS [preferred_name],
        t2.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Person_id] AS [Person_id],
        t3.[Student_ID] AS [Student_Id],
        t1.[Surname] AS [Surname]
    FROM ((([tbl_sign_parent_online] AS t0 INNER JOIN [tbl_sign_link_pickup1] AS t3 ON t0.[Adult_ID] = t3.[Adult_Id]) LEFT JOIN [tbl_people] AS t2 ON t0.[Person_id] = t2.[Person_ID]) LEFT JOIN [tbl_surname] AS t1 ON t2.[Surname_ID] = t1.[Surname_ID]);

CREATE VIEW [qry_sign_sms_email_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Person_ID] AS [Person_id],
        t0.[Surname_ID] AS [Surname_ID],
        t0.[Name] AS [Name],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t3.[Surname] AS [Surname],
        t1.[Business_Email] AS [Business_Email],
        t1.[Business_Phone] AS [Business_Phone],
        t1.[Mobile_Phone] AS [Mobile_Phone],
        t1.[Personal_Email] AS [Personal_Email],
        t2.[Family_email] AS [Family_email],
        t2.[family_Mobile] AS [Family_Mobile],
        t2.[phone] AS [Phone]
    FROM ((([tbl_people] AS t0 LEFT JOIN [tbl_personal_details] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_address] AS t2 ON t0.[Surname_ID] = t2.[surname_id]) LEFT JOIN [tbl_surname] AS t3 ON t0.[Surname_ID] = t3.[Surname_ID]);

CREATE VIEW [qry_sign_teacher_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Name] AS [Name],
        t0.[person_id] AS [person_id],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t0.[surname_id] AS [surname_id],
        t0.[Teacher_Id] AS [Teacher_Id]
    FROM ([tbl_sign_teacher] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[person_id] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID];

CREATE VIEW [qry_sign_teacher_load_with_class] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[Class_G] AS [Class_G],
        t0.[Class_Id] AS [Class_Id],
        t2.[Department_id] AS [Department_id],
        t0.[Dept_Position] AS [Dept_Position],
        t3.[Name] AS [Name],
        t1.[person_id] AS [person_id],
        t2.[Position1] AS [Position1],
        t3.[preferred_name] AS [preferred_name],
        t3.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t4.[Surname] AS [Surname],
        t3.[Surname_ID] AS [surname_id],
        t0.[Teacher_Id] AS [Teacher_Id]
    FROM (((([tbl_sign_teacher_class] AS t0 LEFT JOIN [tbl_sign_teacher] AS t1 ON t0.[Teacher_Id] = t1.[Teacher_Id]) LEFT JOIN [tbl_sign_class] AS t2 ON t0.[Class_Id] = t2.[Class_id]) LEFT JOIN [tbl_people] AS t3 ON t1.[person_id] = t3.[Person_ID]) LEFT JOIN [tbl_surname] AS t4 ON t3.[Surname_ID] = t4.[Surname_ID]);

CREATE VIEW [qry_sms_access_family] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[person_id] AS [person_id],
        t0.[Surname_ID] AS [Surname_ID]
    FROM [tbl_people] AS t0;

CREATE VIEW [qry_sms_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[list_id] AS [list_id],
        t0.[Person_ID] AS [Person_ID]
    FROM [tbl_list_groups] AS t0;

CREATE VIEW [qry_sms_history] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[history_id] AS [history_id],
        t0.[Record] AS [Record]
    FROM [tbl_sms_history] AS t0;

CREATE VIEW [qry_sms_list_edit] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[forced_list] AS [forced_list],
        t0.[forced_person] AS [forced_person],
        t0.[list_id] AS [list_id],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[Surname] AS [Surname],
        t1.[Surname_ID] AS [surname_ID]
    FROM (([tbl_list_groups] AS t0 INNER JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_surname] AS t2 ON t1.[Surname_ID] = t2.[Surname_ID])
    ORDER BY t2.[Surname], t1.[Surname_ID], t1.[Position1];

CREATE VIEW [qry_sms_list_edit_family_details] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[family_fax] AS [family_fax],
        t0.[family_Mobile] AS [family_Mobile],
        t0.[phone] AS [phone],
        t0.[surname_id] AS [Surname_ID]
    FROM [tbl_address] AS t0;

CREATE VIEW [qry_sms_list_edit_individual_details] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[business_fax] AS [business_fax],
        t0.[Business_Phone] AS [Business_Phone],
        t0.[Mobile_Phone] AS [Mobile_Phone],
        t1.[Name] AS [Name],
        t0.[Person_ID] AS [Person_ID],
        t1.[Position1] AS [Position1],
        t1.[preferred_name] AS [preferred_name],
        t1.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t1.[Surname_ID] AS [Surname_id]
    FROM ([tbl_personal_details] AS t0 LEFT JOIN [tbl_people] AS t1 ON t0.[Person_ID] = t1.[Person_ID]);

CREATE VIEW [qry_sms_list_forced_name] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Name] AS [Name],
        t0.[Position1] AS [Position1],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Surname_ID] AS [surname_ID]
    FROM [tbl_people] AS t0;

-- Every person (the SMS loaders and Find_If_Data_Missing look anyone up by person_ID) with their details and family.
CREATE VIEW [qry_sms_main_menu_group] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[business_fax] AS [business_fax],
        t1.[Business_Phone] AS [Business_Phone],
        t1.[Bussiness_fax_hidden] AS [Bussiness_fax_hidden],
        t1.[Bussiness_phone_hidden] AS [Bussiness_phone_hidden],
        t2.[family_fax] AS [family_fax],
        t2.[family_fax_hidden] AS [family_fax_hidden],
        t2.[family_Mobile] AS [family_Mobile],
        t2.[family_mobile_hidden] AS [family_mobile_hidden],
        t1.[Mobile_hidden] AS [Mobile_hidden],
        t1.[Mobile_Phone] AS [Mobile_Phone],
        t0.[Name] AS [Name],
        t1.[other_surname] AS [other_surname],
        t0.[Person_ID] AS [Person_ID],
        t0.[preferred_name] AS [preferred_name],
        t0.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t2.[phone] AS [phone],
        t2.[phone_hidden] AS [phone_hidden],
        t0.[Position1] AS [Position1],
        t3.[Surname] AS [Surname],
        t1.[surname_hidden] AS [surname_hidden],
        t0.[surname_ID] AS [surname_ID]
    FROM ((([tbl_people] AS t0 LEFT JOIN [tbl_personal_details] AS t1 ON t0.[Person_ID] = t1.[Person_ID]) LEFT JOIN [tbl_address] AS t2 ON t0.[surname_ID] = t2.[surname_id]) LEFT JOIN [tbl_surname] AS t3 ON t0.[surname_ID] = t3.[Surname_ID]);

CREATE VIEW [qry_sms_report] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Person_ID] AS [person_id],
        t0.[surname_id] AS [surname_id],
        t0.[List_id] AS [list_id],
        t1.[list_name] AS [list_name],
        t1.[list_type] AS [list_type]
    FROM [tbl_list_groups] AS t0 LEFT JOIN [tbl_list_name] AS t1 ON t0.[List_id] = t1.[list_id];

CREATE VIEW [qry_status_all] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Person_ID] AS [Person_ID],
        t0.[Status_ID] AS [Status_ID]
    FROM [tbl_status] AS t0;

CREATE VIEW [qry_status_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Status] AS [Status],
        t0.[Status_Id] AS [Status_Id],
        t0.[Position1] AS [Position1]
    FROM [tbl_status_setup] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_status_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Person_ID] AS [Person_ID],
        t1.[Status] AS [status],
        t0.[Status_ID] AS [Status_ID]
    FROM [tbl_status] AS t0 LEFT JOIN [tbl_status_setup] AS t1 ON t0.[Status_ID] = t1.[Status_Id];

CREATE VIEW [qry_suburb_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[postcode] AS [postcode],
        t0.[suburb] AS [suburb],
        t0.[suburb_id] AS [suburb_id],
        t0.[position1] AS [Position1]
    FROM [tbl_suburb_setup] AS t0 ORDER BY t0.[position1];

CREATE VIEW [qry_suburb_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[postcode_var] AS [postcode_var],
        t1.[suburb] AS [suburb],
        t0.[Suburb_ID] AS [Suburb_ID],
        t0.[Surname_ID] AS [Surname_ID],
        t0.[Type] AS [Type]
    FROM [tbl_suburb] AS t0 LEFT JOIN [tbl_suburb_setup] AS t1 ON t0.[Suburb_ID] = t1.[suburb_id];

CREATE VIEW [qry_title_list] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Title] AS [Title],
        t0.[title_id] AS [title_id],
        t0.[Position1] AS [Position1]
    FROM [tbl_title] AS t0 ORDER BY t0.[Position1];

CREATE VIEW [qry_venue_booking_find_administrator_name] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Administrator_Name] AS [Administrator_Name],
        t0.[Booking_ID] AS [Booking_ID]
    FROM ([tbl_venue_booking_administrator] AS t0 LEFT JOIN [tbl_venue_administrator_setup] AS t1 ON t0.[Administrator_ID] = t1.[Administrator_Id]);

CREATE VIEW [qry_venue_booking_find_room_name] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Booking_ID] AS [Booking_ID],
        t1.[Room_Name] AS [Room_Name]
    FROM ([tbl_venue_booking_room] AS t0 LEFT JOIN [tbl_venue_room_setup] AS t1 ON t0.[Room_ID] = t1.[Room_Id]);

CREATE VIEW [qry_venue_load_administrator] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Administrator_Id] AS [Administrator_Id],
        t0.[Administrator_Name] AS [Administrator_Name],
        t0.[Venue_Project_Id] AS [Venue_Project_Id]
    FROM [tbl_venue_administrator_setup] AS t0;

CREATE VIEW [qry_venue_load_event] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Event_Id] AS [Event_Id],
        t0.[Event_Name] AS [Event_Name],
        t0.[Venue_Project_Id] AS [Venue_Project_Id]
    FROM [tbl_venue_event_setup] AS t0;

CREATE VIEW [qry_venue_load_event_via_booking_id] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Booking_ID] AS [Booking_ID],
        t0.[Event] AS [Event]
    FROM [tbl_venue_booking_details] AS t0;

CREATE VIEW [qry_venue_load_project] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Venue_project_id] AS [Venue_project_id],
        t0.[Venue_project_Name] AS [Venue_project_Name]
    FROM [tbl_venue_project_setup] AS t0;

CREATE VIEW [qry_venue_load_records] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[Administrator_Id] AS [Administrator_Id],
        t0.[Alert_Reminder] AS [Alert_Reminder],
        t0.[Booking1_Date_To] AS [Booking1_Date_To],
        t0.[Booking_Finish] AS [Booking_Finish],
        t0.[Booking_ID] AS [Booking_ID],
        t0.[Booking_Start] AS [Booking_Start],
        t0.[Booking_Type] AS [Booking_Type],
        t1.[Contact_Email] AS [Contact_Email],
        t1.[Contact_Given] AS [Contact_Given],
        t1.[Contact_Mobile] AS [Contact_Mobile],
        t1.[Contact_Phone] AS [Contact_Phone],
        t1.[Contact_Surname] AS [Contact_Surname],
        t1.[Created] AS [Created],
        t1.[Event] AS [Event],
        t1.[Notes] AS [Notes],
        t0.[Pattern2_Date_Finish] AS [Pattern2_Date_Finish],
        t0.[Pattern2_Date_Start] AS [Pattern2_Date_Start],
        t0.[Pattern2_Day] AS [Pattern2_Day],
        t0.[Pattern2_Week] AS [Pattern2_Week],
        t0.[Pattern_1] AS [Pattern_1],
        t0.[Pattern_2] AS [Pattern_2],
        t0.[Pattern_3] AS [Pattern_3],
        t0.[Pattern_4] AS [Pattern_4],
        t0.[Pattern_5] AS [Pattern_5],
        t0.[Pattern_Day] AS [Pattern_Day],
        t0.[Venue_Project_Id] AS [Venue_Project_Id]
    FROM (([tbl_venue_booking] AS t0 LEFT JOIN [tbl_venue_booking_details] AS t1 ON t0.[Booking_ID] = t1.[Booking_ID]) LEFT JOIN [tbl_venue_booking_administrator] AS t2 ON t0.[Booking_ID] = t2.[Booking_ID]);

CREATE VIEW [qry_venue_load_records2] AS
    SELECT t0.*,
        t1.[Contact_Email] AS [Contact_Email],
        t1.[Contact_Given] AS [Contact_Given],
        t1.[Contact_Mobile] AS [Contact_Mobile],
        t1.[Contact_Phone] AS [Contact_Phone],
        t1.[Contact_Surname] AS [Contact_Surname],
        t1.[Created] AS [Created],
        t1.[Event] AS [Event],
        t1.[Notes] AS [Notes],
        t2.[Administrator_ID] AS [Administrator_ID]
    FROM ([tbl_venue_booking] AS t0 LEFT JOIN [tbl_venue_booking_details] AS t1 ON t0.[Booking_ID] = t1.[Booking_ID]) LEFT JOIN [tbl_venue_booking_administrator] AS t2 ON t0.[Booking_ID] = t2.[Booking_ID];

CREATE VIEW [qry_venue_load_records_room] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Booking_ID] AS [Booking_ID],
        t1.[Room_ID] AS [Room_ID],
        t0.[Room_Name] AS [Room_Name],
        t0.[Venue_Project_Id] AS [Venue_Project_Id]
    FROM ([tbl_venue_room_setup] AS t0 LEFT JOIN [tbl_venue_booking_room] AS t1 ON t0.[Room_Id] = t1.[Room_ID]);

CREATE VIEW [qry_venue_load_room] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Room_Id] AS [Room_Id],
        t0.[Room_Name] AS [Room_Name],
        t0.[Venue_Project_Id] AS [Venue_Project_Id]
    FROM [tbl_venue_room_setup] AS t0;

CREATE VIEW [qry_visitation_request_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[email] AS [email],
        p.[Name] AS [name],
        p.[preferred_name] AS [preferred_name],
        p.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Person_id] AS [Person_id],
        t0.[Pre_notes] AS [Pre_notes],
        t0.[Request_Date] AS [Request_Date],
        t0.[Requested_by] AS [Requested_by],
        d.[Surname] AS [surname],
        t0.[surname_id] AS [surname_id],
        t0.[team_id] AS [team_id]
    FROM ([tbl_visitation_request] AS t0
        LEFT JOIN [tbl_people] AS p ON p.[Person_ID] = t0.[Person_id])
        LEFT JOIN [tbl_surname] AS d ON d.[Surname_ID] = p.[Surname_ID];

CREATE VIEW [qry_visitation_team_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Team] AS [Team],
        t0.[Team_Id] AS [team_id]
    FROM [tbl_visitation_setup] AS t0
    ORDER BY t0.[Team_position];

CREATE VIEW [qry_visitation_team_members] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        p.[Name] AS [Name],
        p.[preferred_name] AS [preferred_name],
        p.[Preferred_Name_hidden] AS [Preferred_Name_hidden],
        t0.[Person_id] AS [Person_id],
        t0.[position1] AS [position1],
        d.[Surname] AS [Surname],
        p.[Surname_ID] AS [surname_id],
        t0.[team_id] AS [team_id]
    FROM ([tbl_visitation_team_members] AS t0
        LEFT JOIN [tbl_people] AS p ON p.[Person_ID] = t0.[Person_id])
        LEFT JOIN [tbl_surname] AS d ON d.[Surname_ID] = p.[Surname_ID]
    ORDER BY t0.[position1];

CREATE VIEW [qry_weekly_load] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[group1] AS [group1],
        t0.[group_id] AS [group_id],
        t0.[group_type] AS [group_type],
        t0.[weekly_project_id] AS [weekly_project_id]
    FROM [tbl_weekly_group] AS t0;

CREATE VIEW [qry_weekly_load_dates] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Weekly_date] AS [Weekly_date],
        t0.[Weekly_date_id] AS [Weekly_date_id],
        t0.[Weekly_project_id] AS [Weekly_project_id]
    FROM [tbl_weekly_date] AS t0;

CREATE VIEW [qry_weekly_load_groups] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[group1] AS [group1],
        t0.[group_id] AS [group_id],
        t0.[group_type] AS [group_type],
        t0.[weekly_project_id] AS [weekly_project_id]
    FROM [tbl_weekly_group] AS t0;

CREATE VIEW [qry_weekly_load_project] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[Weekly_project] AS [Weekly_project],
        t0.[Weekly_project_id] AS [Weekly_project_id]
    FROM [tbl_weekly_project] AS t0;

CREATE VIEW [qry_weekly_memo] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t1.[Weekly_date] AS [Weekly_date],
        t0.[Weekly_date_id] AS [Weekly_date_id],
        t1.[Weekly_project_id] AS [Weekly_project_id],
        t0.[Notes] AS [Notes]
    FROM [tbl_weekly_memo] AS t0 INNER JOIN [tbl_weekly_date] AS t1 ON t0.[Weekly_date_id] = t1.[Weekly_date_id];

CREATE VIEW [qry_weekly_output_anlaysis] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t2.[amount] AS [amount],
        t1.[group_id] AS [group_id],
        t0.[Weekly_date] AS [Weekly_date],
        t0.[Weekly_project_id] AS [Weekly_project_id]
    FROM (([tbl_weekly_date] AS t0 LEFT JOIN [tbl_weekly_group] AS t1 ON t0.[Weekly_project_id] = t1.[weekly_project_id]) LEFT JOIN [tbl_weekly_amount] AS t2 ON t1.[group_id] = t2.[Group_id] AND t0.[Weekly_date_id] = t2.[date_id]);
