' Sets up, runs and closes the family record editor form, and builds the section menu grid that
' sits beside its tabs. Loading applies the security and cloud restrictions, styles the grids and
' calls Setup_Family_Editor, which adds one menu row per section that security allows. Each row
' keeps a section number in its third cell, and the colouring methods branch on that number rather
' than on row position. Closing checks validation and saving before it releases the family lock,
' so a cancelled close keeps everything in place. Main_Menu_Details_Tab carries the chosen details
' tab from one close to the next load.
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports System.IO
Imports System.Drawing.Printing
Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These controls are created with the form and declared WithEvents, so Handles clauses can
    ''' bind to them as soon as the form exists.
    ''' </summary>
    Friend WithEvents B_Status As New System.Windows.Forms.ListBox
    Friend WithEvents B_Group As New System.Windows.Forms.ListBox
    Friend WithEvents B_Active As New System.Windows.Forms.ListBox
    Friend WithEvents B_Potential As New System.Windows.Forms.ListBox
    Friend WithEvents B_Medical As New System.Windows.Forms.ListBox
    Friend WithEvents B_Relationship As New System.Windows.Forms.ListBox
    ''' <summary>
    ''' Turning off the user-add row means Rows.Count counts only real entries, with no blank row at
    ''' the end.
    ''' </summary>
    Friend WithEvents B_In_Date As New System.Windows.Forms.DataGridView With {.AllowUserToAddRows = False}
    Friend WithEvents B_Flexi As New System.Windows.Forms.DataGridView With {.AllowUserToAddRows = False}
    Friend WithEvents B_Sms As New System.Windows.Forms.ListBox
    Friend WithEvents B_email As New System.Windows.Forms.ListBox
    Friend WithEvents Temp_Name As New System.Windows.Forms.TextBox

    ''' <summary>
    ''' Starts at -1, the same "nothing chosen" value this form uses for its other memory positions.
    ''' </summary>
    Dim ad_mem As Integer = -1
    Dim ch_mem As Integer = -1
    ''' <summary>
    ''' Twelve personal-detail names, in a fixed order. Most match controls that the Personal
    ''' Details check in work_main_menu_Individual_status reads, spelled as they stand.
    ''' </summary>
    Dim key_order() As String = {"Title", "Preffered_Name", "Middle_Name", "Other_Surname", "BirthDate", "School_Year", "Mobile_Phone", "Personal_Email", "Business_phone", "Business_Fax", "Business_Email", "Pin"}
    ''' <summary>
    ''' The scaling mode is set before InitializeComponent and rescaled after it, so the designer
    ''' layout is built under one mode and then adjusted once.
    ''' </summary>
    Public Sub New()
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' The whole load runs inside one Try. An exception hands over to err and skips every later
    ''' step, including tab restore and fonts.
    ''' </summary>
    Private Sub Editor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The covers are only shown when security_mode is -1, and then only for the
            ' security_level entries that read 0.
            If security_mode = -1 Then
                If security_level(25) = 0 Then
                    BirthDate_cover.Visible = True
                End If
                ' The cover shows only when both entries are 0; either one being nonzero keeps it
                ' hidden.
                If security_level(4) = 0 And security_level(5) = 0 Then
                    Financer_cover.Visible = True
                End If
            End If
            ' When Cloud_Active is -1, the cloud-related buttons and the Pin box are disabled and
            ' a label is shown in their place.
            If Cloud_Active = -1 Then
                btn_Select.Enabled = False
                Btn_test.Enabled = False
                Btn_View.Enabled = False
                Pin.Enabled = False
                Cloud_pin_label.Visible = True
            End If

            Call CursorBusy()  'display system busy pointer
            Call Setup_Window_Size(Me) 'setup window moditors and screen scaling
            ' The caption becomes "New File" first and may then gain " (Read Only)". Setup_Caption
            ' is called only after both changes.
            If pass1 = 1 Then Me.Text = "New File"  'setup caption if it is a new file
            If security_mode = -1 AndAlso security_level(31) = -1 Then Me.Text = Me.Text & " (Read Only)"
            Call Setup_Caption(Me)

            Call LoadHelp(Me)
            ' Set to -1 here; nothing in this file sets it back.
            Loading_Setups = -1


            Background_Family_color = Color.DarkTurquoise

            ' The grid font changes first and the cell style then copies it, so the cells and rows
            ' draw at the same size as the 20 pixel template.
            Call Change_To_Arial_10_Font(User_Family_Members)
            User_Family_Members.DefaultCellStyle.Font = User_Family_Members.Font

            User_Family_Members.ColumnHeadersVisible = False
            User_Family_Members.GridColor = Color.LightGray
            User_Family_Members.BackgroundColor = Color.LightGray
            User_Family_Members.RowTemplate.Height = 20


            ' Fills the section menu and the condition combo box. The menu exists before any later
            ' code colours its rows.
            Call Setup_Family_Editor(Family_Condition, Main_Tab)

            ' ReDim with 14 gives indexes 0 to 14, which is 15 slots. Detail_Data_Dim_amount
            ' records the upper bound 14, not the count. Detail_Hidden likewise gets indexes 0 to
            ' 10.
            ReDim Detail_Data(14)
            Detail_Data_Dim_amount = 14
            ReDim Detail_Hidden(10)
            ' These shared positions are reset to -1 on every load.
            List_Box_Memory_Postion = -1
            Family_Members_Highlight_Memory = -1
            Family_Entry_list_Memory = -1
            Family_Entry_position_Memory = -1
            ' With CausesValidation off, clicking the tool strip does not raise Validating on the
            ' control that has focus, so toolbar commands still work while a field is mid-edit.
            ToolStrip1.CausesValidation = False
            Call Change_To_Arial_10_Font(In_date_list)
            Call Change_To_Arial_10_Font(Flexi_List)
            Call Change_To_Arial_10_Font(Family_date_list)
            Call Change_To_Arial_10_Font(family_event)
            Call Change_To_Arial_10_Font(Other_Contacts)
            Call Change_To_Arial_10_Font(visitation_list)


            ' Restores the tab that Editor_FormClosing saved into Main_Menu_Details_Tab when the
            ' editor last closed.
            Details_Tab.SelectedIndex = Main_Menu_Details_Tab

            If Family_Auto_Save = -1 Then
                Me.File_Menu_Auto_save.Checked = True
            End If
            ' When address_format is -1, both address labels read Town/City.
            If address_format = -1 Then
                Label8.Text = "Town/City"
                Label60.Text = "Town/City"
            End If
        Catch ex As Exception
            Call err("Editor Load Event", ex, "", 0)
        End Try
    End Sub 'Editor_Loads
    ''' <summary>
    ''' The order matters. Validation and the save prompt can cancel the close, and each returns
    ''' before the lock is released, so a cancelled close keeps the family file locked and the
    ''' webcam running.
    ''' </summary>
    Private Sub Editor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try


            ' A result of -1 from Test_Validate cancels the close before the tab is remembered or
            ' anything is saved.
            If Test_Validate() = -1 Then
                e.Cancel = True
                Exit Sub
            End If

            ' Stored for Editor_Load to restore next time.
            Main_Menu_Details_Tab = Details_Tab.SelectedIndex

            ' Saving checks are skipped completely when Dont_Save_Data is nonzero. The close then
            ' goes straight to unlocking.
            If Dont_Save_Data = 0 Then
                allow_exit_editor = -1
                ' allow_exit_editor is set to -1 before the check runs. A result of -1 from
                ' Check_For_Saving_File stops the close.
                If Check_For_Saving_File(0) = -1 Then
                    e.Cancel = True
                    Exit Sub
                End If
                ' Runs only once the local save check has let the close go ahead.
                Call Check_Saving_Cloud_File()
            End If

            Call Unlock_Family_File(lock_memory)

            Call Close_Down_Webcam()

            Call Return_To_Main_Menu(Me)


        Catch ex As Exception

            Call err("Editor Form closing", ex, "", 0)
        End Try


    End Sub 'Editor_FormClosing
    Private Sub Editor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Every key that reaches the form is passed on with the form's Tag, so help is chosen by
        ' the Tag value.
        Call LoadHelpKey(e, Me.Tag)
    End Sub 'Editor_KeyDown
    ''' <summary>
    ''' Hides the tab headers by shrinking their item size to one pixel high, then moves and resizes
    ''' the control to fill the freed space. For example, with ItemSize.Height 21, Top moves by 21 -
    ''' 1 - 25 = -5 (up 5 pixels) and Height grows by -21 + 40 = 19.
    ''' </summary>
    Sub Prepare_Editor_Tab(ByVal Tabcontrol As System.Windows.Forms.TabControl) 'remove tab titles


        Dim titleheight As Integer = 25
        Dim shift As Integer = 40

        ' Read before ItemSize is replaced, because the new size would give 1.
        Dim tabheight As Integer = Tabcontrol.ItemSize.Height

        Tabcontrol.Top = Tabcontrol.Top + tabheight - 1 - titleheight
        Tabcontrol.ItemSize = New System.Drawing.Size(0, 1)
        Tabcontrol.Height = Tabcontrol.Height - 21 + shift
    End Sub
    ''' <summary>
    ''' Each menu row holds a marker letter, a caption and a section number. The letter is "I" for
    ''' the personal sections 1 to 10 and "F" for the family ones. Sections that
    ''' Secure_Test_Suppress blocks are left out, and their names are appended to the shared sec
    ''' string instead.
    ''' </summary>
    Sub Setup_Family_Editor(ByVal family_condition As System.Windows.Forms.ComboBox, ByVal Main_Tab As System.Windows.Forms.TabControl)
        'setup comboboxes.
        Call Change_To_Arial_10_Font(Grid_Master_Menu)
        ' The cells take the Arial too: the designer's cell font (Microsoft Sans Serif, another
        ' font where it is missing) may not fit the 20 pixel rows, and Mono then draws no text.
        Grid_Master_Menu.DefaultCellStyle.Font = Grid_Master_Menu.Font
        Grid_Master_Menu.ColumnHeadersVisible = False
        Grid_Master_Menu.GridColor = Color.LightGray

        ' Column 0 holds the marker letter. This gives it its own colour and, further down,
        ' centred alignment.
        Grid_Master_Menu.Columns(0).DefaultCellStyle.ForeColor = Color.Brown
        Grid_Master_Menu.DefaultCellStyle.SelectionBackColor = Color.DarkSlateBlue


        Grid_Master_Menu.RowTemplate.Height = 20

        ' The four states are added in order, so SelectedIndex 0 is Active. The Personal Details
        ' check treats only a later index as data.
        family_condition.Items.Add("Active")
        family_condition.Items.Add("Privacy Request")
        family_condition.Items.Add("Prospect")
        family_condition.Items.Add("Archive")


        ' The flag is -1 only while the rows below are being added.
        loading_master_grid = -1
        Grid_Master_Menu.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopCenter
        ' Family Members, Personal Details and Address are always added. Address comes third even
        ' though its section number is 11, which is why later code matches on the number and not
        ' on row index.
        Grid_Master_Menu.Rows.Add("F", "Family Members", 0)
        Grid_Master_Menu.Rows.Add("I", "Personal Details", 1)
        Grid_Master_Menu.Rows.Add("F", "Address", 11)
        ' An Integer starts at 0. It becomes -1 once any section is suppressed.
        Dim sec_remove As Integer
        ' A return of 0 means the section is allowed. Any other value appends the section name and
        ' a comma to sec, which this method never clears, only adds to.
        If Secure_Test_Suppress(49) = 0 Then
            Grid_Master_Menu.Rows.Add("I", "Status", 2)
        Else : sec = sec & " Status," : sec_remove = -1
        End If
        If Secure_Test_Suppress(50) = 0 Then
            Grid_Master_Menu.Rows.Add("I", "Individual Groups", 3)
        Else : sec = sec & " Individual Groups," : sec_remove = -1
        End If
        If Secure_Test_Suppress(51) = 0 Then
            Grid_Master_Menu.Rows.Add("I", "Ministry", 4)
        Else : sec = sec & " Active & Potential Ministry," : sec_remove = -1
        End If
        If Secure_Test_Suppress(53) = 0 Then
            Grid_Master_Menu.Rows.Add("I", "Medical", 5)
        Else : sec = sec & " Medical," : sec_remove = -1
        End If
        If Secure_Test_Suppress(54) = 0 Then
            Grid_Master_Menu.Rows.Add("I", "Relationship", 6)
        Else : sec = sec & " Relationship," : sec_remove = -1
        End If

        If Secure_Test_Suppress(56) = 0 Then
            Grid_Master_Menu.Rows.Add("I", "Individual Dates", 7)
        Else : sec = sec & " Individual Dates," : sec_remove = -1
        End If
        If Secure_Test_Suppress(57) = 0 Then
            Grid_Master_Menu.Rows.Add("I", "Flexi Fields", 8)
        Else : sec = sec & " Flexi Fields," : sec_remove = -1
        End If
        If Secure_Test_Suppress(58) = 0 Then
            Grid_Master_Menu.Rows.Add("I", "SMS List", 9)
        Else : sec = sec & " SMS List," : sec_remove = -1
        End If
        If Secure_Test_Suppress(59) = 0 Then
            Grid_Master_Menu.Rows.Add("I", "Email List", 10)
        Else : sec = sec & " Email List," : sec_remove = -1
        End If
        If Secure_Test_Suppress(32) = 0 Then
            Grid_Master_Menu.Rows.Add("F", "Other Contact", 12)
        Else : sec = sec & " Other Contact," : sec_remove = -1
        End If
        If Secure_Test_Suppress(60) = 0 Then
            Grid_Master_Menu.Rows.Add("F", "Family Group", 13)
        Else : sec = sec & " Family Group," : sec_remove = -1
        End If
        If Secure_Test_Suppress(39) = 0 Then
            Grid_Master_Menu.Rows.Add("F", "Family Events", 14)
        Else : sec = sec & " Family Event," : sec_remove = -1
        End If
        If Secure_Test_Suppress(61) = 0 Then
            Grid_Master_Menu.Rows.Add("F", "Family Date", 15)
        Else : sec = sec & " Family Date," : sec_remove = -1
        End If
        If Secure_Test_Suppress(40) = 0 Then
            Grid_Master_Menu.Rows.Add("F", "Visitation", 16)
        Else : sec = sec & " Visitation," : sec_remove = -1
        End If

        ' A single "Security Restriction" row with section number -1 is added when at least one
        ' section was left out. Every name appended to sec ends with a comma, and the Len(sec) - 1
        ' length passed to Left1 matches that final character.
        If sec_remove = -1 Then
            Grid_Master_Menu.Rows.Add("", "Security Restriction", -1)
            sec = Trim(Left1(sec, Len(sec) - 1))
        End If
        loading_master_grid = 0
        ' Called only after every row exists and the loading flag is back to 0.
        Call Prepare_Tab(Main_Tab, -1)
    End Sub
    Private Sub Grid_Master_Menu_CellContentClick_1(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid_Master_Menu.CellContentClick

    End Sub
    ''' <summary>
    ''' Whitens every row, including Family Members, the family sections and the Security
    ''' Restriction row.
    ''' </summary>
    Sub Reset_All_Menu_Master_personal_colour()


        For f As Integer = 0 To Grid_Master_Menu.Rows.Count - 1
            Grid_Master_Menu.Rows(f).DefaultCellStyle.BackColor = Color.White
        Next f
    End Sub
    ''' <summary>
    ''' Whitens only the rows numbered 1 to 10, which are the "I" rows. Family Members (0), Address
    ''' and the family sections (11 to 16) and the restriction row (-1) keep whatever colour they
    ''' had.
    ''' </summary>
    Sub Reset_Menu_Master_personal_colour()
        Dim rec As Integer
        For rec = 0 To Grid_Master_Menu.Rows.Count - 1

            Dim selector As Integer
            ' Reads the section number from the third cell. This is the same number
            ' Setup_Family_Editor stored, so hidden sections are simply never met.
            selector = Grid_Master_Menu.Rows(rec).Cells(2).Value

            Select Case selector
                Case 0
                Case 1
                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                Case 2
                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White

                Case 3
                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White

                Case 4
                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White

                Case 5
                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                Case 6

                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White

                Case 7
                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White

                Case 8
                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White

                Case 9
                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White

                Case 10
                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
            End Select
        Next rec

    End Sub
    ''' <summary>
    ''' Shades each menu row in Current_Active_Tab_colour when its section holds anything, and white
    ''' otherwise. Both conditions on this line are evaluated (And, not AndAlso). The method exits
    ''' only when Family_Members is disabled and First_time_load_new_file is 0.
    ''' </summary>
    Sub work_main_menu_Individual_status()
        If Family_Members.Enabled = False And First_time_load_new_file = 0 Then Exit Sub


        Dim rec As Integer
        Dim hit As Integer

        For rec = 0 To Grid_Master_Menu.Rows.Count - 1

            Dim selector As Integer
            selector = Grid_Master_Menu.Rows(rec).Cells(2).Value

            Select Case selector
                ' The Security Restriction row is always shaded, whatever data is present.
                Case -1
                    Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)

                Case 0
                    If Adult_list.Items.Count > 0 Or Child_list.Items.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                ' The ElseIf chain stops at the first field that holds data, so hit just needs one
                ' match. The three combo boxes count only from index 1, so a first-item choice
                ' counts as empty. Occupation counts any selection. For example, Gender at index 0
                ' with every text box blank and no Hidden box ticked gives hit = 0, so the row is
                ' white.
                Case 1
                    hit = 0
                    If Individual_Condition.SelectedIndex > 0 Then
                        hit = -1
                    ElseIf Family_Condition.SelectedIndex > 0 Then
                        hit = -1
                    ElseIf Gender.SelectedIndex > 0 Then
                        hit = -1
                    ElseIf Occupation.SelectedIndex > -1 Then
                        hit = -1
                    ElseIf Len(Trim(Title.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Preffered_Name.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Middle_Name.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(BirthDate.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Other_Surname.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Mobile_Phone.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Personal_Email.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Business_phone.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Business_Fax.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Business_Email.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(School_year.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Pin.Text)) > 0 Then
                        hit = -1
                    ElseIf Hidden_occupation.Checked = True Then
                        hit = -1
                    ElseIf Hidden_Title.Checked = True Then
                        hit = -1
                    ElseIf Hidden_preferred_name.Checked = True Then
                        hit = -1
                    ElseIf Hidden_Middle_name.Checked = True Then
                        hit = -1
                    ElseIf Hidden_Birthdate.Checked = True Then
                        hit = -1
                    ElseIf Hidden_other_surname.Checked = True Then
                        hit = -1
                    ElseIf Hidden_personal_mobile.Checked = True Then
                        hit = -1
                    ElseIf Hidden_personal_email.Checked = True Then
                        hit = -1
                    ElseIf Hidden_Business_phone.Checked = True Then
                        hit = -1
                    ElseIf Hidden_business_fax.Checked = True Then
                        hit = -1
                    ElseIf Hidden_Business_email.Checked = True Then
                        hit = -1
                    End If
                    If hit = -1 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If

                Case 2
                    If Status_list.Items.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 3
                    If group_list.Items.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 4
                    ' The Ministry row covers both the active and the potential lists, so either
                    ' one being non-empty shades it.
                    If Active_list.Items.Count > 0 Or Potential_list.Items.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 5
                    If Medical_list.Items.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 6
                    If Relationship_list.Items.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 7
                    ' This counts rows in the grid, unlike the list sections that count Items, so
                    ' it depends on that grid not showing a blank new-entry row.
                    If In_date_list.Rows.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 8
                    If Flexi_List.Rows.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 9
                    If Sms_list.Items.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 10
                    If Email_list.Items.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                ' Address is a family section but is checked the same way as Personal Details: the
                ' first non-blank residential, postal or family contact field, or the first ticked
                ' Hidden box, shades the row.
                Case 11
                    hit = 0
                    If Len(Trim(Residential_street.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Residential_street2.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Residential_postcode.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Residential_map.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Residential_ref.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Residential_state.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Residential_country.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Postal_street.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Postal_street2.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Postal_postcode.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Postal_state.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Postal_country.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Family_Mobile.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Family_email.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Family_email_description.Text)) > 0 Then
                        hit = -1
                    ElseIf Len(Trim(Family_fax.Text)) > 0 Then
                        hit = -1
                    ElseIf Residential_Hidden.Checked = True Then
                        hit = -1
                    ElseIf Postal_Hidden.Checked = True Then
                        hit = -1
                    ElseIf Family_mobile_hidden.Checked = True Then
                        hit = -1
                    ElseIf Family_email_hidden.Checked = True Then
                        hit = -1
                    ElseIf Family_fax_hidden.Checked = True Then
                        hit = -1
                    End If
                    If hit = -1 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If

                ' The remaining family sections shade as soon as their grid or list holds at least
                ' one entry.
                Case 12
                    If Other_Contacts.Rows.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 13
                    If Family_group_list.Items.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 14
                    If family_event.Rows.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 15
                    If Family_date_list.Rows.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
                Case 16
                    If visitation_list.Rows.Count > 0 Then
                        Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.FromName(Current_Active_Tab_colour)
                    Else : Grid_Master_Menu.Rows(rec).DefaultCellStyle.BackColor = Color.White
                    End If
            End Select
        Next rec

    End Sub
End Class
