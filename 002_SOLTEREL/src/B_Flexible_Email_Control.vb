' Drives a form for composing group emails: it fills a grid of recipient addresses, lets the user
' edit a rich-text message in a TX Text Control editor, and hands the message and the tagged rows
' to other forms that create the emails. The shared Email_Mode and pass1 values read in Load
' choose the behaviour. Mode 3 lists one family's addresses, mode 6 builds a visitation request
' letter, and modes 1, 2, 5 and 7 to 12 load addresses as soon as the form is shown. Data moves
' between this form and its dialogs through shared globals such as PassA, pass1, pass2,
' Datagridview_Global and Global_Table, so each dialog call is preceded by setting them and
' followed by reading them back. Server settings are read once in Load and reused by Create_Emails
' and launch_Queue, and Timer1 watches for the queue program to finish.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports MailBee
Imports System.IO
Imports TXTextControl


Public Class B_Flexible_Email_Control
    ''' <summary>
    ''' Set to -1 only while Email_List_Sorted pumps pending events, so Email_List_CellContentClick
    ''' ignores a check-box click raised during a sort.
    ''' </summary>
    Private sorting_list_manually As Integer
    ''' <summary>
    ''' Set to -1 once the Compose or Attachments entry of Item_list has been chosen. Create_Emails
    ''' reads it to switch to the compose tab for a single-person email whose tab was never opened.
    ''' </summary>
    Dim text_tab_loaded As Integer
    ''' <summary>
    ''' Makes the first visit to the compose tab move focus to the editor and then to Subject, once
    ''' per form.
    ''' </summary>
    Dim first_time As Integer
    ''' <summary>
    ''' -1 when the grid lists family rows (Send, Type, Family, Email Address), 0 when it lists
    ''' people with separate Surname and Given columns. Column indexes in btn_edit_Click and
    ''' ToolStripButton_Load_Click depend on it.
    ''' </summary>
    Dim family_group As Integer
    Dim Table1 As New DataTable
    Dim saved_name As String
    ''' <summary>
    ''' While -1, ToolStripButton_Load_Click keeps the family_group and caption set by a loaded
    ''' email list instead of restoring the values saved at Load.
    ''' </summary>
    Dim by_pass_reset As Integer
    ''' <summary>
    ''' Guards Shown so that the automatic load and the missing-server warning happen on the first
    ''' Shown only.
    ''' </summary>
    Dim loaded_record As Integer
    ''' <summary>
    ''' The server and sender settings from here through Email_Restriction_Amount are filled
    ''' together by Load_In_Server_Details in Load and passed unchanged to Activate_Email_Queue.
    ''' Create_Emails checks several of them before anything is built.
    ''' </summary>
    Dim Smtp_server As String
    Dim Server_Authentication As Integer
    Dim Mail_User_Name As String
    Dim Mail_Password As String
    Dim mail_Authentication As Integer
    Dim Mail_Option As Integer
    Dim Auto_Port_SSL As Integer
    Dim SSL_Mode As Integer
    Dim SSL_Option As Integer
    Dim Port As Integer
    Dim Chunking As Integer
    Dim Email_Address As String
    Dim Email_Name As String
    Dim Email_Delay As Integer
    Dim Email_Delay_Email As String
    Dim Email_delay_Time As String
    Dim Email_Restriction As Integer
    Dim Email_Restriction_Amount As Integer
    ''' <summary>
    ''' First argument to Activate_Email_Queue: Create_Emails with type 1 sets it to 1 before
    ''' launching, and the Queue button sets it to 0.
    ''' </summary>
    Dim Auto_Start_Send As Integer
    Dim trackingForm = New email_Tracking_Control
    ''' <summary>
    ''' The mem_ fields keep the family_group and Email_Mode found at Load, so a reload that is not
    ''' bypassed can undo the changes a loaded email list made.
    ''' </summary>
    Dim mem_family_group As Integer
    Dim mem_email_mode As Integer
    ''' <summary>
    ''' Caption set during Load. It is restored on each normal reload after btn_List_Click has
    ''' replaced it with the list name.
    ''' </summary>
    Dim Original_caption As String
    ''' <summary>
    ''' Set to -1 when mode 3 finds no addresses and the form closes itself.
    ''' </summary>
    Dim exit_program As Integer

    ''' <summary>
    ''' Resets the shared flags Load set and disposes the dialog forms this form used, so the next
    ''' access to those default instances creates new ones.
    ''' </summary>
    Private Sub Main_Menu_Group_Email_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        Allow_family_to_be_added_to_list = 0
        Format_Enable_Family_Position = 0
        Call unload_attachment_files()
        email_Tracking_Control.Dispose()
        Email_CC_Control.Dispose()
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub
    ''' <summary>
    ''' On Error Resume Next lets each Dispose run even if an earlier one fails.
    ''' Email_Export_Attachment is cleared to undo the -1 set at the end of Load.
    ''' </summary>
    Sub unload_attachment_files()
        On Error Resume Next
        Email_Export_Attachment = 0
        Access_Form_Page.Dispose()
        Access_Form_Sort.Dispose()
        Pre_Flight_Manual_Report_Date_Filter.Dispose()
        Pre_Flight_Manual_Report.Dispose()
        Email_Hidden_Fields.Dispose()
    End Sub

    Private Sub Main_Menu_Group_Email_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    ''' <summary>
    ''' The queue icon shows active when either the to-send folder or the error folder holds any
    ''' .Qml file. The error folder is counted only when the first count is zero, since one non-zero
    ''' count is enough.
    ''' </summary>
    Sub Check_for_Queue_files()

        Dim Queue_Files As Integer

        Queue_Files = CountFiles(Email_To_Send_Path, "*.Qml")
        If Queue_Files = 0 Then
            Queue_Files = CountFiles(Email_Error_Send_Path, "*.Qml")
        End If

        If Queue_Files > 0 Then
            ToolStripButton_Queue.Image = My.Resources.Queue_Active
        Else
            ToolStripButton_Queue.Image = My.Resources.Queue_None
        End If
    End Sub

    ''' <summary>
    ''' The scaling helpers bracket the designer call, one before the controls are created and one
    ''' after.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The order of steps matters: mode-specific layout comes first, then the order list and the
    ''' grid columns, which load_in_family_email and load_in_visitation_email extend, then the
    ''' combos, server settings and attachment globals.
    ''' </summary>
    Private Sub Main_Menu_Group_Email_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim code_type As String
        Dim code_type2 As String
        Try

            ' The CC table is shared, so clearing it here drops CC rows left from a previous use
            ' of the form.
            CC_Email_DataTable.Columns.Clear()
            CC_Email_DataTable.Reset()

            Call Find_Email_Signature_Document(Signature_Label)
            Format_Enable_Family_Position = -1
            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
            Hyper_link_view = -1
            Call Spelling_Setup(Email_Text, Speller_Switch, -1)
            Call Check_for_Queue_files()

            MailBee.Global.LicenseKey = Mailbee_license

            ' Mode 6 (visitation) hides the step list, address loading and send method, and shows
            ' the Visit_Address combo that picks one of the person's addresses.
            If Email_Mode = 6 Then
                Visit_Address.Visible = True
                Visit_label.Visible = True
                Text = PassA
                Item_list.Visible = False
                ToolStripLabel1.Visible = False
                ToolStripButton_Load.Visible = False
                ToolStripSeparator1.Visible = False
                ToolStripSeparator4.Visible = False
                Label1.Visible = False
                Send_Method.Visible = False
            End If

            ' Mode 3 lists one family's addresses, so the manual load controls are hidden and the
            ' list and tag buttons move up into the freed space.
            If Email_Mode = 3 Then
                ToolStripButton_Load.Visible = False
                ToolStripSeparator7.Visible = False
                manual_group.Visible = False
                btn_List.Top = 6
                btn_List.Left = 5
                btn_tag.Top = btn_List.Top + btn_List.Height - btn_tag.Height + 7
                btn_untag.Top = btn_List.Top + btn_List.Height - btn_untag.Height + 7
                btn_edit.Visible = False
                Email_List.Top = 58
                Email_List.Height = 455
                Tag_label.Top = 38
                Tag_Amount.Top = 38
                ' An Individual_Email_ID of 0 means the whole family. Any other value prefills a
                ' single person's message and subject from the shared values.
                If Individual_Email_ID = 0 Then
                    Text = "Email for the '" & PassA & "' family"
                Else
                    Email_Text.Text = Individual_Email_Message
                    Subject.Text = Individual_Email_Subject
                    Text = PassA
                End If
                No_Email_address.Visible = False
            ElseIf Email_Mode <> 6 Then
                Text = "Group Email for : " & PassA
            End If
            Original_caption = Text
            LoadHelp(Me)

            ' pass1 = -1 from the caller selects the family grid layout. The mem_ copies are taken
            ' straight afterwards for later reloads.
            If pass1 = -1 Then
                family_group = -1
            Else
                family_group = 0
            End If
            mem_email_mode = Email_Mode
            mem_family_group = family_group
            ' The ListBuild values 0, 1 and 2 stay tied to Personal, Family and Business whatever
            ' their position. Only the starting order changes, with Family first for a family
            ' list, and all three entries start checked.
            If family_group = 0 Then
                ListBuild(Order, "Personal Email", 0)
                ListBuild(Order, "Family Email", 1)
                ListBuild(Order, "Business Email", 2)
                Other_Surname.Visible = True
            Else
                ListBuild(Order, "Family Email", 1)
                ListBuild(Order, "Personal Email", 0)
                ListBuild(Order, "Business Email", 2)
                Other_Surname.Visible = False

            End If
            Order.SetItemChecked(0, True)
            Order.SetItemChecked(1, True)
            Order.SetItemChecked(2, True)

            Email_List.Font = New System.Drawing.Font("Arial", 10)

            ' Item_list entries map to tab indexes through their values, read back as Value1 in
            ' Item_list_SelectedIndexChanged. Mode 3 words the first entry as selecting rather
            ' than loading.
            If Email_Mode = 6 Then
                code_type = ""
                code_type2 = "Compose Email"
                Dim ln As String() = New String() {code_type, code_type2, "Add Attachments"}

                ' Values for List Entries (no need to change)
                Dim vl As Integer() = New Integer() {1, 2}
                Create_List(ln, vl, Item_list)
            Else
                If Email_Mode = 3 Then
                    code_type = "Select Email Addresses"
                Else
                    code_type = "Load in Email Addresses"
                End If
                code_type2 = "Compose Email"
                Dim ln As String() = New String() {code_type, code_type2, "Add Attachments"}

                ' Values for List Entries (no need to change)
                Dim vl As Integer() = New Integer() {0, 1, 2}
                Create_List(ln, vl, Item_list)
            End If

            ' Call the Tab Procedure
            Prepare_Tab(TabControl, 0)
            TabControl.Top = TabControl.Top - 4

            ' Mode 3 and 6 rows are added by hand, so they get a real check-box column now. Bound
            ' loads in ToolStripButton_Load_Click swap in a check-box template after binding
            ' instead.
            If family_group = 0 Then
                If Email_Mode = 3 Or Email_Mode = 6 Then
                    Dim chkCol As New System.Windows.Forms.DataGridViewCheckBoxColumn(False)
                    chkCol.HeaderText = "Send"
                    chkCol.Name = "Send1"
                    Email_List.Columns.Add(chkCol)
                Else
                    Email_List.Columns.Add("send1", "Send")
                End If
                Email_List.Columns.Add("send2", "Type")
                Email_List.Columns.Add("send3", "Surname")
                Email_List.Columns.Add("send4", "Given")
                Email_List.Columns.Add("send5", "Email Address")
                Email_List.Columns(0).Width = 50
                Email_List.Columns(1).Width = 125
                Email_List.Columns(2).Width = 175
                Email_List.Columns(3).Width = 175
                Email_List.Columns(4).Width = 370
            Else
                ToolStripButton_Given.Enabled = False
                Email_List.Columns.Add("send1", "Send")
                Email_List.Columns.Add("send2", "Type")
                Email_List.Columns.Add("send3", "Family")
                Email_List.Columns.Add("send4", "Email Address")
                Email_List.Columns(0).Width = 50
                Email_List.Columns(1).Width = 125
                Email_List.Columns(2).Width = 250
                Email_List.Columns(3).Width = 470
            End If

            ' Both loaders append five hidden columns, so each row holds ten values: IDs at 5 and
            ' 6, two values at 7 and 8 that btn_edit_Click can overwrite, and a description at 9.
            If Email_Mode = 3 Then
                Call load_in_family_email()
                ' Returning here skips filling the priority and method combos, because the form
                ' closes.
                If exit_program = -1 Then Exit Sub
            End If
            If Email_Mode = 6 Then
                Call load_in_visitation_email()
            End If

            ' Index 1 (Normal) is the default. Create_Emails copies the index, not the text, into
            ' Email_Priority.
            Email_Priotity.Items.Add("Low")
            Email_Priotity.Items.Add("Normal")
            Email_Priotity.Items.Add("High")
            Email_Priotity.SelectedIndex = 1

            ' Index 0 creates one email per recipient. Indexes 1 and 2 put every tagged address
            ' into a single email, which is why merge fields and per-person attachments are
            ' refused for them elsewhere.
            Send_Method.Items.Add("Create Individual Emails")
            Send_Method.Items.Add("Add 'Address' to the 'To' Field")
            Send_Method.Items.Add("Add 'Address' to the 'Bcc' Field")
            Send_Method.SelectedIndex = 0

            ' Settings are read only here, so Create_Emails and launch_Queue use the values found
            ' when the form loaded.
            Call Load_In_Server_Details(Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)

            Call Build_email_custom_Letter(Email_Letter, custom_Letter)


            ' These globals tell the shared report-format forms that they serve an email
            ' attachment. unload_attachment_files clears the flag when the form closes.
            Email_Export_Attachment = -1
            Access_Form_Page = Format_Page
            Access_Form_Sort = Format_Sort

            ' load_Records runs before Check_for_tag, which reads Tracking_Datagridview_Global to
            ' choose the tracking icon.
            Call email_Tracking_Control.load_Records()
            Call Check_for_tag()
            ' A caller can pass a PDF name in attach_to_email. It is added once from the local
            ' data folder, and the global is cleared so a later opening does not add it again.
            If Len(attach_to_email) > 0 Then
                Attachment_list.Items.Add(local_Data_Saving_Folder & attach_to_email & ".pdf")
                attach_to_email = ""
            End If

        Catch ex As Exception

            Dim strings As String

            strings = ""
            err("Email Load", ex, strings, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the mode 6 grid rows and writes the visitation letter into Email_Text by appending at
    ''' the end through the TX, fnt, Cl, CR and Styl helpers, so each section's formatting is set
    ''' just before its text goes in.
    ''' </summary>
    Sub load_in_visitation_email()
        Dim relation As String
        Dim ID_type As Integer
        Dim surname As String
        Dim given As String

        Dim strings As String
        Dim parents As String

        ' Five hidden columns bring the grid to ten columns, so the ten-value rows added below
        ' fit.
        Email_List.Columns.Add("send6", "Blank column")
        Email_List.Columns(5).Width = 200
        Email_List.Columns(5).Visible = False

        Email_List.Columns.Add("send6", "Blank column")
        Email_List.Columns(6).Width = 200
        Email_List.Columns(6).Visible = False


        Email_List.Columns.Add("send6", "Blank column")
        Email_List.Columns(7).Width = 200
        Email_List.Columns(7).Visible = False

        Email_List.Columns.Add("send6", "Blank column")
        Email_List.Columns(8).Width = 200
        Email_List.Columns(8).Visible = False

        Email_List.Columns.Add("send6", "Blank column")
        Email_List.Columns(9).Width = 200
        Email_List.Columns(9).Visible = False

        relation = "Personal Email"
        ID_type = pass4
        surname = PassC
        given = PassD

        ' Adds one row for each non-empty address of the person, with a combo entry valued 0, 1 or
        ' 2. Create_Emails uses that value to tag the row with the same Type text.
        If Len(Trim(PassB)) > 0 Then
            relation = "Personal Email"
            Email_List.Rows.Add(New String() {False, relation, surname, given, PassB, pass2, ID_type, 0, 0, ""})
            ComboBuild(Visit_Address, "Personal", 0)
        End If
        If Len(Trim(PassF)) > 0 Then
            relation = "Family Email"
            Email_List.Rows.Add(New String() {False, relation, surname, given, PassF, pass2, ID_type, 0, 0, ""})
            ComboBuild(Visit_Address, "Family", 1)
        End If
        If Len(Trim(PassG)) > 0 Then
            relation = "Business Email"
            Email_List.Rows.Add(New String() {False, relation, surname, given, PassG, pass2, ID_type, 0, 0, ""})
            ComboBuild(Visit_Address, "Business", 2)
        End If

        ' Setting index 0 on an empty combo raises an error, so at least one of PassB, PassF or
        ' PassG has to be non-empty here.
        Visit_Address.SelectedIndex = 0

        If Len(PassE) > 0 Then
            Subject.Text = "Visitation Request for " & PassE
        Else
            Subject.Text = "Visitation Request"
        End If

        parents = ""
        ' With Tagging_visitation = -1 the owner is the Tagging form, and every checked person
        ' there adds a header, their family details and a separator line. Otherwise only the
        ' family in pass3 is described.
        If Tagging_visitation = -1 Then
            For Each tag_item As Object In CType(Owner, Tagging).people.CheckedItems
                Dim id = CType(Owner, Tagging).people.Items.IndexOf(tag_item)
                ' Column 1 of the checked item is converted to the surname ID that
                ' Get_Family_details queries.
                Dim address = CInt(ListItemD2(CType(Owner, Tagging).people, 1, id))
                given = ListDesc(CType(Owner, Tagging).people, id)
                parents = parents & "Family To Visit - " & given & Carriage_R_D
                Call Get_Family_details(address, parents)
                parents = parents & Carriage_R & "------------------------------------------------------------------------------------------------------------" & Carriage_R_D
            Next

        Else
            Call Get_Family_details(pass3, parents)
        End If

        ' The caret is placed at the start first. TX, fnt and Cl then move it to the end
        ' themselves before each appended piece.
        Email_Text.Focus()
        Email_Text.Selection.Start = 0


        ' The large title heading appears only for a single-family request.
        If Tagging_visitation = 0 Then
            fnt(2)
            Styl(2)
            Cl(3)
            TX("Visitation Request for " & PassE)
        End If

        ' Request details come from the first row matching pass2, and each field line is written
        ' only when it is non-empty.
        Call OpenSV("SELECT * FROM tbl_visitation_request WHERE dummy_key=" & pass2 & ";")
        If MaxRowSV > -1 Then
            fnt(1)
            CR(2)
            Styl(1)
            Cl(3)
            TX("Visitation Request Details -")
            CR(1)
            strings = Convert_Long_Date(ViewSV("Request_date", 0))
            If Len(strings) > 0 Then
                fnt(1)
                CR(1)
                Cl(1)
                TX("Requested Date - " & strings)
            End If
            strings = ViewSV("Requested_by", 0)
            If Len(strings) > 0 Then
                fnt(1)
                CR(1)
                Cl(1)
                TX("Requested by - " & strings)
            End If
            strings = ViewSV("pre_notes", 0)
            If Len(strings) > 0 Then
                fnt(1)
                CR(1)
                Cl(1)
                TX("Pre Visitation Notes -")
                fnt(1)
                CR(1)
                Cl(1)
                TX(strings)
            End If
        End If

        ' Datagridview_Global is read as the list of earlier visitation records. The heading needs
        ' more than one row, but the loop below still visits every row.
        If Datagridview_Global.Rows.Count > 1 Then
            fnt(1)
            CR(2)
            Styl(1)
            Cl(3)
            TX("Previous Visitation Records -")
            fnt(1)
            Cl(2)
            CR(1)
            TX("------------------------------------------------------------------------------------------------------------------------------------------------------------------")
        End If

        Dim strings2 As String
        Dim strings3 As String
        Dim strings4 As String
        Dim strings5 As String
        ' Cells 1, 2, 3, 6 and 7 hold the date, requester, visitor, pre notes and post notes. A
        ' row with all five empty writes nothing, not even a separator.
        For x = 0 To Datagridview_Global.Rows.Count - 1
            strings = Datagridview_Global.Rows(x).Cells(1).Value
            strings2 = Datagridview_Global.Rows(x).Cells(2).Value
            strings3 = Datagridview_Global.Rows(x).Cells(3).Value
            strings4 = Datagridview_Global.Rows(x).Cells(6).Value
            strings5 = Datagridview_Global.Rows(x).Cells(7).Value

            If Len(strings) > 0 Or Len(strings2) > 0 Or Len(strings3) > 0 Or Len(strings4) > 0 Or Len(strings5) > 0 Then

                If Len(strings) > 0 Then
                    fnt(1)
                    CR(1)
                    Cl(1)
                    TX("Requested Date - " & strings)
                End If

                If Len(strings2) > 0 Then
                    fnt(1)
                    CR(1)
                    Cl(1)
                    TX("Requested by - " & strings2)
                End If

                If Len(strings3) > 0 Then
                    fnt(1)
                    CR(1)
                    Cl(1)
                    TX("Visitor - " & strings3)
                End If

                CR(1)

                If Len(strings4) > 0 Then
                    fnt(1)
                    CR(1)
                    Cl(3)
                    TX("Pre Visitation Notes -")
                    fnt(1)
                    CR(1)
                    Cl(1)
                    TX(strings4)
                    CR(1)
                End If

                If Len(strings5) > 0 Then
                    fnt(1)
                    CR(1)
                    Cl(3)
                    TX("Post Visitation Notes -")
                    fnt(1)
                    CR(1)
                    Cl(1)
                    TX(strings5)
                    CR(1)
                End If

                fnt(1)
                Cl(2)
                TX("------------------------------------------------------------------------------------------------------------------------------------------------------------------")
            End If
        Next

        ' The family details gathered earlier in parents are written last, after the request
        ' history.
        fnt(1)
        CR(2)
        Styl(1)
        Cl(3)
        TX("Family Contact Details -")

        fnt(1)
        CR(2)

        Cl(1)

        TX(parents)

    End Sub


    ''' <summary>
    ''' Appends one family's contact text to out: names split into parents and children, then the
    ''' visible address, phone, email and mobile, then per-person details. A field is left out when
    ''' its hidden flag is non-zero, and errors are skipped outside the developer edition.
    ''' </summary>
    Sub Get_Family_details(ByVal sur As Integer, ByRef out As String)
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If

        Dim carriage_R_D As String
        Dim vis_parent_string As String
        Dim vis_children_string As String
        Dim vis_street_string As String
        Dim vis_street2_string As String
        Dim vis_suburb_string As String
        Dim vis_suburb_stringA As String
        Dim vis_email_string As String
        Dim vis_family_mobile_string As String
        Dim vis_home_phone_string As String
        Dim stri As String

        Dim vis_string As String
        Dim strings As String
        Dim intg As Integer
        Dim address1 As Integer

        Dim position As Integer
        Dim temp_screen As Integer
        carriage_R_D = Chr(13) & Chr(10)
        vis_parent_string = ""
        vis_children_string = ""
        vis_street_string = ""
        vis_street2_string = ""
        vis_suburb_string = ""
        vis_suburb_stringA = ""
        vis_home_phone_string = ""
        vis_email_string = ""
        vis_family_mobile_string = ""

        address1 = sur
        Dim vis_string2 As String

        vis_string2 = "SELECT * FROM [tbl_address] WHERE [surname_id]=" & CStr(sur) & ";"

        Call OpenSV(vis_string2)

        ' Street lines are included only when Res_hidden = 0. temp_screen records that, so suburb
        ' and postcode are fetched only for an address that is shown.
        If MaxRowSV > -1 Then
            If ViewSV("Res_hidden", 0) = 0 Then
                vis_street_string = ViewSV("res_street", 0) & Chr(13) & Chr(10)
                vis_street2_string = ViewSV("res_street2", 0)
                If Len(vis_street2_string) > 0 Then vis_street2_string = vis_street2_string & Chr(13) & Chr(10)
                temp_screen = -1
            End If
            If ViewSV("phone_hidden", 0) = 0 Then
                vis_home_phone_string = ViewSV("phone", 0)
                If Len(vis_home_phone_string) > 0 Then vis_home_phone_string = "Phone: " & vis_home_phone_string & carriage_R_D
            End If
            If ViewSV("Family_email_hidden", 0) = 0 Then
                vis_email_string = ViewSV("Family_email", 0)
                If Len(vis_email_string) > 0 Then vis_email_string = "Family Email: " & vis_email_string & carriage_R_D
            End If
            If ViewSV("family_mobile_hidden", 0) = 0 Then
                vis_family_mobile_string = ViewSV("family_mobile", 0)
                If Len(vis_family_mobile_string) > 0 Then vis_family_mobile_string = "Family Mobile: " & vis_family_mobile_string & carriage_R_D
            End If

            If temp_screen = -1 Then
                vis_string2 = "SELECT * FROM [Qry_suburb_load] WHERE [surname_id]=" & CStr(sur) & ";"
                Call OpenSV(vis_string2)
                If MaxRowSV > -1 Then
                    ' Suburb and postcode end up on one line, followed by a blank line.
                    vis_suburb_string = ViewSV("suburb", 0) + " "
                    vis_suburb_stringA = ViewSV("postcode_var", 0) + Chr(13) + Chr(10) + Chr(13) + Chr(10)
                End If
            End If

        End If


        ' Deceased people are excluded, and ordering by Position1 puts parents first. A Position1
        ' below 3 counts as a parent.
        vis_string = "SELECT * FROM [tbl_people] WHERE ([Surname_ID]=" & CStr(sur) & " AND [decease] = 0) ORDER BY [Position1];"
        Call OpenSV(vis_string)
        ' The arrays are sized by MaxRowSV as a VB upper bound, which gives one slot per row. With
        ' no rows MaxRowSV is -1, the arrays are empty and neither loop runs.
        Dim ID_no(MaxRowSV) As Integer
        Dim given_name(MaxRowSV) As String
        For X = 0 To MaxRowSV
            position = (ViewSV("Position1", X))
            ID_no(X) = ViewSV("person_id", X)
            given_name(X) = ViewSV("Name", X)
            If position < 3 Then
                vis_parent_string = vis_parent_string + ViewSV("Name", X) + ", "
            Else
                vis_children_string = vis_children_string + ViewSV("Name", X) + ", "
            End If
        Next
        ' Two characters are cut to remove the trailing separator: "Ann, Bob, " becomes "Ann,
        ' Bob".
        If Len(vis_parent_string) > 0 Then
            vis_parent_string = Left1(vis_parent_string, Len(vis_parent_string) - 2) & Chr(13) & Chr(10)
        End If
        If Len(vis_children_string) > 0 Then
            vis_children_string = "Children - " & Left1(vis_children_string, Len(vis_children_string) - 2) & Chr(13) & Chr(10) + Chr(13) + Chr(10)
        End If

        stri = Chr(13) & Chr(10) & "Personal Details -" & Chr(13) & Chr(10) + Chr(13) + Chr(10)
        ' MaxRowSV is copied because the OpenSV call inside the loop replaces it with the
        ' personal-details row count.
        intg = MaxRowSV
        Dim p As Integer = 0
        For X = 0 To intg
            address1 = ID_no(X)
            strings = given_name(X)
            vis_string = "SELECT * FROM [tbl_personal_details] WHERE [person_id]=" & CStr(address1) & ";"

            Call OpenSV(vis_string)
            Dim vis_personal_email As String = ""
            Dim vis_personal_mobile As String = ""
            Dim vis_business_phone As String = ""
            Dim vis_business_email As String = ""
            Dim visit_personal_email_hidden As Integer = 0
            Dim visit_personal_mobile_hidden As Integer = 0
            Dim visit_business_phone_hidden As Integer = 0
            Dim visit_business_email_hidden As Integer = 0
            Dim display_personal As Integer

            ' Only row 0 of the personal-details query is read for each person.
            vis_personal_email = ViewSV("Personal_email", 0)
            vis_personal_mobile = ViewSV("Mobile_phone", 0)
            vis_business_phone = ViewSV("Business_phone", 0)
            vis_business_email = ViewSV("Business_email", 0)

            visit_personal_email_hidden = ViewSV("Email_hidden", 0)
            visit_personal_mobile_hidden = ViewSV("Mobile_hidden", 0)
            visit_business_phone_hidden = ViewSV("Bussiness_phone_hidden", 0)
            visit_business_email_hidden = ViewSV("Bussiness_email_hidden", 0)

            ' A person gets a name line only when at least one field is both filled and visible. p
            ' records whether anyone did.
            display_personal = 0
            If Len(vis_personal_email) > 0 And visit_personal_email_hidden = 0 Then display_personal = -1
            If Len(vis_personal_mobile) > 0 And visit_personal_mobile_hidden = 0 Then display_personal = -1
            If Len(vis_business_phone) > 0 And visit_business_phone_hidden = 0 Then display_personal = -1
            If Len(vis_business_email) > 0 And visit_business_email_hidden = 0 Then display_personal = -1

            If display_personal = -1 Then
                stri = stri & strings & Chr(13) & Chr(10)
                If Len(vis_personal_email) > 0 And visit_personal_email_hidden = 0 Then stri = stri & "       Personal Email - " & vis_personal_email & Chr(13) & Chr(10)
                If Len(vis_personal_mobile) > 0 And visit_personal_mobile_hidden = 0 Then stri = stri & "       Mobile - " & vis_personal_mobile & Chr(13) & Chr(10)
                If Len(vis_business_phone) > 0 And visit_business_phone_hidden = 0 Then stri = stri & "       Business Phone - " & vis_business_phone & Chr(13) & Chr(10)
                If Len(vis_business_email) > 0 And visit_business_email_hidden = 0 Then stri = stri & "       Business Email - " & vis_business_email & Chr(13) & Chr(10)
                p = -1
            End If
        Next

        ' With nobody listed, the 'Personal Details -' heading is dropped too.
        If p = 0 Then
            stri = ""
        End If

        ' The result is appended, not assigned, so several families can be gathered into one
        ' string, as the tagging loop does.
        out = out & vis_parent_string & vis_children_string & vis_street_string & vis_street2_string & vis_suburb_string & vis_suburb_stringA & vis_home_phone_string & vis_email_string & vis_family_mobile_string & stri
    End Sub

    ''' <summary>
    ''' Fills the mode 3 rows from one family: a family row when a family email exists, then
    ''' personal and business rows per person, limited to one person when Individual_Email_ID is
    ''' set.
    ''' </summary>
    Private Sub load_in_family_email()
        Dim relation As String
        Dim email As String
        Dim surname As String
        Dim given As String
        Dim ID_no As Integer

        Try

            Email_List.Columns.Add("send6", "Blank column")
            Email_List.Columns(5).Width = 200
            Email_List.Columns(5).Visible = False


            Email_List.Columns.Add("send6", "Blank column")
            Email_List.Columns(6).Width = 200
            Email_List.Columns(6).Visible = False


            Email_List.Columns.Add("send6", "Blank column")
            Email_List.Columns(7).Width = 200
            Email_List.Columns(7).Visible = False

            Email_List.Columns.Add("send6", "Blank column")
            Email_List.Columns(8).Width = 200
            Email_List.Columns(8).Visible = False

            Email_List.Columns.Add("send6", "Blank column")
            Email_List.Columns(9).Width = 200
            Email_List.Columns(9).Visible = False


            Call OpenSV("SELECT * FROM [Qry_Email_Main_Menu_Group] WHERE [Surname_ID]=" & Trim(Str(pass2)) & ";")
            email = ""
            surname = ViewSV("Surname", 0)

            ' For a whole-family email the family row takes the first person's ID. For one person
            ' it takes that person's ID.
            If Individual_Email_ID = 0 Then
                ID_no = ViewSV("Person_id", 0)
            Else
                ID_no = Individual_Email_ID
            End If


            If MaxRowSV > -1 Then
                email = ViewSV("Family_email", 0)
                Dim family_description As String

                family_description = ViewSV("family_email_description", 0)

                If Len(email) > 0 Then
                    relation = "Family Email"
                    given = ""
                    ' Family rows show the surname plus ' Family' with an empty given name, and
                    ' carry the family email description in column 9.
                    Email_List.Rows.Add(New String() {False, relation, surname & " Family", given, email, pass2, ID_no, 0, 0, family_description})
                End If


            End If

            For x = 0 To MaxRowSV
                ID_no = ViewSV("Person_id", x)

                ' An Individual_Email_ID of 0 or less lets every person through, and a positive
                ' value keeps only that person's rows. Example: ID 12 among people 11, 12 and 13
                ' adds rows for 12 only, while the family row above is still added.
                If Individual_Email_ID <= 0 Or ID_no = Individual_Email_ID Then

                    given = ViewSV("Name", x)
                    email = ViewSV("Personal_email", x)
                    If Len(email) > 0 Then
                        relation = "Personal Email"
                        Email_List.Rows.Add(New String() {False, relation, surname, given, email, pass2, ID_no, 0, 0, ""})
                    End If
                    email = ViewSV("Business_email", x)
                    If Len(email) > 0 Then
                        relation = "Business Email"
                        Email_List.Rows.Add(New String() {False, relation, surname, given, email, pass2, ID_no, 0, 0, ""})
                    End If
                End If
100:
            Next

            ' With rows present the tagging controls are enabled. With none, the form closes
            ' itself.
            If Email_List.RowCount > 0 Then
                Email_List.Enabled = True
                btn_tag.Enabled = True
                btn_untag.Enabled = True
                Tag_Amount.Enabled = True
                Tag_label.Enabled = True
            Else
                MsgBox("No emails available from the family file", vbInformation, Pc)
                exit_program = -1
                BeginInvoke(New MethodInvoker(AddressOf Close)) ' once its dialog runs: Mono fails a dialog closed in its own Load
            End If

        Catch ex As Exception
            Dim strings As String
            strings = ""
            err("Load in Emails", ex, strings, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Drops the columns and binding so that ToolStripButton_Load_Click can bind a fresh
    ''' Global_Table. Global_Table's columns are also cleared before Email_Load_Progress runs.
    ''' </summary>
    Sub Clear_Table()
        On Error Resume Next
        Email_List.Columns.Clear()
        Email_List.DataBindings.Clear()
        Email_List.DataSource = Nothing
        Email_List.DataMember = Nothing
        Global_Table.Columns.Clear()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Toggles the Send box of the clicked row and keeps Tag_Amount in step: a count of 4 becomes 5
    ''' on tagging and 3 on untagging. Rows with an empty Type column cannot be tagged.
    ''' </summary>
    Private Sub Email_List_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Email_List.CellContentClick

        If sorting_list_manually = -1 Then Exit Sub

        If Email_List.CurrentCell.ColumnIndex = 0 Then
            If Email_List.CurrentRow.Index <= -1 Then Exit Sub
            If Len(Email_List.Item(1, Email_List.CurrentRow.Index).Value) > 0 Then
                If Email_List.Item(0, Email_List.CurrentRow.Index).Value = False Then
                    Email_List.Item(0, Email_List.CurrentRow.Index).Value = True
                    Tag_Amount.Text = Val(Tag_Amount.Text) + 1
                Else
                    Email_List.Item(0, Email_List.CurrentRow.Index).Value = False
                    Tag_Amount.Text = Val(Tag_Amount.Text) - 1
                End If
            Else
                MsgBox("Unable to Tag this person as a email address is not available for them.", vbInformation, Pc)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Move_Up and Move_Down reorder Order, which is handed to the load as Global_Checklist. Their
    ''' results are not used.
    ''' </summary>
    Private Sub btn_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_up.Click
        If Move_Up(Order) = True Then

        End If
    End Sub

    Private Sub btn_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_down.Click
        If Move_Down(Order) = True Then

        End If

    End Sub

    ''' <summary>
    ''' Selects the tab whose index is the item's value and sets the toolbar: Load only on tab 0
    ''' outside mode 3, retrieve on tab 1, and Save on tab 1 when text exists.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Item_list.SelectedIndexChanged
        Dim index As Integer
        index = CType(Item_list.SelectedItem, ItemData).Value1
        TabControl.SelectedIndex = index
        If index = 0 Then
            If Email_Mode <> 3 Then
                ToolStripButton_Load.Enabled = True
            End If
        End If
        If index = 1 Or index = 2 Then
            ToolStripButton_Load.Enabled = False
            text_tab_loaded = -1
        End If
        If index = 1 Then
            ToolStripButton_retrieve.Enabled = True
            If Len(Trim(Email_Text.Text)) > 0 Then
                ToolStripButton_Save.Enabled = True
            Else
                ToolStripButton_Save.Enabled = False
            End If
        Else
            ToolStripButton_retrieve.Enabled = False
            ToolStripButton_Save.Enabled = False
        End If

        ' Focusing the editor and then Subject on the first visit leaves the caret in Subject.
        If index = 1 Then
            If first_time = 0 Then
                first_time = -1
                Email_Text.Focus()
                Subject.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking any column except Send opens the address editor, except in mode 3, where
    ''' editing is refused.
    ''' </summary>
    Private Sub Email_List_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Email_List.CellDoubleClick
        If Email_Mode <> 3 Then
            If Email_List.CurrentCell.ColumnIndex > 0 Then
                If Email_List.CurrentRow.Index <= -1 Then Exit Sub
                btn_edit_Click(sender, Dummy)
            End If
        Else
            If Email_List.CurrentCell.ColumnIndex > 0 Then
                MsgBox("An edit function is not available currently because you already have all the email addresses loaded from the family file", vbInformation, Pc)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Passes the current row's address, name and ID to Email_Edit_Address through PassA, PassB and
    ''' pass2, and writes the returned values back when pass1 = -1. Column indexes depend on
    ''' family_group, because the family layout has no Given column.
    ''' </summary>
    Private Sub btn_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_edit.Click

        Try
            If Email_List.CurrentRow.Index = -1 Then
                MsgBox("Please select which email address that you would like to edit first.", MsgBoxStyle.ApplicationModal Or MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If family_group = 0 Then
                PassA = Email_List.Item(4, Email_List.CurrentRow.Index).Value
                ' The name is built as Given then Surname, for example 'Ann Smith'.
                PassB = Email_List.Item(3, Email_List.CurrentRow.Index).Value & " " & Email_List.Item(2, Email_List.CurrentRow.Index).Value
                pass2 = Val(Email_List.Item(5, Email_List.CurrentRow.Index).Value)
            Else
                PassA = Email_List.Item(3, Email_List.CurrentRow.Index).Value
                PassB = Email_List.Item(2, Email_List.CurrentRow.Index).Value
                pass2 = Val(Email_List.Item(4, Email_List.CurrentRow.Index).Value)
            End If
            ' An empty address is replaced by prompt wording, so the dialog receives that text
            ' rather than an empty string.
            If Len(PassA) = 0 Then
                PassA = "No email address entered yet"
            End If

            pass1 = 0

            Email_Edit_Address.ShowDialog()

            ' Only pass1 = -1 from the dialog counts as confirmed. Any other value leaves the row
            ' unchanged.
            If pass1 = -1 Then
                If family_group = 0 Then
                    Email_List.Item(4, Email_List.CurrentRow.Index).Value = PassA
                    Email_List.Item(1, Email_List.CurrentRow.Index).Value = PassB
                    Email_List.Item(7, Email_List.CurrentRow.Index).Value = pass2
                    Email_List.Item(8, Email_List.CurrentRow.Index).Value = pass3
                Else
                    Email_List.Item(3, Email_List.CurrentRow.Index).Value = PassA
                    Email_List.Item(1, Email_List.CurrentRow.Index).Value = PassB
                    Email_List.Item(6, Email_List.CurrentRow.Index).Value = pass2
                    Email_List.Item(7, Email_List.CurrentRow.Index).Value = pass3

                End If

            End If

        Catch ex As Exception
            Dim strings As String
            strings = ""

            err("Edit email button", ex, strings, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Warns when the message still holds [Given] or [Surname] after a single-email method is
    ''' chosen, since those fields are replaced only per person.
    ''' </summary>
    Private Sub test_text()

        Dim switch As Integer

        switch = 0

        If InStr(Email_Text.Text, "[Given]") > 0 Then switch = -1
        If InStr(Email_Text.Text, "[Surname]") > 0 Then switch = -1

        If switch = -1 Then
            MsgBox("You have now chosen a mode in which individual emails will not go out to everybody, this means the replacement fields <Given> & <Surname> which are currently in your email will not be replaced with peoples names." & Carriage_R_D & "For these replacement fields to work you must choose the 'Create Individual Emails' option.", 64, Pc)
        End If
    End Sub

    ''' <summary>
    ''' Restores the paragraph settings captured by Email_Text_KeyPress when the shared flag shows a
    ''' change is pending, then enables Save only for non-empty text.
    ''' </summary>
    Private Sub Email_Text_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Email_Text.Changed

        If TX_Text_Control_Paragraph_Change = -1 Then
            TX_Restore_Pargraph_Change_Values(Email_Text)
        End If

        If Len(Email_Text.Text) > 0 Then
            If ToolStripButton_Save.Enabled = False Then ToolStripButton_Save.Enabled = True
        Else
            If ToolStripButton_Save.Enabled = True Then ToolStripButton_Save.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A single-email method cannot carry per-person attachments, so the choice is set back to 0.
    ''' Setting it raises this handler again, which re-enables the merge-field buttons.
    ''' </summary>
    Private Sub Send_Method_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Send_Method.SelectedIndexChanged
        If Send_Method.SelectedIndex > 0 AndAlso (custom_Letter.Checked = True Or Personal_details.Checked = True) Then
            MsgBox("Unable to change the 'Create Method' while you have either 'Custom Letter' or 'Personal Details' report as an attachment to this email." & Carriage_R_D & "Both 'Custom Letter' & 'Personal Details' report are designed to only go out when an email is created for each person or family", 64, Pc)
            Send_Method.SelectedIndex = 0
        End If
        Select Case Send_Method.SelectedIndex
            Case 0
                ' Given stays disabled for the family layout, which has no given names.
                If family_group = 0 Then ToolStripButton_Given.Enabled = True
                ToolStripButton_Surname.Enabled = True
            Case 1
                ToolStripButton_Given.Enabled = False
                ToolStripButton_Surname.Enabled = False
                test_text()
            Case 2
                ToolStripButton_Given.Enabled = False
                ToolStripButton_Surname.Enabled = False
                test_text()
        End Select
    End Sub

    ''' <summary>
    ''' After confirmation, clears the subject, attachments, body and per-person attachment options.
    ''' Recipients and tags are kept.
    ''' </summary>
    Private Sub btn_Clear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_Clear.Click
        Dim ans As MsgBoxResult
        ans = MsgBox("Please confirm that you wish to clear this email", vbQuestion + vbYesNo, Pc)
        If ans = vbNo Then Exit Sub
        ReadReceipt.Checked = False
        Personal_details.Checked = False
        custom_Letter.Checked = False
        Subject.Text = ""
        Attachment_list.Items.Clear()
        btn_Remove.Enabled = False
        Email_Text.Text = ""
        Email_Text.Focus()

    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Tag)
    End Sub
    ''' <summary>
    ''' Returns -1 when any address type in Order is checked. Otherwise it warns and returns 0, so a
    ''' load needs at least one type.
    ''' </summary>
    Function test_order() As Integer
        Dim x As Integer
        For x = 0 To Order.Items.Count - 1
            If Order.GetItemChecked(x) Then
                test_order = -1
                Exit Function
            End If
        Next
        MsgBox("Unable to load in any files until you 'Check' at least one email option to load in", MsgBoxStyle.Information, Pc)
        test_order = 0
    End Function

    ''' <summary>
    ''' Runs the load through Email_Load_Progress, which reads its options from shared globals.
    ''' Afterwards the grid is bound to Global_Table, pass2 is shown as the tagged count, and the
    ''' columns are formatted for the current layout.
    ''' </summary>
    Private Sub ToolStripButton_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Load.Click

        Try
            Call CursorBusy()
            ' Exiting here still reaches Finally, so the busy cursor is freed.
            If (test_order() = 0) Then Exit Sub
            Dim blank_data As New DataTable

            ' A normal reload restores the layout, mode and caption saved at Load. btn_List_Click
            ' sets by_pass_reset so the list's own values are kept.
            If by_pass_reset = 0 Then
                family_group = mem_family_group
                Email_Mode = mem_email_mode
                Text = Original_caption
            End If

            ' pass1 tells the load dialog which layout to produce.
            pass1 = family_group

            Call Clear_Table()
            Global_Checklist = Order
            Global_Email_Hidden_Checkbox = Hidden_Email
            Global_Email_Surname_Checkbox = Other_Surname
            ' CInt of a checked box gives -1 and of an unchecked one 0, matching the -1/0 flags
            ' used throughout.
            Reveal_None_Data = CInt(No_Email_address.Checked)
            Dont_Load_Duplicate_Email = CInt(Duplicate_Email.Checked)
            Email_Load_Progress.ShowDialog()
            ' The duplicate setting is reset straight after the dialog, so later loads start
            ' without it.
            Dont_Load_Duplicate_Email = 0
            Email_List.DataSource = Global_Table
            Tag_Amount.Text = pass2
            If Email_List.RowCount > 0 Then
                ' Bound columns are plain text, so column 0 gets a check-box cell template after
                ' binding to make Send tickable.
                Dim chk1c As New System.Windows.Forms.DataGridViewCheckBoxColumn(False)
                Email_List.Columns(0).CellTemplate = chk1c.CellTemplate
                ' The personal layout shows five columns and hides 5 to 9. The family layout shows
                ' four and hides 4 to 8.
                If family_group = 0 Then
                    Email_List.Columns(0).Width = 50
                    Email_List.Columns(1).Width = 125
                    Email_List.Columns(2).Width = 175
                    Email_List.Columns(3).Width = 175
                    Email_List.Columns(4).Width = 370
                    Email_List.Columns(5).Width = 200
                    Email_List.Columns(5).Visible = False
                    Email_List.Columns(6).Width = 200
                    Email_List.Columns(6).Visible = False
                    Email_List.Columns(7).Width = 200
                    Email_List.Columns(7).Visible = False
                    Email_List.Columns(8).Width = 200
                    Email_List.Columns(8).Visible = False
                    Email_List.Columns(9).Width = 200
                    Email_List.Columns(9).Visible = False
                Else
                    Email_List.Columns(0).Width = 50
                    Email_List.Columns(1).Width = 125
                    Email_List.Columns(2).Width = 250
                    Email_List.Columns(3).Width = 470
                    Email_List.Columns(4).Width = 200
                    Email_List.Columns(4).Visible = False
                    Email_List.Columns(5).Width = 200
                    Email_List.Columns(5).Visible = False
                    Email_List.Columns(6).Width = 200
                    Email_List.Columns(6).Visible = False
                    Email_List.Columns(7).Width = 200
                    Email_List.Columns(7).Visible = False
                    Email_List.Columns(8).Width = 200
                    Email_List.Columns(8).Visible = False

                End If
                btn_tag.Enabled = True
                btn_untag.Enabled = True
                btn_edit.Enabled = True
                Email_List.Enabled = True
                Tag_Amount.Enabled = True
                Tag_label.Enabled = True
            Else
                btn_tag.Enabled = False
                btn_untag.Enabled = False
                btn_edit.Enabled = False
                Email_List.Enabled = False
                Tag_Amount.Enabled = False
                Tag_label.Enabled = False
                Call Clear_Table()
            End If

            Call CursorFree()
        Catch ex As Exception
            Dim strings As String

            strings = ""
            err("Email Load", ex, strings, 0)
        Finally
            Call CursorFree()
        End Try
    End Sub

    ''' <summary>
    ''' Validates settings and input, copies the message and choices into shared globals, and runs
    ''' Email_Create to put the emails in the queue. typ 1 then opens the queue with Auto_Start_Send
    ''' = 1, while typ 2 only refreshes the queue icon and reports.
    ''' </summary>
    Private Sub Create_Emails(ByVal typ As Integer)
        Dim strings As String
        Dim hidden_state As Integer
        Dim gg As Integer

        Try
            ' In mode 6 exactly one row is sent: all tags are cleared, and the first row whose
            ' Type matches the Visit_Address choice is tagged.
            If Email_Mode = 6 Then
                Dim x As Integer
                Dim find As String = ""

                For x = 0 To Email_List.RowCount - 1
                    Email_List.Item(0, x).Value = False ' Untag all email records
                Next

                Dim item As Object = ComboItemD(Visit_Address, Visit_Address.SelectedIndex)


                ' The values 0, 1 and 2 match the ones ComboBuild received in
                ' load_in_visitation_email. Example: with only family and business addresses the
                ' combo holds values 1 and 2, so index 0 finds 'Family Email'.
                If item = 0 Then
                    find = "Personal Email"
                ElseIf item = 1 Then
                    find = "Family Email"
                ElseIf item = 2 Then
                    find = "Business Email"
                End If
                For x = 0 To Email_List.RowCount - 1
                    If Email_List.Item(1, x).Value = find Then
                        Email_List.Item(0, x).Value = True ' Tag Selected email so that it is then picked up second down
                        Exit For
                    End If
                Next
            End If
            ' Checks run in this order, and each stops creation with a message worded for local or
            ' cloud setup: server, credentials when authentication is on, port when automatic port
            ' selection is off, sender address, then sender name.
            If Len(Smtp_server) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails as the setup of emails has not been completed." & Carriage_R_D & "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", vbInformation, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." & Carriage_R_D & "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" & Carriage_R_D & "Cloud is a remote activation which means it requires its own independent email settings", vbInformation, Pc)
                End If
                Exit Sub
            End If

            ' gg marks a missing user name or password. It is reused below as a loop counter and
            ' as a message result.
            If Server_Authentication = -1 Then
                If Len(Mail_User_Name) = 0 Then
                    gg = -1
                End If

                If Len(Mail_Password) = 0 Then
                    gg = -1
                End If

                If gg = -1 Then
                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails because the 'Username' or 'Password has not been entered in the email setup area." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", vbInformation, Pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Username' or 'Password has not been entered in the Cloud Guest Configuration setup area for Cloud." & Carriage_R_D & "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", vbInformation, Pc)
                    End If
                    Exit Sub
                End If
            End If

            If Auto_Port_SSL = 0 Then
                If Port = 0 Then
                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails because the 'Port' number has not been entered in the email setup area." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", vbInformation, Pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Port' number has not been entered in the Cloud Guest Configuration setup area." & Carriage_R_D & "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", vbInformation, Pc)
                    End If
                    Exit Sub
                End If
            End If

            If Len(Email_Address) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Email Address' has not been entered in the email setup area. This is the return email address people get in the emails sent from Pastoral Care." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." & Carriage_R_D & "Alternatively an email address can be setup in the security area of Pastoral Care so that a user who logs in can have their own personal email address attached to each email that leaves Pastoral Care.", vbInformation, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Address' has not been entered in the Cloud Guest Configuration setup area. This is the return email address people get in the emails sent from Pastoral Care." & Carriage_R_D & "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configuration'", vbInformation, Pc)
                End If
                Exit Sub
            End If

            If Len(Email_Name) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Email Name' has not been entered in the email setup area. This is the name of the person sending a email so the people who receive emails know who it is from." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." & Carriage_R_D & "Alternatively a person can setup their own name in the security area of Pastoral Care so that a user who logs in can have their own name attached to each email that leaves Pastoral Care.", vbInformation, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Name' has not been entered in the Cloud Guest Configuration setup area. This is the name of the person sending a email so the people who receive emails know who it is from." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option.", vbInformation, Pc)
                End If
                Exit Sub
            End If

            ' Merge fields work only with Send_Method 0. For the other methods the user may still
            ' choose to continue.
            If Send_Method.SelectedIndex > 0 Then
                If InStr(Email_Text.Text, "[Surname]") > 0 Or InStr(Email_Text.Text, "[Given]") > 0 Then
                    gg = MsgBox("You have chosen to send a single email to all selected people using the 'To' or 'Bcc' fields of the email, in this mode the replacement fields Surname & Given will not work, using these replacement fields only work when sending individual emails." & Carriage_R_D & "Do you wish to continue?", vbQuestion + vbYesNo, Pc)
                    If gg = vbNo Then Exit Sub
                End If
            End If

            hidden_state = 0

            ' At least one tagged row is required. hidden_state only records that one was found.
            For gg = 0 To Email_List.RowCount - 1
                If Email_List.Item(0, gg).Value = True Then
                    hidden_state = -1
                    Exit For
                End If
            Next

            If hidden_state = 0 Then
                MsgBox("Currently nobody has been selected to receive this email.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            If Len(Trim(Subject.Text)) = 0 Then
                MsgBox("Please enter a subject for this email before sending it.", MsgBoxStyle.Information, Pc)
                Subject.Focus()
                Exit Sub
            End If
            ' Every attachment path must still exist, and the first missing one stops creation.
            If Attachment_list.Items.Count > 0 Then
                For gg = 0 To Attachment_list.Items.Count - 1
                    strings = Attachment_list.Items(gg).ToString
                    If File.Exists(strings) = False Then
                        MsgBox("The attachment '" & strings & " cannot be found on this computer." & Carriage_R_D & "Please remove this attachment or place back the file into the attachment location before creating this email.", vbInformation, Pc)
                        Exit Sub
                    End If
                Next
            End If

            ' A single-person email switches to the compose tab if it was never opened, before the
            ' body is saved below.
            If Individual_Email_ID > 0 Then
                If text_tab_loaded = 0 Then
                    Item_list.SelectedIndex = 1
                End If

            End If

            ' Email_Create reads its input from these globals: the subject, the receipt flag as
            ' -1/0, the priority index and the send method index.
            Email_Subject = Trim(Subject.Text)
            Email_Read_Receipt = CInt(ReadReceipt.Checked)
            Email_Priority = Email_Priotity.SelectedIndex
            Create_Method = Send_Method.SelectedIndex

            Email_Message_Memory = ""
            Email_Message_Plain_text_Memory = ""

            ' The body is kept twice, as HTML and as plain text, and the signature is appended to
            ' both below.
            Email_Text.Save(Email_Message_Memory, TXTextControl.StringStreamType.HTMLFormat)
            Email_Text.Save(Email_Message_Plain_text_Memory, TXTextControl.StringStreamType.PlainText)


            ' The grid and attachment list are handed over as object references through the
            ' globals.
            Datagridview_Global = Email_List
            Global2_listbox = Attachment_list
            ' Only the HTML copy passes through Korean_Conversion.
            Call Korean_Conversion(Email_Message_Memory)

            ' pass13 and pass14 flag the personal-details report and the custom letter as -1/0,
            ' and PassH carries the chosen letter name.
            If Personal_details.Checked = True Then
                pass13 = -1
            Else
                pass13 = 0
            End If

            If custom_Letter.Checked = True Then
                pass14 = -1
                PassH = ListDesc(Email_Letter, -1)
                ' The letter file is looked up as Custom_Letter_Path & name & ".CsL". This is the
                ' same name that is passed on in PassH.
                If File.Exists(Custom_Letter_Path & ListDesc(Email_Letter, -1) & ".CsL") = False Then
                    MsgBox("The custom letter chosen no longer exists on the system. Please choose another letter before attempting to create emails", vbInformation, Pc)
                    Test_Email_Sms_Active = 0
                    Exit Sub
                End If
            Else
                pass14 = 0
            End If

            ' Attached reports need a printer driver. Creation stops when none is installed, or
            ' when exactly two are installed and the default is the XPS Document Writer.
            If custom_Letter.Checked = True Or Personal_details.Checked = True Then
                If PrinterSettings.InstalledPrinters.Count = 2 Then
                    If New PrintDocument().PrinterSettings.PrinterName = "Microsoft XPS Document Writer" Then
                        MsgBox("Unable to create this email as the email requires a report to be attached to it that cant be created until a printer driver has been installed on this computer." & Carriage_R_D & "At least one external printer driver needs to be installed on this computer, if this computer does not use a printer then search on the internet for 'CutePDF' (www.cutepdf.com), this is a PDF printer driver that creates PDF files, a free version is available for you to download and install" & Carriage_R_D & "Currently you do have installed Microsoft XPS Document Writer driver, this is not suitable for creating Pastoral Care reports.", vbInformation, Pc)
                        Exit Sub
                    End If
                End If
                If PrinterSettings.InstalledPrinters.Count = 0 Then
                    MsgBox("Unable to create this email as the email requires a report to be attached to it that cant be created until a printer driver has been installed on this computer." & Carriage_R_D & "At least one printer driver needs to be installed on this computer, if this computer does not use a printer then search on the internet for 'CutePDF' (www.cutepdf.com), this is a PDF printer driver that creates PDF files, a free version is available for you to download and install", vbInformation, Pc)
                    Exit Sub
                End If

            End If

            ' With a default signature set, sig and sig_text start empty, are filled by
            ' Get_Signature_Documents and are appended to the HTML and plain bodies.
            If Len(Default_Signature) > 0 Then
                Dim sig As String
                Dim sig_text As String
                sig = ""
                sig_text = ""
                Call Get_Signature_Documents(sig, sig_text, -1)
                Email_Message_Memory = Email_Message_Memory & sig
                Email_Message_Plain_text_Memory = Email_Message_Plain_text_Memory & sig_text
            End If

            If Email_Sender_Setup() = -1 Then
                Exit Sub
            End If

            Call CursorBusy()
            ' pass10 is cleared before the dialog. A value of 0 afterwards means creation ran to
            ' the end. Any other value means it was cancelled partway, with the finished emails
            ' left in the queue.
            pass10 = 0
            Email_Create.ShowDialog()
            ' Individual_Email_Sent is set whether or not creation was cancelled.
            Individual_Email_Sent = -1

            If pass10 = 0 Then
                If typ = 1 Then
                    Auto_Start_Send = 1
                    Call launch_Queue()
                End If

                If typ = 2 Then
                    Call Check_for_Queue_files()
                    ' Network mode adds a note that the queued emails are kept on this computer.
                    If Network = 0 Then
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." & Carriage_R_D & "To dispatch them press the 'Queue' button.", vbInformation, Pc)
                    Else
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." & Carriage_R_D & "To dispatch them press the 'Queue' button." & Carriage_R_D & "PLEASE NOTE - The emails created reside on this local computer, not on the network server, to access these emails waiting to be sent they must be accessed from this computer only", vbInformation, Pc)
                    End If

                End If
            Else
                Call Check_for_Queue_files()
                MsgBox("Email creation has been canceled." & Carriage_R_D & "The emails created up to the point of cancellation are now sitting in the email 'Queue'", vbInformation, Pc)
            End If

            Exit Sub

        Catch ex As Exception
            Dim strings2 As String
            strings2 = ""
            err("Email Create", ex, strings2, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the queue program with the stored server settings, then starts Timer1 so Timer1_Tick
    ''' can notice when it finishes.
    ''' </summary>
    Private Sub launch_Queue()

        Call Activate_Email_Queue(Auto_Start_Send, _
                    Smtp_server, _
                    Server_Authentication, _
                    Mail_User_Name, _
                    Mail_Password, _
                    mail_Authentication, _
                    Mail_Option, _
                    Auto_Port_SSL, _
                    SSL_Mode, _
                    SSL_Option, _
                    Port, _
                    Chunking, _
                    Email_Address, _
                    Email_Name, _
                    Email_Delay, _
                    Email_Delay_Email, _
                    Email_delay_Time, _
                    Email_Restriction, _
                    Email_Restriction_Amount)

        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Saves the editor content and subject as a .Erc message file named by PassA in Email_Path,
    ''' with its related files imported, then offers a cloud copy.
    ''' </summary>
    Private Sub save_email()
        Dim strings As String
        ' The cloud template setting is read before Cloud_Email_Template_Change_Update runs.
        Dim gg2 As Integer = Cloud_Emails_Active

        Try

            Call Cloud_Email_Template_Change_Update()

            Dim smtp As New MailBee.SmtpMail.Smtp()
            Dim ediPath As String
            Dim original_email As String

            ' Drops the final character of the edit path, so a path ending in a separator becomes
            ' the folder itself.
            ediPath = Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)

            ' Specify the base directory from where relative paths are resolved
            smtp.Message.Builder.RelatedFilesFolder = ediPath

            original_email = ""

            Email_Text.Save(original_email, TXTextControl.StringStreamType.HTMLFormat)

            Call Korean_Conversion(original_email)

            smtp.Message.Subject = Trim(Subject.Text)

            smtp.BodyHtmlText = original_email

            ' Pulls the files referenced by the HTML, resolved against RelatedFilesFolder, into
            ' the message before it is saved.
            smtp.Message.ImportRelatedFiles(CType(1, MailBee.Mime.ImportRelatedFilesOptions))

            ' Any existing file with the same name is deleted first, so a save overwrites it.
            If File.Exists(Email_Path & PassA & ".Erc") = True Then Kill(Email_Path & PassA & ".Erc")

            smtp.Message.SaveMessage(Email_Path & PassA & ".Erc")

            ' saved_name lets Tool_Save_Record_Click save again under this name without asking.
            saved_name = PassA

            ' In cloud mode, when the host allows templates and the user agrees, any old copy in
            ' the guest edit folder is removed and the file is passed to Zip_Up_file_Custom. A
            ' failure there only shows a message.
            If Cloud_Active = -1 Then
                If gg2 = 0 Then
                    MsgBox("Unable to add this Email Template to the Cloud network." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Email Templates enabled within its setup area." & Carriage_R_D & "To enable Email Templates over the Cloud network request the church office to enable this option in the Cloud Host program.", MsgBoxStyle.Information, Pc)
                Else
                    strings = "Currently you are in Cloud mode and this Email Template has been saved locally" & Carriage_R_D & "Would you like this Email Template also updated at the church office?"
                    If MsgBox(strings, vbYesNo + vbQuestion, Pc) = vbYes Then
                        Try
                            If File.Exists(Drop_Box_Guest_Edit_File_Folder & PassA & ".Erc") Then
                                File.Delete(Drop_Box_Guest_Edit_File_Folder & PassA & ".Erc")
                            End If

                            Call Zip_Up_file_Custom(Email_Path & PassA & ".Erc", PassA & ".Erc")
                        Catch ex As Exception
                            MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", MsgBoxStyle.Information, Pc)
                        End Try

                    End If
                End If
            End If

60:
            Exit Sub

        Catch ex As Exception
            Dim strings2 As String
            strings2 = ""
            err("Save Email", ex, strings2, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Email_Retrieve returns the chosen name in PassA, or pass1 = -1 on cancel. Load_In_Email
    ''' fills the editor and hands the subject back through original.
    ''' </summary>
    Private Sub ToolStripButton_retrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_retrieve.Click

        Dim original As String
        Dim load_path As String
        Dim save_path As String

        Try
            Email_Retrieve.ShowDialog()
            If pass1 = -1 Then Exit Sub

            load_path = Email_Path & PassA & ".Erc"
            original = ""
            save_path = Email_Current_Edit_Path
            Call Load_In_Email(Email_Text, load_path, original, save_path, 0)

            Subject.Text = original
            ToolStripButton_Save.Enabled = True
            ' Remembering the name makes a later Save overwrite the retrieved template.
            saved_name = PassA
            Call HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)

            Exit Sub

        Catch ex As Exception
            Dim strings2 As String

            strings2 = ""
            err("Load Email", ex, strings2, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Email_Image uses the opposite convention: pass1 = 0 means cancel, and PassA holds the image
    ''' file name.
    ''' </summary>
    Private Sub ToolStripButton_Image_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3_Image.Click
        Email_Image.ShowDialog()
        If pass1 = 0 Then Exit Sub

        Dim new_image As New TXTextControl.Image()
        new_image.FileName = PassA

        Email_Text.Images.Add(new_image, CType(1, TXTextControl.HorizontalAlignment), -1, CType(131072, TXTextControl.ImageInsertionMode))

    End Sub

    ''' <summary>
    ''' Inserts the placeholder at the caret. test_text explains when such fields are left
    ''' unreplaced.
    ''' </summary>
    Private Sub ToolStripButton_Given_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Given.Click
        Email_Text.Selection.Text = "[Given]"
        Email_Text.Focus()
    End Sub

    Private Sub ToolStripButton_Surname_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Surname.Click
        Email_Text.Selection.Text = "[Surname]"
        Email_Text.Focus()
    End Sub

    ''' <summary>
    ''' Table menu items are enabled only when the caret is inside a table, because Tables.GetItem
    ''' returns Nothing otherwise.
    ''' </summary>
    Private Sub mnuTable_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable.DropDownOpening
        Dim objTable As TXTextControl.Table = Email_Text.Tables.GetItem()

        mnuTable_Properties.Enabled = (Not objTable Is Nothing)

        If Not objTable Is Nothing Then
            mnuTable_Delete.Enabled = True

            mnuTable_Split.Enabled = objTable.CanSplit

            mnuTable_Select.Enabled = True
        Else
            mnuTable_Delete.Enabled = False
            mnuTable_Split.Enabled = False
            mnuTable_Select.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The insert entries follow the CanAdd checks for the table at the caret, and all are disabled
    ''' outside a table.
    ''' </summary>
    Private Sub mnuTable_Insert_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert.DropDownOpening
        mnuTable_Insert_Table.Enabled = Email_Text.Tables.CanAdd

        Dim objTable As TXTextControl.Table = Email_Text.Tables.GetItem()


        If objTable Is Nothing Then
            mnuTable_Insert_ColumnToTheLeft.Enabled = False
            mnuTable_Insert_ColumnToTheRight.Enabled = False
            mnuTable_Insert_RowAbove.Enabled = False
            mnuTable_Insert_RowBelow.Enabled = False
        Else
            mnuTable_Insert_ColumnToTheLeft.Enabled = objTable.Columns.CanAdd
            mnuTable_Insert_ColumnToTheRight.Enabled = objTable.Columns.CanAdd
            mnuTable_Insert_RowAbove.Enabled = objTable.Rows.CanAdd
            mnuTable_Insert_RowBelow.Enabled = objTable.Rows.CanAdd
        End If
    End Sub

    Private Sub mnuTable_Insert_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_Table.Click
        Dim objInsertTable As New frmInsertTable
        objInsertTable.tx = Email_Text
        objInsertTable.ShowDialog()
    End Sub

    Private Sub mnuTable_Insert_ColumnToTheLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheLeft.Click
        Email_Text.Tables.GetItem().Columns.Add(TXTextControl.TableAddPosition.Before)
    End Sub

    Private Sub mnuTable_Insert_ColumnToTheRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheRight.Click
        Email_Text.Tables.GetItem().Columns.Add(TXTextControl.TableAddPosition.After)
    End Sub

    Private Sub mnuTable_Insert_RowAbove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowAbove.Click
        Email_Text.Tables.GetItem().Rows.Add(TXTextControl.TableAddPosition.Before, 1)
    End Sub

    Private Sub mnuTable_Insert_RowBelow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowBelow.Click
        Email_Text.Tables.GetItem().Rows.Add(TXTextControl.TableAddPosition.After, 1)
    End Sub

    ''' <summary>
    ''' The delete entries follow the CanRemove checks, and the whole-table entry uses the column
    ''' check.
    ''' </summary>
    Private Sub mnuTable_Delete_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete.DropDownOpening
        Dim objTable As TXTextControl.Table = Email_Text.Tables.GetItem()
        If objTable Is Nothing Then
            mnuTable_Delete_Table.Enabled = False
            mnuTable_Delete_Column.Enabled = False
            mnuTable_Delete_Rows.Enabled = False
            mnuTable_Delete_Cells.Enabled = False
        Else
            mnuTable_Delete_Table.Enabled = objTable.Columns.CanRemove
            mnuTable_Delete_Column.Enabled = objTable.Columns.CanRemove
            mnuTable_Delete_Rows.Enabled = objTable.Rows.CanRemove
            mnuTable_Delete_Cells.Enabled = objTable.Cells.CanRemove
            mnuTable_Delete_Cells_entireColumn.Enabled = objTable.Columns.CanRemove
            mnuTable_Delete_Cells_entireRow.Enabled = objTable.Rows.CanRemove
        End If
    End Sub

    Private Sub mnuTable_Delete_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Table.Click
        Email_Text.Tables.Remove()
    End Sub

    Private Sub mnuTable_Delete_Column_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Column.Click
        Email_Text.Tables.GetItem().Columns.Remove()
    End Sub

    Private Sub mnuTable_Delete_Rows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Rows.Click
        Email_Text.Tables.GetItem().Rows.Remove()
    End Sub

    Private Sub mnuTable_Delete_Cells_shiftLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_shiftLeft.Click
        Email_Text.Tables.GetItem().Cells.Remove()
    End Sub

    Private Sub mnuTable_Delete_Cells_entireRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_entireRow.Click
        Email_Text.Tables.GetItem().Rows.Remove()
    End Sub

    Private Sub mnuTable_Delete_Cells_entireColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_entireColumn.Click
        Email_Text.Tables.GetItem().Columns.Remove()
    End Sub

    Private Sub mnuTable_Merge_Cells_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Email_Text.Tables.GetItem().MergeCells()
    End Sub

    Private Sub mnuTable_Split_Cells_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Email_Text.Tables.GetItem().SplitCells()
    End Sub

    Private Sub mnuTable_Split_Above_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Above.Click
        Email_Text.Tables.GetItem().Split(TXTextControl.TableAddPosition.Before)
    End Sub

    Private Sub mnuTable_Split_Below_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Below.Click
        Email_Text.Tables.GetItem().Split(TXTextControl.TableAddPosition.After)
    End Sub

    ''' <summary>
    ''' Each select entry is enabled only when the matching table part exists at the caret.
    ''' </summary>
    Private Sub mnuTable_Select_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select.DropDownOpening
        Dim objTable As TXTextControl.Table = Nothing
        Dim objRow As TXTextControl.TableRow = Nothing
        Dim objCell As TXTextControl.TableCell = Nothing
        Dim objColumn As TXTextControl.TableColumn = Nothing

        objTable = Email_Text.Tables.GetItem()
        If Not objTable Is Nothing Then
            objRow = objTable.Rows.GetItem()
            objCell = objTable.Cells.GetItem()
            objColumn = objTable.Columns.GetItem()
        End If
        mnuTable_Select_Table.Enabled = (Not objTable Is Nothing)
        mnuTable_Select_Row.Enabled = (Not objRow Is Nothing)
        mnuTable_Select_Cell.Enabled = (Not objCell Is Nothing)
        mnuTable_Select_Column.Enabled = (Not objColumn Is Nothing)

    End Sub

    Private Sub mnuTable_Select_Table_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Table.Click
        Email_Text.Tables.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Row_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Row.Click
        Email_Text.Tables.GetItem().Rows.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Column_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Column.Click
        Email_Text.Tables.GetItem().Columns.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Cell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Cell.Click
        Email_Text.Tables.GetItem().Cells.GetItem().Select()
    End Sub

    Private Sub mnuTable_GridLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Email_Text.Tables.GridLines = Not Email_Text.Tables.GridLines
    End Sub

    Private Sub mnuTable_Properties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTable_Properties.Click
        Email_Text.TableFormatDialog()
    End Sub

    Private Sub TextColourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextColourToolStripMenuItem.Click
        Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()
    End Sub

    Private Sub TextBackgroundColourToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click
        Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub

    ''' <summary>
    ''' Adds one file to the attachment list. The dialog starts in the folder last used, and that
    ''' folder is saved to Email_Attachment.dat for next time. A path already in the list is
    ''' refused.
    ''' </summary>
    Private Sub bnt_Attachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnt_Attachment.Click

        Dim file_with_path As String
        Dim strings As String

        Try
            Using opendlg As New OpenFileDialog()

            ' Falls back to the local data folder when no folder is remembered or when setting it
            ' fails.
            Try
                If Len(Email_Attachment_Path) > 0 Then
                    opendlg.InitialDirectory = Email_Attachment_Path
                Else
                    opendlg.InitialDirectory = local_Data_Saving_Folder
                End If
            Catch ex As Exception
                opendlg.InitialDirectory = local_Data_Saving_Folder

            End Try

            opendlg.Title = "Select File to add as attachment"

            If opendlg.ShowDialog() = DialogResult.Cancel Then Exit Sub

            If opendlg.FileName = "" Then
                MsgBox("Unable to attach a file as no file has been selected.", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            file_with_path = opendlg.FileName

            ' A failure to save the folder is ignored, so the attachment is still added.
            Try
                Email_Attachment_Path = System.IO.Path.GetDirectoryName(file_with_path)
                If File.Exists(local_setting_path & "Email_Attachment.dat") Then
                    File.Delete(local_setting_path & "Email_Attachment.dat")
                End If

                Dim sw2 As New StreamWriter(local_setting_path & "Email_Attachment.dat")

                sw2.WriteLine(Email_Attachment_Path)
                sw2.Close()
                sw2.Dispose()

            Catch ex As Exception

            End Try

            ' Duplicates are found by exact path text.
            For x = 0 To Attachment_list.Items.Count - 1
                If Attachment_list.Items(x) = file_with_path Then
                    MsgBox("Unable to add this attachment as the attachment has already been added", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            Next
            Attachment_list.Items.Add(file_with_path)
            btn_Remove.Enabled = True
            End Using

            Exit Sub
        Catch ex As Exception
            strings = ""
            err("Add Email Attachment", ex, strings, 0)
        End Try

    End Sub

    ''' <summary>
    ''' The Remove button is disabled once the list is empty, just as it is enabled only after an
    ''' add.
    ''' </summary>
    Private Sub btn_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Remove.Click

        If Attachment_list.SelectedIndex = -1 Then
            MsgBox("Please select which attachment you would like to remove first", vbInformation, Pc)
            Exit Sub
        End If

        Attachment_list.Items.Remove(Attachment_list.SelectedItem)

        If Attachment_list.Items.Count = 0 Then
            btn_Remove.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the queue program with Auto_Start_Send cleared.
    ''' </summary>
    Private Sub ToolStripButton_Queue_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Queue.Click
        Auto_Start_Send = 0
        Call launch_Queue()
    End Sub

    Private Sub TabPage3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage3.Click

    End Sub

    Private Sub ToolStripButton1_tracking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1_tracking.Click
        email_Tracking_Control.ShowDialog()
        Call Check_for_tag()
    End Sub

    ''' <summary>
    ''' The tracking icon is active when any row of the shared tracking grid has column 0 set to
    ''' True.
    ''' </summary>
    Sub Check_for_tag()
        Dim found As Integer
        Dim x As Integer
        For x = 0 To Tracking_Datagridview_Global.Rows.Count - 1
            If Tracking_Datagridview_Global.Rows(x).Cells(0).Value = True Then
                found = -1
                Exit For
            End If
        Next
        If found = -1 Then
            ToolStripButton1_tracking.Image = My.Resources.Tracking_Active
        Else
            ToolStripButton1_tracking.Image = My.Resources.Tracking_None
        End If
    End Sub

    ''' <summary>
    ''' Opens Email_Lists with the grid, checkboxes and order shared through globals, and sets
    ''' list_Family_Mode to 1 for family or 2 for personal. On pass1 = 1 the returned list mode sets
    ''' family_group, the caption shows the list name, and the load runs with by_pass_reset so those
    ''' values are kept.
    ''' </summary>
    Private Sub btn_List_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_List.Click

        Dim strings As String
        Try
            Datagridview_Global = Email_List
            Global_Email_Hidden_Checkbox = Hidden_Email
            Global_Email_Surname_Checkbox = Other_Surname
            If family_group = -1 Then
                list_Family_Mode = 1
            Else
                list_Family_Mode = 2
            End If

            Global_Checklist = Order
            email_list_hidden = CInt(Hidden_Email.Checked)
            email_list_other_surname = CInt(Other_Surname.Checked)

            Email_Lists.ShowDialog()

            If pass1 = 1 Then
                Text = "Email List Loaded: " + PassA
                Email_List = Datagridview_Global
                Hidden_Email = Global_Email_Hidden_Checkbox
                Other_Surname = Global_Email_Surname_Checkbox

                If list_Family_Mode = 1 Then
                    family_group = -1
                Else
                    family_group = 0
                End If

                by_pass_reset = -1
                ToolStripButton_Load_Click(sender, Dummy)
                by_pass_reset = 0

            End If
            ' Email_Lists is disposed after every use, whether or not a list was loaded.
            Email_Lists.Dispose()
            Exit Sub

        Catch ex As Exception
            strings = ""

            err("Email List Launch", ex, strings, 0)
        End Try
    End Sub

    ''' <summary>
    ''' The page width tracks the form width plus 190, and Refresh redraws the editor at that width.
    ''' </summary>
    Private Sub B_Flexible_Email_Control_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Email_Text.PageSize.Width = Me.Width + 190
        Email_Text.Refresh()
    End Sub

    ''' <summary>
    ''' The resize logic runs once here, so the page width matches the size the form is shown at.
    ''' </summary>
    Private Sub Main_Menu_Group_Email_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Call B_Flexible_Email_Control_Resize(sender, Dummy)
        ' Runs once per form, not on one that closes itself. Modes 1, 2, 5 and 7 to 12 load addresses
        ' straight away. The cursor is freed on every Shown.
        If loaded_record = 0 And exit_program = 0 Then
            loaded_record = -1
            If Email_Mode = 1 Or Email_Mode = 2 Or Email_Mode = 5 Or Email_Mode = 7 Or Email_Mode = 8 Or Email_Mode = 9 Or Email_Mode = 10 Or Email_Mode = 11 Or Email_Mode = 12 Then
                ToolStripButton_Load_Click(sender, Dummy)
            End If

            If Len(Smtp_server) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails as the setup of emails has not been completed." & Carriage_R_D & "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", vbInformation, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." & Carriage_R_D & "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" & Carriage_R_D & "Cloud is a remote activation which means it requires its own independent email settings", vbInformation, Pc)
                End If
            End If
            Email_Text.Focus()
        End If
        Call CursorFree()
    End Sub

    ''' <summary>
    ''' Timer1 stays enabled from launch_Queue until Queue_Active.Dat disappears. The warning does
    ''' not stop creation, so the new emails join the queue.
    ''' </summary>
    Private Sub Create_and_Send_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_and_Send.Click
        If Timer1.Enabled = True Then
            MsgBox("Currently the 'Email Queue' program is active." & Carriage_R_D & "If you want to send an email directly to the internet now then please shut down the Email Queue program first, if you don't shut it down the emails you are about to create will be added to the Email Queue waiting to be sent, to see them after creating them please press the Re Load option in the Email Queue program." & Carriage_R_D & "If the Email Queue is not active then to reset the program so this message doesn't appear enter the Queue program by pressing the Queue button in the toolbar then exit the 'Queue' program to force a reset.", MsgBoxStyle.Information, Pc)
        End If

        Call Create_Emails(1)
    End Sub

    Private Sub Create_only_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Create_only.Click
        Call Create_Emails(2)
    End Sub

    Private Sub Email_Text_Click(sender As Object, e As EventArgs) Handles Email_Text.Click

    End Sub

    ''' <summary>
    ''' While Queue_Active.Dat exists the timer keeps waiting. Once the file is gone, the queue icon
    ''' is refreshed and the timer stops.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If File.Exists(Email_Data_Path & "Queue_Active.Dat") = False Then
            Call Check_for_Queue_files()
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub ToolStripDropDownButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_retrieve.Click

    End Sub

    Private Sub ToolStripButton_Save_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Speller_Switch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Speller_Switch.Click
        Call Spelling_Setup(Email_Text, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    ''' <summary>
    ''' Create and edit share the same dialog, and only creation re-highlights the links afterwards.
    ''' </summary>
    Private Sub Create_Hyperlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Create_Hyperlink.Click
        Dim new_hyperlink As New Email_Hyperlinks
        new_hyperlink.tx = Email_Text
        new_hyperlink.ShowDialog()
        Call HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)
    End Sub

    Private Sub Edit_hyperlink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Edit_hyperlink.Click
        Dim new_hyperlink As New Email_Hyperlinks
        new_hyperlink.tx = Email_Text
        new_hyperlink.ShowDialog()
    End Sub

    ''' <summary>
    ''' The toggle state is read from the caption: a caption containing ON turns highlighting on and
    ''' flips to OFF, and the reverse.
    ''' </summary>
    Private Sub View_HyperLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles View_HyperLinks.Click

        If InStr(View_HyperLinks.Text, "ON") > 0 Then
            Hyper_link_view = -1
            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
            Call HighlightHyperlinks(Email_Text, True)
        Else
            Hyper_link_view = 0
            View_HyperLinks.Text = "Turn Hyperlink View 'ON'"
            Call HighlightHyperlinks(Email_Text, False)
        End If
    End Sub

    Private Sub ToolStripDropDown_HyperLink_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDropDown_HyperLink.Click

    End Sub

    ''' <summary>
    ''' Edit is enabled when the caret is on a hypertext or document link and Create only when it is
    ''' on neither, so exactly one of them is enabled.
    ''' </summary>
    Private Sub ToolStripDropDown_HyperLink_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripDropDown_HyperLink.DropDownOpening
        Dim link As TXTextControl.HypertextLink = Email_Text.HypertextLinks.GetItem()

        Edit_hyperlink.Enabled = Not (link Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing)
        Create_Hyperlink.Enabled = (link Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing)
    End Sub

    Private Sub Email_Text_HypertextLinkClicked(ByVal sender As Object, ByVal e As TXTextControl.HypertextLinkEventArgs) Handles Email_Text.HypertextLinkClicked
        Dim new_hyperlink As New Email_Hyperlinks
        new_hyperlink.tx = Email_Text
        new_hyperlink.ShowDialog()
    End Sub

    ''' <summary>
    ''' Spelling is rechecked because the user dictionary may have changed in the dialog.
    ''' </summary>
    Private Sub EditUserDictionaryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()
        Call Redo_spelling_check(Email_Text)
    End Sub

    Private Sub Email_Text_ImageClicked(ByVal sender As Object, ByVal e As ImageEventArgs) Handles Email_Text.ImageClicked

    End Sub

    ''' <summary>
    ''' Each image not inserted as a character gets sizing, save and export settings and insertion
    ''' mode 0. Errors are swallowed so that image creation is not interrupted.
    ''' </summary>
    Private Sub Email_Text_ImageCreated(ByVal sender As Object, ByVal e As ImageEventArgs) Handles Email_Text.ImageCreated
        Try

            For Each text_image As TXTextControl.Image In Email_Text.Images
                If text_image.InsertionMode.ToString <> "AsCharacter" Then
                    text_image.SaveMode = 1
                    text_image.Sizeable = True
                    text_image.ExportFilterIndex = 2
                    text_image.InsertionMode = CType(0, TXTextControl.ImageInsertionMode)
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Email_Text_ImageMoved(ByVal sender As Object, ByVal e As ImageEventArgs) Handles Email_Text.ImageMoved

        Email_Text.Refresh()

    End Sub

    ''' <summary>
    ''' Appends txt at the end of the document by moving the caret there first.
    ''' </summary>
    Private Sub TX(ByVal txt As String)
        Email_Text.Selection.Start = Len(Email_Text.Text)
        Email_Text.Selection.Text = txt
    End Sub

    ''' <summary>
    ''' Moves the caret to the end and sets Arial with a size. Values 1 to 3 give growing sizes, and
    ''' any other value only moves the caret.
    ''' </summary>
    Private Sub fnt(ByVal typ As Integer)

        Email_Text.Selection.Start = Len(Email_Text.Text)
        Select Case typ
            Case 1
                Email_Text.Selection.FontName = "Arial"
                Email_Text.Selection.FontSize = 240
            Case 2
                Email_Text.Selection.FontName = "Arial"
                Email_Text.Selection.FontSize = 300
            Case 3
                Email_Text.Selection.FontName = "Arial"
                Email_Text.Selection.FontSize = 430
        End Select

    End Sub

    ''' <summary>
    ''' The caret moves to the end first, so the colour applies to the text appended next.
    ''' </summary>
    Private Sub Cl(ByVal typ As Integer) ' Colouring the Email_Text.Selection.
        Email_Text.Selection.Start = Len(Email_Text.Text)

        Select Case typ
            Case 1
                Email_Text.Selection.ForeColor = Color.Black
            Case 2
                Email_Text.Selection.ForeColor = Color.BlueViolet
            Case 3
                Email_Text.Selection.ForeColor = Color.Navy
        End Select

    End Sub

    ''' <summary>
    ''' Inserts line breaks at the current selection without moving it, so it is called after fnt or
    ''' Cl, which put the caret at the end.
    ''' </summary>
    Private Sub CR(ByVal cnt As Integer) ' Carriage_Returns the Email_Text.Selection.

        For g As Integer = 1 To cnt
            Email_Text.Selection.Text = vbCrLf
        Next

    End Sub

    ''' <summary>
    ''' Sets bold and italic at the current selection: 1 plain, 2 bold, 3 italic, 4 both. It does
    ''' not move the caret.
    ''' </summary>
    Private Sub Styl(ByVal typ As Integer)

        Select Case typ
            Case 1
                Email_Text.Selection.Bold = False
                Email_Text.Selection.Italic = False
            Case 2
                Email_Text.Selection.Bold = True
                Email_Text.Selection.Italic = False
            Case 3
                Email_Text.Selection.Bold = False
                Email_Text.Selection.Italic = True
            Case 4
                Email_Text.Selection.Bold = True
                Email_Text.Selection.Italic = True

        End Select

    End Sub

    ''' <summary>
    ''' The personal details report is allowed only with individual emails. Otherwise the tick is
    ''' undone, which raises this handler again and disables the edit button.
    ''' </summary>
    Private Sub Personal_details_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Personal_details.CheckedChanged
        If Personal_details.Checked = True Then

            If Send_Method.SelectedIndex > 0 Then
                MsgBox("A personal details report can only be attached when the 'Create Method' is set to individual email mode.", MsgBoxStyle.Information, Pc)
                Personal_details.Checked = False
                Exit Sub
            End If
            btn_details_edit.Enabled = True
        Else
            btn_details_edit.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The custom letter is allowed only with individual emails. Undoing the tick re-raises this
    ''' handler, which disables the letter choice.
    ''' </summary>
    Private Sub custom_Letter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles custom_Letter.CheckedChanged
        If custom_Letter.Checked = True Then
            If Send_Method.SelectedIndex > 0 Then
                MsgBox("A letter can only be attached when the 'Create Method' is set to individual email mode.", MsgBoxStyle.Information, Pc)
                custom_Letter.Checked = False
                Exit Sub
            End If
            Email_Letter.Enabled = True
        Else
            Email_Letter.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' pass12 is set to 78 only for the duration of the report dialog.
    ''' </summary>
    Private Sub btn_details_edit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_details_edit.Click
        pass12 = 78
        Pre_Flight_Manual_Report.ShowDialog()
        pass12 = 0
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Save reuses saved_name when it is set. Otherwise it asks for a name until the name is new or
    ''' the user answers No to choosing another, which overwrites. pass1 = -1 cancels.
    ''' </summary>
    Private Sub Tool_Save_Record_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tool_Save_Record.Click
        pass1 = 0
        Dim not_scanned As Integer

        not_scanned = 0
        If Len(saved_name) > 0 Then not_scanned = -1

        If not_scanned = 0 Then
            Do
                Email_Save.ShowDialog()
                If pass1 = -1 Then
                    Exit Sub
                End If
                If File.Exists(Email_Path & PassA & ".Erc") = True Then
                    If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", vbQuestion + vbYesNo, Pc) = vbNo Then
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop
        Else
            PassA = saved_name
        End If

        Call save_email()

    End Sub

    ''' <summary>
    ''' Save As always asks for a name. The same loop saves on a new name or on a No answer, and
    ''' leaves on cancel without saving.
    ''' </summary>
    Private Sub Tool_Save_As_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tool_Save_As.Click
        Do
            Email_Save.ShowDialog()
            If pass1 = -1 Then
                Exit Do
            End If
            If File.Exists(Email_Path & PassA & ".Erc") = True Then
                If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", vbQuestion + vbYesNo, Pc) = vbNo Then
                    Call save_email()
                    Exit Do
                End If
            Else
                Call save_email()
                Exit Do
            End If

        Loop

    End Sub

    ''' <summary>
    ''' Context items reflect the editor's clipboard and undo state, and the undo/redo captions name
    ''' the pending action.
    ''' </summary>
    Private Sub ContextMenu_Objects_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ContextMenu_Clipboard.Opening

        Context_Cut.Enabled = Email_Text.CanCopy
        Context_Copy.Enabled = Email_Text.CanCopy
        Context_Paste.Enabled = Email_Text.CanPaste
        Context_Undo.Enabled = Email_Text.CanUndo
        Context_Redo.Enabled = Email_Text.CanRedo
        If Len(Email_Text.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If
        Context_Undo.Text = "Undo " & Email_Text.UndoActionName
        Context_Redo.Text = "Redo " & Email_Text.RedoActionName

    End Sub

    Private Sub Context_Cut_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Context_Cut.Click
        Email_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Context_Copy.Click
        Email_Text.Copy()
    End Sub

    Private Sub Context_Paste_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Context_Paste.Click
        Email_Text.Focus()
        Email_Text.Paste()
    End Sub

    Private Sub Context_Undo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Context_Undo.Click
        Email_Text.Undo()
    End Sub

    Private Sub Context_Redo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Context_Redo.Click
        Email_Text.Redo()
    End Sub

    Private Sub Context_Search_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Context_Search.Click
        Email_Text.Find()
    End Sub

    Private Sub Context_Colour_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Context_Colour.Click
        Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()
    End Sub

    Private Sub Context_Background_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Context_Background.Click
        Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub

    ''' <summary>
    ''' The signature label shows the default chosen in Set_Dafault, or nothing when none is set.
    ''' </summary>
    Private Sub ToolStripButton_Sign_Off_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Signature.Click
        Set_Dafault.ShowDialog()
        If Len(Default_Signature) > 0 Then
            Signature_Label.Text = "Signature = " & Default_Signature
        Else
            Signature_Label.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Application.DoEvents lets events queued by the sort run while the flag is set, and the flag
    ''' is cleared afterwards.
    ''' </summary>
    Private Sub Email_List_Sorted(sender As Object, e As EventArgs) Handles Email_List.Sorted
        sorting_list_manually = -1
        Application.DoEvents()
        sorting_list_manually = 0
    End Sub

    ''' <summary>
    ''' Tags every row that has a Type value and sets Tag_Amount to that count, replacing any
    ''' running total.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        Dim total As Integer

        total = 0

        For x = 0 To Email_List.RowCount - 1
            If Len(Email_List.Item(1, x).Value) > 0 Then
                Email_List.Item(0, x).Value = True
                total = total + 1
            End If
        Next
        Tag_Amount.Text = total
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For x = 0 To Email_List.RowCount - 1
            Email_List.Item(0, x).Value = False
        Next
        Tag_Amount.Text = 0
    End Sub

    ''' <summary>
    ''' Enter records the paragraph settings so that Email_Text_Changed can restore them after the
    ''' change.
    ''' </summary>
    Private Sub Email_Text_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Email_Text.KeyPress
        If Asc(e.KeyChar) = 13 Then
            TX_Get_Pargraph_Change_Values(Email_Text)
        End If
    End Sub

    ''' <summary>
    ''' The CC icon shows active when the shared CC table holds any rows after the dialog closes.
    ''' </summary>
    Private Sub ToolStripButton_CC_Click(sender As Object, e As EventArgs) Handles ToolStripButton_CC.Click
        Email_CC_Control.ShowDialog()
        If CC_Email_DataTable.Rows.Count = 0 Then
            ToolStripButton_CC.Image = My.Resources.CC_Non_Active
        Else
            ToolStripButton_CC.Image = My.Resources.CC_Active
        End If

    End Sub
End Class
