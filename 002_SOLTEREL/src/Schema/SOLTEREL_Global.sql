-- SOLTEREL_Global.Pas: schema of the global database, worked out from the tables and saved queries (qry_..., as views)
-- that the SQL strings of 002/003 name and the columns their callers read. Plain SQLite DDL run through the Jet stand-in.
-- Every table has the autonumber key Dummy_Key that the command builder and the callers use; Number and Yes/No
-- columns default to 0, as Access gives them. Where callers spell a column two ways, each spelling is a column of
-- its own (the fullest use); a note above a table names any such pair within it. Each view carries the Dummy_Key
-- of its first table, so that the command builder can edit, add and delete rows of a one-table view.

CREATE TABLE [church_db_names] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Church] TEXT,
    [Church1] TEXT,
    [Church2] TEXT,
    [Church3] TEXT,
    [Church4] TEXT,
    [Church5] TEXT,
    [Church6] TEXT,
    [Church7] TEXT
);

CREATE TABLE [tbl_audio_note] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Description] TEXT,
    [File_Name] TEXT
);

CREATE TABLE [tbl_email_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Auto_Port_SSL] YESNO DEFAULT 0,
    [Chunking] YESNO DEFAULT 0,
    [Delay_After] LONG DEFAULT 0,
    [Delay_Time] LONG DEFAULT 0,
    [Email_Address] TEXT,
    [Email_Delay] YESNO DEFAULT 0,
    [Email_Restriction] YESNO DEFAULT 0,
    [Email_Restriction_Amount] CURRENCY DEFAULT 0,
    [Enable_SSL] YESNO DEFAULT 0,
    [Mail_Authentication] YESNO DEFAULT 0,
    [Mode] TEXT,
    [PassWord1] TEXT,
    [Port] LONG DEFAULT 0,
    [Server_Authentication] YESNO DEFAULT 0,
    [SMTP] TEXT,
    [SSL_Mode] TEXT,
    [UserName] TEXT,
    [Your_Name] TEXT
);

CREATE TABLE [tbl_email_tracking] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Email] TEXT,
    [Given] TEXT,
    [Surname] TEXT,
    [Tag] LONG DEFAULT 0
);

CREATE TABLE [tbl_google_map] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Country] TEXT,
    [State] TEXT
);

CREATE TABLE [tbl_id_label] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_id_nametag] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Id_found] LONG DEFAULT 0
);

CREATE TABLE [tbl_label_data] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [And_Family] TEXT,
    [bold] YESNO DEFAULT 0,
    [Colour_Name] TEXT,
    [first_person_name] TEXT,
    [Font_Name] TEXT,
    [font_size] LONG DEFAULT 0,
    [Gap_Across] TEXT,
    [Gap_down] TEXT,
    [Height] LONG DEFAULT 0,
    [ID] LONG DEFAULT 0,
    [Include_Address] YESNO DEFAULT 0,
    [Include_Title] YESNO DEFAULT 0,
    [Initial_only] TEXT,
    [Italic] YESNO DEFAULT 0,
    [Label_amount] CURRENCY DEFAULT 0,
    [Left_Margin] LONG DEFAULT 0,
    [N_bold] YESNO DEFAULT 0,
    [N_Colour_Name] TEXT,
    [N_Font_Name] TEXT,
    [N_font_size] LONG DEFAULT 0,
    [N_Italic] YESNO DEFAULT 0,
    [N_Underline] YESNO DEFAULT 0,
    [Page_Left] LONG DEFAULT 0,
    [Page_Top] LONG DEFAULT 0,
    [spare1] TEXT,
    [Top_Margin] LONG DEFAULT 0,
    [Underline] YESNO DEFAULT 0,
    [width] LONG DEFAULT 0
);

CREATE TABLE [tbl_label_master_list] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [ID] LONG DEFAULT 0,
    [Label_Name] TEXT,
    [Position1] LONG DEFAULT 0
);

CREATE TABLE [tbl_map_config] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Alpha_top] YESNO DEFAULT 0,
    [bypass_i] YESNO DEFAULT 0,
    [grid_width] TEXT,
    [side_scale] TEXT,
    [top_scale] TEXT
);

CREATE TABLE [tbl_map_landmark] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Landmark] TEXT,
    [Map] TEXT,
    [Ref] TEXT
);

CREATE TABLE [tbl_map_layout] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Row0] TEXT,
    [Row1] TEXT,
    [Row10] TEXT,
    [Row2] TEXT,
    [Row3] TEXT,
    [Row4] TEXT,
    [Row5] TEXT,
    [Row6] TEXT,
    [Row7] TEXT,
    [Row8] TEXT,
    [Row9] TEXT
);

CREATE TABLE [tbl_sms_setup] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [SMS_Area] TEXT,
    [SMS_Cost] TEXT,
    [SMS_Daylight_Saving] TEXT,
    [SMS_First_Digits] TEXT,
    [SMS_Local_Area] TEXT,
    [SMS_Low_Amount] TEXT,
    [SMS_Name] TEXT,
    [SMS_option] TEXT,
    [SMS_Password] TEXT,
    [SMS_Return_Number] TEXT
);

CREATE TABLE [tbl_sms_tracking] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [Given] TEXT,
    [Mobile] TEXT,
    [Surname] TEXT,
    [Tag] LONG DEFAULT 0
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
    [encrpted_notebook] TEXT,
    [Export_Path] TEXT,
    [Export_Path_Option] LONG DEFAULT 0,
    [follow_up] TEXT,
    [Main_Menu_Address_book] TEXT,
    [Message_Board] LONG DEFAULT 0, -- a number: the main menu stores True (1) and opens the board when it reads 1
    [Pastoral_address_position] LONG DEFAULT 0,
    [pin_auto_number_start] TEXT,
    [Scribble_pad] MEMO,
    [Security] TEXT,
    [Security_Case_Sensitive] TEXT,
    [Security_on_startup] TEXT,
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

CREATE TABLE [tbl_tag_data] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [bold] YESNO DEFAULT 0,
    [check_border] LONG DEFAULT 0,
    [Gap_Across] TEXT,
    [Gap_down] TEXT,
    [given_bold] YESNO DEFAULT 0,
    [given_colour] TEXT,
    [given_font] TEXT,
    [given_font_size] LONG DEFAULT 0,
    [given_italic] YESNO DEFAULT 0,
    [given_underline] YESNO DEFAULT 0,
    [Height] LONG DEFAULT 0,
    [ID] LONG DEFAULT 0,
    [include_logo_image] YESNO DEFAULT 0,
    [include_logo_text] YESNO DEFAULT 0,
    [italic] YESNO DEFAULT 0,
    [Label_amount] CURRENCY DEFAULT 0,
    [Left_Margin] LONG DEFAULT 0,
    [Left_to_right] TEXT,
    [logo_colour] TEXT,
    [Logo_File_Name] TEXT,
    [logo_font] TEXT,
    [logo_height] LONG DEFAULT 0,
    [logo_left] LONG DEFAULT 0,
    [logo_text] TEXT,
    [logo_top] LONG DEFAULT 0,
    [logo_width] LONG DEFAULT 0,
    [Page_Left] LONG DEFAULT 0,
    [Page_Top] LONG DEFAULT 0,
    [spare1] TEXT,
    [surname_bold] YESNO DEFAULT 0,
    [surname_colour] TEXT,
    [surname_font] TEXT,
    [surname_font_size] LONG DEFAULT 0,
    [surname_italic] YESNO DEFAULT 0,
    [surname_underline] YESNO DEFAULT 0,
    [text_logo_font_size] LONG DEFAULT 0,
    [text_logo_left] LONG DEFAULT 0,
    [text_logo_top] LONG DEFAULT 0,
    [Top_Margin] LONG DEFAULT 0,
    [top_to_bottom] TEXT,
    [underline] YESNO DEFAULT 0,
    [width] LONG DEFAULT 0
);

CREATE TABLE [tbl_tag_master_list] (
    [Dummy_Key] INTEGER PRIMARY KEY AUTOINCREMENT,
    [ID] LONG DEFAULT 0,
    [Position1] LONG DEFAULT 0,
    [tag_Name] TEXT
);

-- The settings rows that the programs read at row 0 (and the conversion writes into). The master is at the program's
-- database edition (Family_DB_Edition, Global_DB_Edition), as the start's upgrade check reads it.
-- A compacting every 20 starts (Check_if_Upgrade_is_Needed asks once the start count passes compacting_Total).
INSERT INTO [tbl_startup] ([Version], [compacting_Total]) VALUES ('14.001', 20);
INSERT INTO [church_db_names] ([Church1], [Church2], [Church3], [Church4], [Church5], [Church6], [Church7]) VALUES ('Church 1', 'Church 2', 'Church 3', 'Church 4', 'Church 5', 'Church 6', 'Church 7');
INSERT INTO [tbl_email_setup] DEFAULT VALUES;
INSERT INTO [tbl_sms_setup] DEFAULT VALUES;
INSERT INTO [tbl_map_config] DEFAULT VALUES;

CREATE VIEW [qry_load_label] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[ID] AS [ID],
        t0.[Label_Name] AS [Label_Name]
    FROM [tbl_label_master_list] AS t0;

CREATE VIEW [qry_load_tag] AS
    SELECT t0.[Dummy_Key] AS [Dummy_Key],
        t0.[ID] AS [ID],
        t0.[tag_Name] AS [tag_Name]
    FROM [tbl_tag_master_list] AS t0;
