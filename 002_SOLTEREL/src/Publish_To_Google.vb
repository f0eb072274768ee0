''' <summary>
''' Writes a Google Contacts CSV file for the people checked in the owning SmartPhone_Main_Menu
''' form. Load chooses the mode and sets Table_Switch flags. Family mode gives one row per family,
''' named by its parents, and individual mode gives one row per person. Shown forces more flags,
''' calls Setup_Report_Data_Tables and loops over the checked items. For each item,
''' Publish_Family_Mode or Publish_Individual_Mode appends columns to the shared final_output field
''' in header order: names, a quoted Notes field built by the Add_ and Retrieve_ helpers, the group,
''' phones and e-mails, then addresses. Report_surname_id and publish_hidden must be set before
''' those helpers run.
''' </summary>
Public Class Publish_To_Google

    'This class is to Publish the memberships Details to google contacts in csv format which should hopefully be available
    'to many of our extern smartphones which links to gmail

    Private publish_hidden As Integer
    ''' <summary>
    ''' Holds the CSV line being built. Shown clears it for each checked item. The publish method,
    ''' Add_Family_Details and Add_Address then each append their own columns to it, in that order,
    ''' before the line is written.
    ''' </summary>
    Private final_output As String
    ''' <summary>
    ''' Holds one notes block per member, indexed like Publish_Individual_ID. Members without notes
    ''' keep Nothing, which Len reads as length 0 when the blocks are joined.
    ''' </summary>
    Private Personal_Notes() As String
    ''' <summary>
    ''' One-byte buffer that FileGet fills when the note readers test the first character of a
    ''' notebook file.
    ''' </summary>
    Private ch As Byte
    ''' <summary>
    ''' 1 for family rows and 2 for individual rows. Load sets it, and Shown and Add_Family_Details
    ''' read it to choose the column layout.
    ''' </summary>
    Private Publish_Mode As Integer
    ''' <summary>
    ''' The publish methods copy this into Report_surname_id, so every family-level query in the
    ''' helpers filters on it.
    ''' </summary>
    Private Publish_family_id As Integer
    ''' <summary>
    ''' Shown assigns this only in individual mode, from column 2 of the checked list item.
    ''' </summary>
    Private Publish_person_id As Integer
    Private Publish_Surname As String
    Private Publish_person_name As String
    ''' <summary>
    ''' Becomes -1 once the user confirms Cancel. The Shown loop checks it before starting each
    ''' item, so the item already in progress is finished first.
    ''' </summary>
    Private Cancel_publish As Integer

    ''' <summary>
    ''' Smartphone_All_Address_Details fills these, and Add_Address reads them straight afterwards.
    ''' That sub empties every part before filling it.
    ''' </summary>
    Private Res_address1 As String
    Private Res_address2 As String
    Private Res_suburb As String
    Private Res_postcode As String
    Private Res_State As String
    Private Res_Country As String
    Private Res_Map As String
    Private Res_Ref As String

    Private post_address1 As String
    Private post_address2 As String
    Private post_suburb As String
    Private Post_postcode As String
    Private post_State As String
    Private post_Country As String

    ''' <summary>
    ''' Smartphone_Retrieve_family_contact fills these inside Add_Family_Details, emptying them
    ''' first.
    ''' </summary>
    Private Family_Phone As String
    Private Family_email As String
    Private Family_mobile As String
    Private Family_Fax As String

    'Personal info
    Private Birth_date As String
    ''' <summary>
    ''' These are filled together with the D_ fields by Smartphone_Retrieve_Personal_Details, which
    ''' empties all of them first. They therefore hold the most recently retrieved person.
    ''' </summary>
    Private Other_surname As String
    Private Middle_Name As String
    Private Email As String
    Private mobile As String
    Private Buss_Phone As String
    Private Buss_Email As String
    Private Buss_fax As String
    Private School_Yr As String

    'Bulk Family Details
    Private D_Gender As String
    Private D_Condition As String
    Private D_Occupation As String
    Private D_prefer As String
    Private D_Title As String

    Private family_condition As String
    Private file_created As String
    Private file_edited As String

    ''' <summary>
    ''' Turns the Owner form's and Notes_Data's checkboxes into Table_Switch flags, with -1 meaning
    ''' on. ReDim without Preserve resets every slot from 0 to 50 first, so flags from an earlier
    ''' run do not carry over. Shown later switches on slots 2, 4, 20 and 21 whatever this sub
    ''' chose, and only then calls Setup_Report_Data_Tables.
    ''' </summary>
    Public Sub setup_data_options()
        '***********************************************************************************************************
        '   THIS SUB IT ONLY BEING ACTIVATED WHEN THE USER DECIDES TO SETUP THE SMARTPHONE AND USES THE MAX DATA
        '   IT IS NOT A PROBLEM AT ALL
        '***********************************************************************************************************
        ReDim Table_Switch(50)
        ' Checking either address kind switches on slots 0 and 1.
        If CType(Owner, SmartPhone_Main_Menu).Res.Checked = True Or CType(Owner, SmartPhone_Main_Menu).post.Checked = True Then
            Table_Switch(0) = -1 'Need the Postal and/or residential address or suburb
            Table_Switch(1) = -1 'just need the country for the post and/or residential address
        End If
        ' Checking any family phone, mobile, fax or e-mail box switches on slot 0.
        If CType(Owner, SmartPhone_Main_Menu).Phone.Checked = True Or CType(Owner, SmartPhone_Main_Menu).fm_mobile.Checked = True Or CType(Owner, SmartPhone_Main_Menu).fm_fax.Checked = True Or CType(Owner, SmartPhone_Main_Menu).fm_email.Checked = True Then
            Table_Switch(0) = -1 ' need the phone number or mobile fax email address
        End If

        'Only need these when must show family details as combobox property hasn't been run
        If Notes_Data.Family_Condition.Checked = True Or Notes_Data.F_edited.Checked = True Or Notes_Data.f_Created.Checked = True Then
            Table_Switch(20) = -1
        End If

        'just incase the smartphone designated appropriate details
        Dim show_data As Integer
        ' Notes_Data's boxes are consulted only when Notes_Data_loaded is -1. Otherwise show_data
        ' stays 0, and only the Owner form's personal boxes decide slots 2, 4 and 21. The
        ' Notes_Data personal contact boxes count only in family mode.
        If Notes_Data_loaded = -1 Then
            If CType(Owner, SmartPhone_Main_Menu).load_families.Checked = True Then
                If Notes_Data.birthdate.Checked = True Or Notes_Data.p_mobile.Checked = True Or Notes_Data.Personal_email.Checked = True Or Notes_Data.business_email.Checked = True Or Notes_Data.business_Phone.Checked = True Or Notes_Data.business_fax.Checked = True Then
                    show_data = -1
                End If
            End If
            ' The Notes_Data name, occupation, condition, gender and school boxes count in either
            ' mode.
            If Notes_Data.Occupation.Checked = True Or Notes_Data.Preffered_Name.Checked = True Or Notes_Data.title.Checked = True Or Notes_Data.Personal_Condition.Checked = True Or Notes_Data.other_surname.Checked = True Or Notes_Data.Middle_Name.Checked = True Or Notes_Data.Gender.Checked = True Or Notes_Data.School_year.Checked = True Then
                show_data = -1
            End If
        End If

        If show_data = -1 Or CType(Owner, SmartPhone_Main_Menu).p_mobile.Checked = True Or CType(Owner, SmartPhone_Main_Menu).birthdate.Checked = True Or CType(Owner, SmartPhone_Main_Menu).Personal_email.Checked = True Or CType(Owner, SmartPhone_Main_Menu).business_Phone.Checked = True Or CType(Owner, SmartPhone_Main_Menu).business_email.Checked = True Or CType(Owner, SmartPhone_Main_Menu).business_fax.Checked = True Then
            Table_Switch(2) = -1
            Table_Switch(21) = -1
            Table_Switch(4) = -1
        End If
        If Notes_Data.Status.Checked = True Then
            Table_Switch(5) = -1
        End If
        If Notes_Data.in_group.Checked = True Then
            Table_Switch(6) = -1
        End If
        If Notes_Data.ministry.Checked = True Then
            Table_Switch(7) = -1
        End If
        If Notes_Data.medical.Checked = True Then
            Table_Switch(8) = -1
        End If
        If Notes_Data.Relationship.Checked = True Then
            Table_Switch(9) = -1
            Table_Switch(10) = -1
        End If
        ' The date and flexi lists switch on their slot when any item is checked at all.
        ' Retrieve_Individual_Dates and Retrieve_Flexi then keep only the checked kinds.
        If Notes_Data.in_date.CheckedItems.Count > 0 Then
            Table_Switch(11) = -1
        End If
        If Notes_Data.flexi.CheckedItems.Count > 0 Then
            Table_Switch(12) = -1
        End If
        If Notes_Data.sms_list.Checked = True Then
            Table_Switch(13) = -1
        End If
        If Notes_Data.email_list.Checked = True Then
            Table_Switch(14) = -1
        End If
        If Notes_Data.family_group.Checked = True Then
            Table_Switch(15) = -1
        End If
        If Notes_Data.Other_contact.Checked = True Then
            Table_Switch(16) = -1
        End If
        If Notes_Data.family_events.Checked = True Then
            Table_Switch(17) = -1
        End If
        If Notes_Data.fm_date.CheckedItems.Count > 0 Then
            Table_Switch(18) = -1
        End If
        If Notes_Data.visitation.Checked = True Then
            Table_Switch(19) = -1
        End If
        If Notes_Data.opt_family_Memo.Checked = True Then
            Table_Switch(22) = -1
        End If

    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent creates the controls, and
    ''' Scale_Mode_Rescale_Set runs after it, so the second call works on the created controls.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Scale_Mode_Rescale_Set(Me)

    End Sub

    ''' <summary>
    ''' Family mode is chosen when the Owner form's load_families box is checked. Owner must be a
    ''' SmartPhone_Main_Menu; otherwise the cast or the member access throws, and err reports it.
    ''' </summary>
    Private Sub Publish_To_Google_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If CType(Owner, SmartPhone_Main_Menu).load_families.Checked = True Then
                Publish_Mode = 1
            Else
                Publish_Mode = 2
            End If

            setup_data_options()

        Catch ex As Exception
            Dim error_mess As String = ""
            err("Publishing Records Load", ex, error_mess, 0)
        End Try

    End Sub

    Private Sub Publish_To_Google_Scroll(sender As Object, e As ScrollEventArgs) Handles Me.Scroll

    End Sub

    ''' <summary>
    ''' Runs the whole export synchronously on the UI thread. The Application.DoEvents calls let the
    ''' progress bar repaint and let btn_Cancel_Click run between items. The outer Try covers table
    ''' setup and the inner Try covers the file work, so only file failures get the lock message and
    ''' the form closing.
    ''' </summary>
    Private Sub Publish_To_Google_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Try

            'It will contain all the people within the selected groups within a family specified in the smartphone control

            ProgressBar.Style = ProgressBarStyle.Marquee
            CursorBusy()
            Application.DoEvents()
            ' Slots 20, 21, 4 and 2 are forced on whatever setup_data_options chose, and
            ' Setup_Report_Data_Tables is called only after every flag is final.
            Table_Switch(20) = -1  'Need to load the family data regardless
            Table_Switch(21) = -1  'Need to load the Personal Data regardless
            Table_Switch(4) = -1   'Need to load the Res
            Table_Switch(2) = -1
            btn_Cancel.Enabled = True
            Setup_Report_Data_Tables()

            CursorFree()
            ProgressBar.Style = ProgressBarStyle.Blocks
            ' Gives one progress step per checked family or person. The bar is set to i before i
            ' is incremented, so it shows the number of items already finished.
            ProgressBar.Maximum = CType(Owner, SmartPhone_Main_Menu).people.CheckedItems.Count

            Dim i As Integer
            i = 0

            Try
                ' An existing file is deleted first. If another program holds it, Delete or the
                ' StreamWriter throws, and the inner Catch shows the lock explanation.
                If IO.File.Exists(Created_Google_File) Then
                    IO.File.Delete(Created_Google_File)
                End If

                Dim objWriter As New System.IO.StreamWriter(Created_Google_File)

                'Writing the header line
                If Publish_Mode = 1 Then
                    ' Family rows have three phone pairs and one e-mail pair, which is exactly
                    ' what Add_Family_Details writes in mode 1. Both layouts end with the two
                    ' address pairs from Add_Address.
                    objWriter.WriteLine("Name,Given Name,Additional Name,Family Name,Yomi Name,Given Name Yomi,Additional Name Yomi,Family Name Yomi,Name Prefix,Name Suffix,Initials,Nickname,Short Name,Maiden Name,Gender,Location,Billing Information,Directory Server,Mileage,Occupation,Hobby,Sensitivity,Priority,Subject,Notes,Group Membership,Birthday,Phone 1 - Type, Phone 1 - Value,Phone 2 - Type,Phone 2 - Value,Phone 3 - Type,Phone 3 - Value,E-mail 1 - Type,E-mail 1 - Value,Address 1 - Type,Address 1 - Formatted,Address 2 - Type,Address 2 - Formatted")
                Else
                    ' Individual rows have six phone pairs and three e-mail pairs, matching
                    ' Add_Family_Details' mode 2 output, which starts with Birthday.
                    objWriter.WriteLine("Name,Given Name,Additional Name,Family Name,Yomi Name,Given Name Yomi,Additional Name Yomi,Family Name Yomi,Name Prefix,Name Suffix,Initials,Nickname,Short Name,Maiden Name,Gender,Location,Billing Information,Directory Server,Mileage,Occupation,Hobby,Sensitivity,Priority,Subject,Notes,Group Membership,Birthday,Phone 1 - Type,Phone 1 - Value,Phone 2 - Type,Phone 2 - Value,Phone 3 - Type,Phone 3 - Value,Phone 4 - Type,Phone 4 - Value,Phone 5 - Type,Phone 5 - Value,Phone 6 - Type,Phone 6 - Value,E-mail 1 - Type,E-mail 1 - Value,E-mail 2 - Type,E-mail 2 - Value,E-mail 3 - Type,E-mail 3 - Value,Address 1 - Type,Address 1 - Formatted,Address 2 - Type,Address 2 - Formatted")
                End If

                For Each base As Object In CType(Owner, SmartPhone_Main_Menu).people.CheckedItems


                    ' Both values are reset for each item. The helpers only append to final_output
                    ' and only ever set Publish_data_check to -1.
                    final_output = ""
                    Publish_data_check = 0
                    ProgressBar.Value = i
                    i = i + 1
                    Application.DoEvents()
                    ' Cancel is checked at the top of the loop, so an item that has started is
                    ' completed before the form closes.
                    If Cancel_publish = -1 Then
                        Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono's ShowDialog fails on a form disposed in its Shown
                        Exit Sub
                    End If

                    Dim Selected_Index As Integer
                    ' IndexOf maps the checked item back to its position in the full Items list,
                    ' because Smartphone_ListItemD3 is called here with that position.
                    Selected_Index = CType(Owner, SmartPhone_Main_Menu).people.Items.IndexOf(base)

                    ' Columns 3, 4 and 6 hold comma-separated lists that line up by position:
                    ' member IDs, given names and family positions. For example, IDs "11,12,13",
                    ' names "John,Mary,Tom" and positions "1,2,3" give a row named after John and
                    ' Mary, with Tom listed as a child.
                    If Publish_Mode = 1 Then
                        'Publishing Family Member Data
                        Publish_family_id = Smartphone_ListItemD3(CType(Owner, SmartPhone_Main_Menu).people, 1, Selected_Index)
                        Dim Publish_Individual_ID As String() = CStr(Smartphone_ListItemD3(CType(Owner, SmartPhone_Main_Menu).people, 3, Selected_Index)).Split(","c)
                        Dim Publish_Given_Name As String() = CStr(Smartphone_ListItemD3(CType(Owner, SmartPhone_Main_Menu).people, 4, Selected_Index)).Split(","c)
                        Publish_Surname = Smartphone_ListItemD3(CType(Owner, SmartPhone_Main_Menu).people, 5, Selected_Index)
                        Dim Publish_People_Position As String() = CStr(Smartphone_ListItemD3(CType(Owner, SmartPhone_Main_Menu).people, 6, Selected_Index)).Split(","c)
                        Call Publish_Family_Mode(objWriter, Publish_Individual_ID, Publish_Given_Name, Publish_People_Position)
                    End If
                    ' The single person's ID and name are wrapped in one-element arrays so the
                    ' same per-member section helpers serve both modes.
                    If Publish_Mode = 2 Then
                        'Publishing Individual Member Notes.
                        Publish_family_id = Smartphone_ListItemD3(CType(Owner, SmartPhone_Main_Menu).people, 1, Selected_Index)
                        Publish_person_id = Smartphone_ListItemD3(CType(Owner, SmartPhone_Main_Menu).people, 2, Selected_Index)
                        Publish_person_name = Smartphone_ListItemD3(CType(Owner, SmartPhone_Main_Menu).people, 4, Selected_Index)
                        Publish_Surname = Smartphone_ListItemD3(CType(Owner, SmartPhone_Main_Menu).people, 5, Selected_Index)
                        Dim Publish_Given_Name As String() = New String() {Publish_person_name}
                        Dim Publish_Individual_ID As String() = New String() {Publish_person_id}
                        Call Publish_Individual_Mode(objWriter, Publish_Individual_ID, Publish_Given_Name)
                    End If

                Next

                ' Closing the writer flushes the buffered lines to disk before the success message
                ' points the user at the file.
                objWriter.Close()
                objWriter.Dispose()
                ProgressBar.Value = ProgressBar.Maximum
                Application.DoEvents()


                Dim Open_result As MsgBoxResult
                ' The answer is taken now but acted on only after Publish_Warning closes, so the
                ' folder opens last.
                Open_result = MsgBox("Success! All Selected Contacts have been Published." & Carriage_R_D & _
                                     "Important Information to Read..." & Carriage_R_D & _
                                     "If you have previously uploaded contacts to Google Contacts it is recommended you delete those contacts within Google Contacts first before uploading this file so you wont get duplicate records." & Carriage_R_D & _
                                     "The file just created is located at..." & Carriage_R & Created_Google_File & Carriage_R_D & _
                                     "Do you wish to open the folder location now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)

                Publish_Warning.ShowDialog()

                If Open_result = MsgBoxResult.Yes Then
                    ' Running explorer.exe with /select, opens the containing folder with the new
                    ' file highlighted.
                    System.Diagnostics.Process.Start("explorer.exe", "/select," & Created_Google_File)
                End If

                Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono's ShowDialog fails on a form disposed in its Shown
            Catch ex As Exception
                ' A failure whose message contains this text gets the explanation about a lock
                ' held by another program; any other failure goes to err. In both cases the form
                ' is then closed.
                If InStr(ex.Message, "Access to the path") > 0 Then
                    MsgBox("Unable to use the selected file name as a file by that name already exists and is currently being used by another program." & Carriage_R_D &
                       "If you have uploaded to Google Contacts this file recently then it is most likely Google Contacts through your Browser has a lock on this file." & Carriage_R_D &
                       "Please select a new file name before creating the file or shut down your Browser.", MsgBoxStyle.Information, Pc)
                Else
                    Dim err_mess As String = ""
                    err("Publishing Records", ex, err_mess, 0)
                End If
                Me.Close()
            End Try

        Catch ex As Exception
            Dim err_mess As String = ""
            err("Publishing Records", ex, err_mess, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Only sets a flag. The Shown loop yields through Application.DoEvents and sees the flag
    ''' before the next item. Disabling the button stops the question being asked twice.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click

        Dim Open_result As MsgBoxResult
        Open_result = MsgBox("Do you wish to cancel publishing you contacts?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
        If Open_result = MsgBoxResult.Yes Then
            Cancel_publish = -1
            btn_Cancel.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Builds and writes one family row. Each Add_ helper fills its own string, and the strings are
    ''' joined in a fixed order into the Notes field. The group and the contact and address columns
    ''' follow. The row is skipped when Publish_check is on and no notes section found data.
    ''' </summary>
    Public Sub Publish_Family_Mode(objWriter As IO.StreamWriter, Publish_Individual_ID As String(), Publish_Given_Name As String(),
                                   Publish_People_Position As String())

        Try

            ' CInt of a Boolean gives -1 for True and 0 for False. Publish_Shown treats -1 as
            ' permission to publish values whose hidden flag is set.
            publish_hidden = CInt(CType(Owner, SmartPhone_Main_Menu).publish_hidden_data.Checked)
            ' Every family-level query below filters on Report_surname_id, so it must be set
            ' before any helper runs.
            Report_surname_id = Publish_family_id
            Dim Parents_names As String = ""

            ' Positions 1 and 2 count as parents and are joined with " & ", and a family with one
            ' parent gets just that name. Val turns a non-numeric position into 0, which counts as
            ' neither parent nor child.
            For row As Integer = 0 To UBound(Publish_Given_Name)
                If Val(Publish_People_Position(row)) = 1 Or Val(Publish_People_Position(row)) = 2 Then
                    If Len(Parents_names) > 0 Then
                        Parents_names = Parents_names & " & " & Publish_Given_Name(row)
                    Else
                        Parents_names = Publish_Given_Name(row)
                    End If
                End If
            Next

            ' For surname Smith with parents John and Mary this gives "Smith John & Mary,John &
            ' Mary,,Smith" followed by 21 commas. The first comma ends Family Name and the other
            ' twenty leave columns 5 to 24 empty, so the quoted notes land in Notes, column 25.
            final_output = final_output & Publish_Surname & " " & Parents_names & "," & Parents_names & ",," & Publish_Surname & ",,,,,,,,,,,,,,,,,,,,,"

            'Retrieving all Personal Details

            Dim family_condition As Integer
            Smartphone_Retrieve_Personal_Details(publish_hidden, Publish_person_id, family_condition, D_Title, D_Gender, D_Condition, D_Occupation, D_prefer,
                                                 Birth_date, Other_surname, Middle_Name, Email, mobile, Buss_Phone, Buss_Email, Buss_fax, School_Yr)

            Dim Out_detail As String = ""

            Dim Children_names As String = ""
            ' Children are the members whose position is above 2.
            Retrieve_Childrens_Names(Publish_Given_Name, Publish_People_Position, Children_names)

            Dim Family_Details As String = ""
            Retrieve_Extra_Family_Data(Family_Details)

            Dim Personal_Details As String = ""
            ' This overload, taking the member arrays, builds the member-by-member personal notes
            ' block. The parameterless Add_Family_Details called later writes the phone and e-mail
            ' columns instead.
            Add_Family_Details(Publish_Individual_ID, Publish_Given_Name, Personal_Details)

            Dim Out_Status As String = ""
            ' The trailing 1 selects family mode in the per-member helpers, so each value found is
            ' prefixed with that member's given name.
            Add_Status_Details(Publish_Individual_ID, Publish_Given_Name, Out_Status, 1)

            Dim Out_in_group As String = ""
            Add_In_Group_Details(Publish_Individual_ID, Publish_Given_Name, Out_in_group, 1)

            Dim Out_ministry As String = ""
            Add_Ministry_Details(Publish_Individual_ID, Publish_Given_Name, Out_ministry, 1)

            Dim Out_medical As String = ""
            Add_Medical_Details(Publish_Individual_ID, Publish_Given_Name, Out_medical, 1)

            Dim Out_Relationship As String = ""
            Add_Relationship_Details(Publish_Individual_ID, Publish_Given_Name, Out_Relationship, 1)

            Dim Out_individual_date As String = ""
            Add_Individual_Date_Details(Publish_Individual_ID, Publish_Given_Name, Out_individual_date, 1)

            Dim Out_Flexi As String = ""
            Add_Flexi_Details(Publish_Individual_ID, Publish_Given_Name, Out_Flexi, 1)

            Dim Out_sms As String = ""
            Add_Sms_Details(Publish_Individual_ID, Publish_Given_Name, Out_sms, 1)

            Dim Out_email As String = ""
            Add_Email_Details(Publish_Individual_ID, Publish_Given_Name, Out_email, 1)

            Dim Out_family_group As String = ""
            Add_Family_Group_Details(Out_family_group)

            Dim Out_Family_Contact As String = ""
            Add_Family_Contact_Details(Out_Family_Contact)

            Dim Out_family_events As String = ""
            Add_Family_Events_Details(Out_family_events)

            Dim Out_family_date As String = ""
            Add_Family_Date_Details(Out_family_date)

            Dim Out_family_visitation As String = ""
            Add_Family_Visitation_Details(Out_family_visitation)

            Dim Out_General_Notes As String = ""
            Add_General_Notes(Out_General_Notes)

            Dim Out_Visitation_Notes As String = ""
            Add_Visitation_Notes(Out_Visitation_Notes)

            ' Sized to the member count so Add_Personal_Notes can store each member's notes at
            ' that member's index. The ReDim also discards the previous family's notes.
            ReDim Personal_Notes(UBound(Publish_Individual_ID))
            Add_Personal_Notes(Publish_Individual_ID, Publish_Given_Name, Personal_Notes, 1)


            Dim Out_Memo_Notes As String = ""
            Add_File_Memo_Details(Out_Memo_Notes)

            Dim Comment As String = ""
            Get_Comments(Comment)
            ' Sections are joined in this order. Comment may appear first, last or both, depending
            ' on notes_Start and Notes_End. An exception in this block is caught silently, leaving
            ' Out_detail with whatever had been joined so far.
            Try
                If Notes_Data.notes_Start.Checked = True Then
                    Out_detail = Out_detail & Comment
                End If
                Out_detail = Out_detail & Children_names
                Out_detail = Out_detail & Family_Details
                Out_detail = Out_detail & Personal_Details
                Out_detail = Out_detail & Out_Status
                Out_detail = Out_detail & Out_in_group
                Out_detail = Out_detail & Out_ministry
                Out_detail = Out_detail & Out_medical
                Out_detail = Out_detail & Out_Relationship
                Out_detail = Out_detail & Out_individual_date
                Out_detail = Out_detail & Out_Flexi
                Out_detail = Out_detail & Out_email
                Out_detail = Out_detail & Out_sms
                Out_detail = Out_detail & Out_family_group
                Out_detail = Out_detail & Out_Family_Contact
                Out_detail = Out_detail & Out_family_events
                Out_detail = Out_detail & Out_family_date
                Out_detail = Out_detail & Out_family_visitation
                Out_detail = Out_detail & Out_General_Notes
                Out_detail = Out_detail & Out_Visitation_Notes
                ' Members without notes still hold Nothing in Personal_Notes and are skipped.
                For row As Integer = 0 To UBound(Publish_Individual_ID)
                    If Len(Personal_Notes(row)) > 0 Then
                        Out_detail = Out_detail & Personal_Notes(row)
                    End If
                Next
                Out_detail = Out_detail & Out_Memo_Notes
                If Notes_Data.Notes_End.Checked = True Then
                    Out_detail = Out_detail & Comment
                End If
            Catch ex As Exception
            End Try

            ' With Publish_check on, a row is written only when some notes section set
            ' Publish_data_check. Phones and addresses are added after this test and do not count
            ' towards it.
            If CType(Owner, SmartPhone_Main_Menu).Publish_check.Checked = True Then
                If Publish_data_check = 0 Then
                    Exit Sub
                End If
            End If

            Dim select_google_group As String
            select_google_group = ComboDesc(CType(Owner, SmartPhone_Main_Menu).Google_Groups, -1)
            ' UCase makes the test case-insensitive, so "my contacts" is mapped to "* myContacts"
            ' as well.
            If UCase(select_google_group) = "MY CONTACTS" Then
                select_google_group = "* myContacts"
            End If
            ' Double quotes inside the notes become single quotes, so the value wrapped in Chr(34)
            ' stays one CSV field even though it holds commas and line breaks.
            Dim Clean_out_fields As String = Out_detail.Replace("""", "'")
            final_output = final_output & Chr(34) & Clean_out_fields & Chr(34) & "," & select_google_group & ","

            ' Appends Birthday (mode 2 only) and the phone and e-mail pairs. It must come before
            ' Add_Address to keep the header's column order.
            Add_Family_Details()

            Add_Address()

            ' One WriteLine per item. Line breaks inside the quoted notes and addresses stay part
            ' of their fields rather than ending the CSV record.
            objWriter.WriteLine(final_output)

        Catch ex As Exception
            Dim error_mess As String = ""
            err("Publishing Family Mode", ex, error_mess, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same pipeline as Publish_Family_Mode for one person. The Name column is surname
    ''' plus given name, for example "Smith Tom,Tom,,Smith". There is no children list or
    ''' member-by-member block; Add_Personal_Details supplies the person's own details instead. Mode
    ''' 2 makes the per-member helpers write values without a name prefix, and SMS and e-mail lists
    ''' are joined in the opposite order to family mode.
    ''' </summary>
    Public Sub Publish_Individual_Mode(objWriter As IO.StreamWriter, Publish_Individual_ID As String(), Publish_Given_Name As String())

        Try

            publish_hidden = CInt(CType(Owner, SmartPhone_Main_Menu).publish_hidden_data.Checked)
            Report_surname_id = Publish_family_id

            final_output = final_output & Publish_Surname & " " & Publish_person_name & "," & Publish_person_name & ",," & Publish_Surname & ",,,,,,,,,,,,,,,,,,,,,"

            'Retrieving all Personal Details

            Dim family_condition As Integer
            ' Loads the D_ and personal fields for this person before Add_Personal_Details reads
            ' them. Add_Family_Details retrieves them again later when it needs the contact
            ' columns.
            Smartphone_Retrieve_Personal_Details(publish_hidden, Publish_person_id, family_condition, D_Title, D_Gender, D_Condition, D_Occupation, D_prefer,
                                                 Birth_date, Other_surname, Middle_Name, Email, mobile, Buss_Phone, Buss_Email, Buss_fax, School_Yr)

            Dim Family_Details As String = ""
            Dim Out_detail As String = ""
            Retrieve_Extra_Family_Data(Family_Details)
            Dim Personal_Details As String = ""
            Add_Personal_Details(Personal_Details)

            Dim Out_Status As String = ""
            Add_Status_Details(Publish_Individual_ID, Publish_Given_Name, Out_Status, 2)

            Dim Out_in_group As String = ""
            Add_In_Group_Details(Publish_Individual_ID, Publish_Given_Name, Out_in_group, 2)

            Dim Out_ministry As String = ""
            Add_Ministry_Details(Publish_Individual_ID, Publish_Given_Name, Out_ministry, 2)

            Dim Out_medical As String = ""
            Add_Medical_Details(Publish_Individual_ID, Publish_Given_Name, Out_medical, 2)

            Dim Out_Relationship As String = ""
            Add_Relationship_Details(Publish_Individual_ID, Publish_Given_Name, Out_Relationship, 2)

            Dim Out_individual_date As String = ""
            Add_Individual_Date_Details(Publish_Individual_ID, Publish_Given_Name, Out_individual_date, 2)

            Dim Out_Flexi As String = ""
            Add_Flexi_Details(Publish_Individual_ID, Publish_Given_Name, Out_Flexi, 2)

            Dim Out_sms As String = ""
            Add_Sms_Details(Publish_Individual_ID, Publish_Given_Name, Out_sms, 2)

            Dim Out_email As String = ""
            Add_Email_Details(Publish_Individual_ID, Publish_Given_Name, Out_email, 2)

            Dim Out_family_group As String = ""
            Add_Family_Group_Details(Out_family_group)

            Dim Out_Family_Contact As String = ""
            Add_Family_Contact_Details(Out_Family_Contact)

            Dim Out_family_events As String = ""
            Add_Family_Events_Details(Out_family_events)

            Dim Out_family_date As String = ""
            Add_Family_Date_Details(Out_family_date)

            Dim Out_family_visitation As String = ""
            Add_Family_Visitation_Details(Out_family_visitation)

            Dim Out_General_Notes As String = ""
            Add_General_Notes(Out_General_Notes)

            Dim Out_Visitation_Notes As String = ""
            Add_Visitation_Notes(Out_Visitation_Notes)

            ' A single slot for the one person; Add_Personal_Notes writes its result to index 0.
            ReDim Personal_Notes(0)
            Add_Personal_Notes(Publish_Individual_ID, Publish_Given_Name, Personal_Notes, 2)

            Dim Out_Memo_Notes As String = ""
            Add_File_Memo_Details(Out_Memo_Notes)

            Dim Comment As String = ""
            Get_Comments(Comment)
            Try
                If Notes_Data.notes_Start.Checked = True Then
                    Out_detail = Out_detail & Comment
                End If
                Out_detail = Out_detail & Family_Details
                Out_detail = Out_detail & Personal_Details
                Out_detail = Out_detail & Out_Status
                Out_detail = Out_detail & Out_in_group
                Out_detail = Out_detail & Out_ministry
                Out_detail = Out_detail & Out_medical
                Out_detail = Out_detail & Out_Relationship
                Out_detail = Out_detail & Out_individual_date
                Out_detail = Out_detail & Out_Flexi
                Out_detail = Out_detail & Out_sms
                Out_detail = Out_detail & Out_email
                Out_detail = Out_detail & Out_family_group
                Out_detail = Out_detail & Out_Family_Contact
                Out_detail = Out_detail & Out_family_events
                Out_detail = Out_detail & Out_family_date
                Out_detail = Out_detail & Out_family_visitation
                Out_detail = Out_detail & Out_General_Notes
                Out_detail = Out_detail & Out_Visitation_Notes
                If Len(Personal_Notes(0)) > 0 Then
                    Out_detail = Out_detail & Personal_Notes(0)
                End If
                Out_detail = Out_detail & Out_Memo_Notes
                If Notes_Data.Notes_End.Checked = True Then
                    Out_detail = Out_detail & Comment
                End If
            Catch ex As Exception
            End Try

            If CType(Owner, SmartPhone_Main_Menu).Publish_check.Checked = True Then
                If Publish_data_check = 0 Then
                    Exit Sub
                End If
            End If

            Dim select_google_group As String
            select_google_group = ComboDesc(CType(Owner, SmartPhone_Main_Menu).Google_Groups, -1)
            If UCase(select_google_group) = "MY CONTACTS" Then
                select_google_group = "* myContacts"
            End If
            Dim Clean_out_fields As String = Out_detail.Replace("""", "'")
            final_output = final_output & Chr(34) & Clean_out_fields & Chr(34) & "," & select_google_group & ","

            Add_Family_Details()

            Add_Address()

            objWriter.WriteLine(final_output)

        Catch ex As Exception
            Dim error_mess As String = ""
            err("Publishing Individual Mode", ex, error_mess, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Appends the Home and Postal address pairs as two quoted fields. Each address is five parts
    ''' joined by Carriage_R: street, suburb, postcode, state and country, with empty parts kept.
    ''' For example, "12 High St", "Springfield" and "3000" with no state or country give those
    ''' three lines plus two empty ones. When neither box is checked, each field holds only four
    ''' line breaks.
    ''' </summary>
    Public Sub Add_Address()

        Dim addr1 As String = ""
        Dim addr2 As String = ""
        Dim state As String = ""
        Dim pcode As String = ""
        Dim country As String = ""
        Dim postaddr1 As String = ""
        Dim postaddr2 As String = ""
        Dim postal_state As String = ""
        Dim post_pcode As String = ""
        Dim postal_country As String = ""

        Try

            If CType(Owner, SmartPhone_Main_Menu).Res.Checked = True Or CType(Owner, SmartPhone_Main_Menu).post.Checked = True Then

                publish_hidden = CInt(CType(Owner, SmartPhone_Main_Menu).publish_hidden_data.Checked)

                Smartphone_All_Address_Details(publish_hidden, Res_address1, Res_address2, Res_suburb, Res_postcode, Res_State, Res_Country, Res_Map, Res_Ref, post_address1,
                                 post_address2, post_suburb, Post_postcode, post_State, post_Country)

                If CType(Owner, SmartPhone_Main_Menu).Res.Checked = True Then
                    If Len(Res_address1) > 0 Or Len(Res_address2) > 0 Or Len(Res_suburb) > 0 Then
                        If Len(Res_address2) = 0 Then
                            If Len(Res_address1) > 0 Then
                                addr1 = Res_address1
                            End If
                        Else
                            addr1 = Res_address1 & Carriage_R & Res_address2
                        End If
                        If Len(Res_suburb) > 0 Then
                            addr2 = Res_suburb
                        End If
                        If Len(Res_postcode) > 0 Then
                            pcode = Res_postcode
                        End If
                        If Len(Res_State) > 0 Then
                            state = Res_State
                        End If
                        If Len(Res_Country) > 0 Then
                            country = Res_Country
                        End If
                    End If
                End If

                ' The postal address follows the same rules as the residential one above.
                If CType(Owner, SmartPhone_Main_Menu).post.Checked = True Then
                    If Len(post_address1) > 0 Or Len(post_address2) > 0 Or Len(post_suburb) > 0 Then
                        If Len(post_address2) = 0 Then
                            If Len(post_address1) > 0 Then
                                postaddr1 = post_address1
                            End If
                        Else
                            postaddr1 = post_address1 & Carriage_R & post_address2
                        End If
                        If Len(post_suburb) > 0 Then
                            postaddr2 = post_suburb
                        End If
                        If Len(Post_postcode) > 0 Then
                            post_pcode = Post_postcode
                        End If
                        If Len(post_State) > 0 Then
                            postal_state = post_State
                        End If
                        If Len(post_Country) > 0 Then
                            postal_country = post_Country
                        End If
                    End If
                End If
            End If

            ' The parts are joined with no empty-part removal, so the number of lines stays fixed
            ' at five.
            Dim address_total As String = addr1 & Carriage_R & addr2 & Carriage_R & pcode & Carriage_R & state & Carriage_R & country
            Dim clean_address_total As String = address_total.Replace("""", "'")

            Dim postaddress_total As String = postaddr1 & Carriage_R & postaddr2 & Carriage_R & post_pcode & Carriage_R & postal_state & Carriage_R & postal_country
            Dim clean_postaddress_total As String = postaddress_total.Replace("""", "'")
            ' The type labels Home and Postal are written even when both address values are empty.
            final_output = final_output & "Home," & Chr(34) & clean_address_total & Chr(34) & ",Postal," & Chr(34) & clean_postaddress_total & Chr(34) & ","

        Catch ex As Exception
            err("Add Address", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Appends the Birthday, phone and e-mail columns, relying on publish_hidden and
    ''' Report_surname_id set by the calling publish method. A value is filled in only when its
    ''' Owner form box is checked and the value is non-empty. Otherwise the type label is still
    ''' written with an empty value, so the column count never changes.
    ''' </summary>
    Public Sub Add_Family_Details()

        Dim fm_phone As String = ""
        Dim fm_mobile As String = ""
        Dim fm_fax As String = ""
        Dim fm_email As String = ""
        Dim personal_mobile As String = ""
        Dim business_Phone As String = ""
        Dim business_fax As String = ""
        Dim personal_email As String = ""
        Dim business_email As String = ""
        Dim Personal_birthdate As String = ""

        Try

            If CType(Owner, SmartPhone_Main_Menu).Phone.Checked = True Or CType(Owner, SmartPhone_Main_Menu).fm_mobile.Checked = True Or CType(Owner, SmartPhone_Main_Menu).fm_fax.Checked = True Or CType(Owner, SmartPhone_Main_Menu).fm_email.Checked = True Then

                ' Fetched only when one of the four family boxes is checked, so the Family_ fields
                ' then hold this family's values.
                Smartphone_Retrieve_family_contact(publish_hidden, Family_Phone, Family_email, Family_mobile, Family_Fax)

                If CType(Owner, SmartPhone_Main_Menu).Phone.Checked = True Then
                    If Len(Family_Phone) > 0 Then
                        fm_phone = Family_Phone
                    End If
                End If

                If CType(Owner, SmartPhone_Main_Menu).fm_mobile.Checked = True Then
                    If Len(Family_mobile) > 0 Then
                        fm_mobile = Family_mobile
                    End If
                End If
                If CType(Owner, SmartPhone_Main_Menu).fm_fax.Checked = True Then
                    If Len(Family_Fax) > 0 Then
                        fm_fax = Family_Fax
                    End If
                End If
                If CType(Owner, SmartPhone_Main_Menu).fm_email.Checked = True Then
                    If Len(Family_email) > 0 Then
                        fm_email = Family_email
                    End If
                End If
            End If

            Dim Show_personal_details As Integer
            Dim family_condition As Integer

            ' Personal columns exist only in individual rows, so in family mode this method skips
            ' retrieving them.
            If Publish_Mode = 2 Then
                If Notes_Data_loaded = -1 Then
                    ' Notes_Data's personal boxes count only when Notes_Data_loaded is -1.
                    If Notes_Data.Personal_Condition.Checked = True Or Notes_Data.other_surname.Checked = True Or Notes_Data.Middle_Name.Checked = True Or Notes_Data.Gender.Checked = True Or Notes_Data.School_year.Checked = True Then
                        Show_personal_details = -1
                    End If
                End If

                If Show_personal_details = -1 Or CType(Owner, SmartPhone_Main_Menu).birthdate.Checked = True Or CType(Owner, SmartPhone_Main_Menu).Personal_email.Checked = True _
                    Or CType(Owner, SmartPhone_Main_Menu).business_Phone.Checked = True Or CType(Owner, SmartPhone_Main_Menu).business_email.Checked = True Or CType(Owner, SmartPhone_Main_Menu).business_fax.Checked = True Or CType(Owner, SmartPhone_Main_Menu).p_mobile.Checked = True Then

                    Smartphone_Retrieve_Personal_Details(publish_hidden, Publish_person_id, family_condition, D_Title, D_Gender, D_Condition, D_Occupation, D_prefer, Birth_date, Other_surname, Middle_Name, Email, mobile, Buss_Phone, Buss_Email, Buss_fax, School_Yr)

                    If CType(Owner, SmartPhone_Main_Menu).p_mobile.Checked = True Then
                        If Len(mobile) > 0 Then
                            personal_mobile = mobile
                        End If
                    End If

                    If CType(Owner, SmartPhone_Main_Menu).business_Phone.Checked = True Then
                        If Len(Buss_Phone) > 0 Then
                            business_Phone = Buss_Phone
                        End If
                    End If

                    If CType(Owner, SmartPhone_Main_Menu).business_fax.Checked = True Then
                        If Len(Buss_fax) > 0 Then
                            business_fax = Buss_fax
                        End If
                    End If

                    If CType(Owner, SmartPhone_Main_Menu).Personal_email.Checked = True Then
                        If Len(Email) > 0 Then
                            personal_email = Email
                        End If
                    End If

                    If CType(Owner, SmartPhone_Main_Menu).business_email.Checked = True Then
                        If Len(Buss_Email) > 0 Then
                            business_email = Buss_Email
                        End If
                    End If

                    ' The birthday goes through Smartphone_date_format; for example, a stored 14
                    ' March 1985 becomes "1985-03-14". Text that is not a date leaves the column
                    ' empty.
                    If CType(Owner, SmartPhone_Main_Menu).birthdate.Checked = True Then
                        If Len(Birth_date) > 0 Then
                            Dim clean_date As String = Smartphone_date_format(Birth_date)
                            If Len(clean_date) > 0 Then
                                Personal_birthdate = clean_date
                            End If
                        End If
                    End If
                End If
            End If

            ' In mode 1 the string starts with a comma, leaving Birthday empty, followed by three
            ' phone pairs and one e-mail pair.
            If Publish_Mode = 1 Then
                final_output = final_output & ",Home," & fm_phone & ",Family Mobile," & fm_mobile & ",Family Fax," & fm_fax & ",Family Email," & fm_email & ","
            Else
                ' Mode 2 writes Birthday, six phone pairs and three e-mail pairs, in the same
                ' order as the individual header.
                final_output = final_output & Personal_birthdate & ",Home," & fm_phone & ",Family Mobile," & fm_mobile & ",Family Fax," & fm_fax & ",Personal Mobile," & personal_mobile &
                ",Business Phone," & business_Phone & ",Business Fax," & business_fax & ",Family Email," & fm_email & ",Personal Email," & personal_email & ",Business Email," & business_email & ","
            End If

        Catch ex As Exception
            err("Add Family Details", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the individual mode's personal block from the D_ and personal fields already loaded
    ''' by Smartphone_Retrieve_Personal_Details; it reads no data itself. Each non-empty value whose
    ''' Notes_Data box is checked becomes a labelled line and sets Publish_data_check.
    ''' </summary>
    Public Sub Add_Personal_Details(ByRef out As String)

        Try
            '*****************************************************************************************************
            '   WE ARE SHOWING PERSONAL DETAILS IN ONE OF THREE OUT OF ALL COMMUNICATION FIELDS WITH AN INDENT
            '   BIRTHDATE IS INTENDED AS A SEPARATE FIELD
            '******************************************************************************************************

            Dim Show_personal_details As Integer

            If Notes_Data_loaded = -1 Then
                If Notes_Data.Personal_Condition.Checked = True Or Notes_Data.other_surname.Checked = True Or Notes_Data.Middle_Name.Checked = True Or Notes_Data.Gender.Checked = True Or Notes_Data.School_year.Checked = True Then
                    Show_personal_details = -1
                End If
            End If

            ' The outer test uses both the Owner form's boxes and the Notes_Data personal boxes.
            ' The lines themselves are chosen only by Notes_Data boxes and also need
            ' Notes_Data_loaded to be -1.
            If Show_personal_details = -1 Or CType(Owner, SmartPhone_Main_Menu).birthdate.Checked = True Or CType(Owner, SmartPhone_Main_Menu).Personal_email.Checked = True Or CType(Owner, SmartPhone_Main_Menu).business_Phone.Checked = True Or CType(Owner, SmartPhone_Main_Menu).business_email.Checked = True Or CType(Owner, SmartPhone_Main_Menu).business_fax.Checked = True Then
                If Notes_Data_loaded = -1 Then
                    Dim personal_detail_found As Integer
                    If Notes_Data.Personal_Condition.Checked = True Then
                        If Len(D_Condition) > 0 Then
                            Publish_data_check = -1
                            out = out & "Condition- " & Chr(39) & D_Condition & Chr(39) & Carriage_R
                            personal_detail_found = -1
                        End If
                    End If
                    If Notes_Data.title.Checked = True Then
                        If Len(D_Title) > 0 Then
                            Publish_data_check = -1
                            out = out & "Title- " & D_Title & Carriage_R
                        End If
                    End If
                    If Notes_Data.other_surname.Checked = True Then
                        If Len(Other_surname) > 0 Then
                            Publish_data_check = -1
                            out = out & "Other Surname- " & Other_surname & Carriage_R
                            personal_detail_found = -1
                        End If
                    End If
                    If Notes_Data.Middle_Name.Checked = True Then
                        If Len(Middle_Name) > 0 Then
                            Publish_data_check = -1
                            out = out & "Middle Name- " & Middle_Name & Carriage_R
                            personal_detail_found = -1
                        End If
                    End If
                    If Notes_Data.Preffered_Name.Checked = True Then
                        If Len(D_prefer) > 0 Then
                            Publish_data_check = -1
                            ' The preferred name is written bare, without a label.
                            out = out & D_prefer & Carriage_R
                            personal_detail_found = -1
                        End If
                    End If
                    If Notes_Data.Gender.Checked = True Then
                        If Len(D_Gender) > 0 Then
                            Publish_data_check = -1
                            out = out & "Gender- " & D_Gender & Carriage_R
                            personal_detail_found = -1
                        End If
                    End If
                    If Notes_Data.School_year.Checked = True Then
                        If Len(School_Yr) > 0 Then
                            Publish_data_check = -1
                            out = out & "School Year- " & School_Yr & Carriage_R
                            personal_detail_found = -1
                        End If
                    End If
                    If Notes_Data.Occupation.Checked = True Then
                        If Len(D_Occupation) > 0 Then
                            Publish_data_check = -1
                            out = out & "Occ- " & D_Occupation & Carriage_R
                        End If
                    End If
                    ' Title and Occupation lines do not set personal_detail_found, so a block made
                    ' only of them gets no heading. Otherwise the heading is put in front of the
                    ' lines already gathered.
                    If personal_detail_found = -1 Then
                        out = "Personal Details..." & Carriage_R & out
                    End If
                End If

            End If

            ' A non-empty block ends with an extra line break, separating it from the next
            ' section.
            If Len(out) > 0 Then
                out = out & Carriage_R
            End If

        Catch ex As Exception
            err("Add Personal Details", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Family mode's personal block. For each member it retrieves that person's details and, when a
    ''' personal row exists, writes a heading with the given name followed by the checked, non-empty
    ''' values. Members are separated by a blank line: for example, "John Personal Details..." and
    ''' "Gender- Male", then a blank line, then "Mary Personal Details...".
    ''' </summary>
    Public Sub Add_Family_Details(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String)

        Dim row As Integer
        Dim family_condition As Integer

        Try
            If Notes_Data_loaded = -1 Then
                '*****************************************************************************************************
                '   WE ARE ONLY SHOWING PERSONAL DETAILS IN ONE OR MORE OF THREE OUT OF ALL COMMUNICATION FIELDS WITH AN INDENT
                '   WE DECIDE TO INCLUDE OR EXCLUDE EACH DETAIL EXCEPT FOR THEY HAVE THE SAME CONDITION SO WE CAN ONLY
                '   RETIEVE PERSONAL DETAILS IF ONE OF THEM IS SELECTED
                '******************************************************************************************************
                If Notes_Data.title.Checked = True Or Notes_Data.Personal_Condition.Checked = True Or _
                    Notes_Data.birthdate.Checked = True Or Notes_Data.Personal_email.Checked = True Or _
                    Notes_Data.business_Phone.Checked = True Or Notes_Data.business_email.Checked = True Or _
                    Notes_Data.business_fax.Checked = True Or Notes_Data.Gender.Checked = True Then

                    ' The block is built only when one of the boxes in the test above is checked.
                    ' Checking only other_surname, Middle_Name, Preffered_Name, Occupation,
                    ' p_mobile or School_year does not open it.
                    out = ""
                    For row = 0 To UBound(Publish_Individual_ID)

                        Smartphone_Retrieve_Personal_Details(publish_hidden, Publish_Individual_ID(row), family_condition, D_Title, D_Gender, D_Condition, D_Occupation, D_prefer, Birth_date, Other_surname, Middle_Name, Email, mobile, Buss_Phone, Buss_Email, Buss_fax, School_Yr)

                        ' A member with no personal row (found 0) is skipped entirely, heading
                        ' included.
                        If family_condition = -1 Then
                            If Len(out) > 0 Then
                                out = out & Carriage_R
                            End If
                            ' The heading is written before any value is tested, so a member whose
                            ' checked values are all empty still appears with a heading and no
                            ' lines.
                            out = out & Publish_Given_Name(row) & " Personal Details..." & Carriage_R
                            If Notes_Data.Personal_Condition.Checked = True Then
                                If Len(D_Condition) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Condition- " & Chr(39) & D_Condition & Chr(39) & Carriage_R
                                End If
                            End If
                            If Notes_Data.title.Checked = True Then
                                If Len(D_Title) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Title- " & D_Title & Carriage_R
                                End If
                            End If
                            If Notes_Data.other_surname.Checked = True Then
                                If Len(Other_surname) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Other Surname- " & Other_surname & Carriage_R
                                End If
                            End If
                            If Notes_Data.Middle_Name.Checked = True Then
                                If Len(Middle_Name) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Middle Name- " & Middle_Name & Carriage_R
                                End If
                            End If
                            If Notes_Data.Preffered_Name.Checked = True Then
                                If Len(D_prefer) > 0 Then
                                    Publish_data_check = -1
                                    out = out & D_prefer & Carriage_R
                                End If
                            End If
                            If Notes_Data.Gender.Checked = True Then
                                If Len(D_Gender) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Gender- " & D_Gender & Carriage_R
                                End If
                            End If
                            If Notes_Data.Occupation.Checked = True Then
                                If Len(D_Occupation) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Occ- " & D_Occupation & Carriage_R
                                End If
                            End If
                            If Notes_Data.birthdate.Checked = True Then
                                If Len(Birth_date) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Birth Date- " & Birth_date & Carriage_R
                                End If
                            End If
                            If Notes_Data.Personal_email.Checked = True Then
                                If Len(Email) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Email- " & Email & Carriage_R
                                End If
                            End If
                            If Notes_Data.p_mobile.Checked = True Then
                                If Len(mobile) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Mobile- " & mobile & Carriage_R
                                End If
                            End If
                            If Notes_Data.business_Phone.Checked = True Then
                                If Len(Buss_Phone) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Bus. Phone- " & Buss_Phone & Carriage_R
                                End If
                            End If
                            If Notes_Data.business_fax.Checked = True Then
                                If Len(Buss_fax) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Bus. Fax- " & Buss_fax & Carriage_R
                                End If
                            End If
                            If Notes_Data.business_email.Checked = True Then
                                If Len(Buss_Email) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "Bus. Email- " & Buss_Email & Carriage_R
                                End If
                            End If
                            If Notes_Data.School_year.Checked = True Then
                                If Len(School_Yr) > 0 Then
                                    Publish_data_check = -1
                                    out = out & "School Year- " & School_Yr & Carriage_R
                                End If
                            End If
                        End If

                    Next
                End If
            End If

            If Len(out) > 0 Then
                out = out & Carriage_R
            End If

        Catch ex As Exception
            err("Add Family Details", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Lists the members whose position is above 2, after a heading, with names separated by
    ''' commas. For example, positions 1,2,3,4 with names John,Mary,Tom,Ann give "Tom,Ann". CDbl
    ''' throws on a non-numeric position; the Catch then reports it, and childrens_names stays empty
    ''' because it was cleared first.
    ''' </summary>
    Public Sub Retrieve_Childrens_Names(Publish_Given_Name() As String, Publish_People_Position() As String, ByRef childrens_names As String)


        Try

            childrens_names = ""
            Dim children_names_only As String = ""

            For row As Integer = 0 To UBound(Publish_People_Position)
                If CDbl(Publish_People_Position(row)) > 2 Then
                    children_names_only = children_names_only & Publish_Given_Name(row) & ","
                End If
            Next

            If Len(children_names_only) > 0 Then
                ' Dropping the last character removes the trailing comma left by the loop.
                children_names_only = Left1(children_names_only, Len(children_names_only) - 1)
                childrens_names = "Children within Family..." & Carriage_R & children_names_only & Carriage_R_D
            End If

        Catch ex As Exception
            err("Add Childrens Names", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the family's general notebook file into the Note_book control as RTF and keeps its
    ''' trimmed plain text. The file name is Nbpath, "G" and Report_surname_id plus ".fll", so id 42
    ''' gives G42.fll. If the file's first byte is not "{", the character RTF starts with,
    ''' FileEncodeAndDecode first writes a copy whose name ends in x (G42.flx), and that copy is
    ''' loaded instead.
    ''' </summary>
    Public Sub Add_General_Notes(ByRef Out_detail As String)

        Try
            If Notes_Data.notebook_general.Checked = True Then
                Note_book.Text = ""
                Dim Note_file As String = Nbpath & "G" & Report_surname_id & ".fll"
                If System.IO.File.Exists(Note_file) Then
                    FileOpen(1, Note_file, OpenMode.Binary, OpenAccess.Read)
                    Dim ch1 As String
                    ' An empty file skips the first-byte test and is loaded as it is.
                    If LOF(1) > 0 Then
                        FileGet(1, ch, 1)
                        ch1 = Chr(ch)
                        FileClose(1)
                        If ch1 <> "{" Then
                            FileEncodeAndDecode(Note_file, Left1(Note_file, Len(Note_file) - 1) & "x", 0, 1)
                            Note_file = Left1(Note_file, Len(Note_file) - 1) & "x"
                        End If
                    End If
                    Note_book.Load(Note_file, TXTextControl.StreamType.RichTextFormat)

                    Dim Note_content As String
                    Note_content = Trim(Note_book.Text)

                    ' Only text that is non-empty after Trim produces the section and counts as
                    ' data.
                    If Len(Note_content) > 0 Then
                        Publish_data_check = -1
                        Out_detail = "General Notes... " & Carriage_R & Note_content & Carriage_R
                    End If
                End If
            End If

        Catch ex As Exception
            err("Add General Notes ", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same reading steps as Add_General_Notes, for the file with prefix "V" and the
    ''' heading Visitation Notes. This section is also gated by the notebook_general box.
    ''' </summary>
    Public Sub Add_Visitation_Notes(ByRef Out_detail As String)

        Try
            If Notes_Data.notebook_general.Checked = True Then
                Note_book.Text = ""
                Dim Note_file As String = Nbpath & "V" & Report_surname_id & ".fll"
                If System.IO.File.Exists(Note_file) Then
                    FileOpen(1, Note_file, OpenMode.Binary, OpenAccess.Read)
                    Dim ch1 As String
                    If LOF(1) > 0 Then
                        FileGet(1, ch, 1)
                        ch1 = Chr(ch)
                        FileClose(1)
                        If ch1 <> "{" Then
                            FileEncodeAndDecode(Note_file, Left1(Note_file, Len(Note_file) - 1) & "x", 0, 1)
                            Note_file = Left1(Note_file, Len(Note_file) - 1) & "x"
                        End If
                    End If
                    Note_book.Load(Note_file, TXTextControl.StreamType.RichTextFormat)

                    Dim Note_content As String
                    Note_content = Trim(Note_book.Text)

                    If Len(Note_content) > 0 Then
                        Publish_data_check = -1
                        Out_detail = "Visitation Notes... " & Carriage_R & Note_content & Carriage_R
                    End If
                End If
            End If

        Catch ex As Exception
            err("Add Visitation Notes", ex, "", 0)
        End Try

    End Sub

    ''' <summary>
    ''' Reads each member's notebook file with the same RTF check as Add_General_Notes. Text that is
    ''' non-empty after Trim goes into Personal_Notes at that member's index. It is headed with the
    ''' given name in mode 1, or with "Personal Notes" in mode 2.
    ''' </summary>
    Public Sub Add_Personal_Notes(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef Personal_Notes() As String, mode As Integer)

        Try
            If Notes_Data.Notebook_Personal.Checked = True Then
                Note_book.Text = ""
                Dim row As Integer
                Dim Note_file As String
                Dim Note_content As String
                Dim ch1 As String
                Dim out As String
                For row = 0 To UBound(Publish_Individual_ID)
                    ' The file is named by the numeric ID alone, with no prefix. Val ignores
                    ' anything after the digits, so an ID of "15" gives 15.fll.
                    Note_file = Nbpath & Val(Publish_Individual_ID(row)) & ".fll"
                    If System.IO.File.Exists(Note_file) Then
                        FileOpen(1, Note_file, OpenMode.Binary, OpenAccess.Read)
                        If LOF(1) > 0 Then
                            FileGet(1, ch, 1)
                            ch1 = Chr(ch)
                            FileClose(1)
                            If ch1 <> "{" Then
                                FileEncodeAndDecode(Note_file, Left1(Note_file, Len(Note_file) - 1) & "x", 0, 1)
                                Note_file = Left1(Note_file, Len(Note_file) - 1) & "x"
                            End If
                        End If
                        Note_book.Load(Note_file, TXTextControl.StreamType.RichTextFormat)
                        Note_content = Trim(Note_book.Text)
                        If Len(Note_content) > 0 Then
                            Publish_data_check = -1
                            ' Mode 1 needs the given name in the heading because several members'
                            ' notes end up in one row.
                            If mode = 1 Then
                                out = Publish_Given_Name(row) & " Notes... " & Carriage_R & Note_content & Carriage_R
                            Else
                                out = "Personal Notes... " & Carriage_R & Note_content & Carriage_R
                            End If
                            Personal_Notes(row) = out
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            err("Add Personal Notes", ex, "", 0)
        End Try

    End Sub

    ''' <summary>A retriever of one person's data for the notes (Family_Data_Reports' Retrieve_ subs).</summary>
    Private Delegate Sub Retrieve_Person_Data(ByVal p_id As Integer, ByRef dat As String)

    ''' <summary>
    ''' One notes section over the members: in mode 1 each found value is headed with the member's
    ''' given name, in mode 2 it stands alone. A section that finds nothing stays empty.
    ''' </summary>
    Private Sub Add_Person_Section(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String, mode As Integer, heading As String, Retrieve As Retrieve_Person_Data)
        Dim dat As String = ""
        out = ""
        ' Val turns each ID string into the Integer the retriever takes; a non-numeric ID becomes
        ' 0.
        For row As Integer = 0 To UBound(Publish_Individual_ID)
            Retrieve(Val(Publish_Individual_ID(row)), dat)
            If Len(dat) > 0 Then
                Publish_data_check = -1
                If mode = 1 Then out = out & Publish_Given_Name(row) & "- " & dat & Carriage_R Else out = out & dat & Carriage_R
            End If
        Next
        ' For example, with members John and Mary where only Mary has the value "Active", mode 1
        ' gives "Status...", "Mary- Active" and a blank line. Mode 2 gives the same without "Mary-
        ' ".
        If Len(out) > 0 Then out = heading & "..." & Carriage_R & out & Carriage_R
    End Sub

    Public Sub Add_Status_Details(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String, mode As Integer)
        ' When its Notes_Data box is unchecked, each of these section helpers leaves out
        ' unchanged; both publish methods pass in an empty string.
        If Notes_Data.Status.Checked = True Then Add_Person_Section(Publish_Individual_ID, Publish_Given_Name, out, mode, "Status", AddressOf Retrieve_Status)
    End Sub

    Public Sub Add_In_Group_Details(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String, mode As Integer)
        If Notes_Data.in_group.Checked = True Then Add_Person_Section(Publish_Individual_ID, Publish_Given_Name, out, mode, "Groups", AddressOf Retrieve_in_group)
    End Sub

    Public Sub Add_Ministry_Details(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String, mode As Integer)
        If Notes_Data.ministry.Checked = True Then Add_Person_Section(Publish_Individual_ID, Publish_Given_Name, out, mode, "Ministry", AddressOf Retrieve_ministry_active)
    End Sub

    Public Sub Add_Medical_Details(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String, mode As Integer)
        If Notes_Data.medical.Checked = True Then Add_Person_Section(Publish_Individual_ID, Publish_Given_Name, out, mode, "Medical", AddressOf Retrieve_medical)
    End Sub

    Public Sub Add_Relationship_Details(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String, mode As Integer)
        If Notes_Data.Relationship.Checked = True Then Add_Person_Section(Publish_Individual_ID, Publish_Given_Name, out, mode, "Relationships", AddressOf Retrieve_Relationship)
    End Sub

    Public Sub Add_Sms_Details(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String, mode As Integer)
        If Notes_Data.sms_list.Checked = True Then Add_Person_Section(Publish_Individual_ID, Publish_Given_Name, out, mode, "SMS Lists", AddressOf Retrieve_Sms_list)
    End Sub

    Public Sub Add_Email_Details(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String, mode As Integer)
        If Notes_Data.email_list.Checked = True Then Add_Person_Section(Publish_Individual_ID, Publish_Given_Name, out, mode, "Email Lists", AddressOf Retrieve_Email_list)
    End Sub

    ''' <summary>The individual dates of the kinds checked in Notes_Data, e.g. "Baptism- 12/05/1990".</summary>
    Public Sub Add_Individual_Date_Details(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String, mode As Integer)
        If Notes_Data.in_date.CheckedItems.Count > 0 Then Add_Person_Section(Publish_Individual_ID, Publish_Given_Name, out, mode, "Dates", AddressOf Retrieve_Individual_Dates)
    End Sub

    ''' <summary>
    ''' Keeps each of the person's date rows whose in_date_id equals Value1 of a checked in_date
    ''' item. Each match adds the description, a space and the date through Date_Short_Time,
    ''' followed by a comma.
    ''' </summary>
    Private Sub Retrieve_Individual_Dates(ByVal p_id As Integer, ByRef dat As String)
        dat = ""
        For Each row As DataRow In Family_Table_Data("N", "person_id=" & p_id)
            For Each item As Object In Notes_Data.in_date.CheckedItems
                If CType(item, Common_ListItem.ItemData).Value1 = Val(Mrow(row, "in_date_id")) Then
                    dat = dat & Mrow(row, "Date_Description") & " " & Date_Short_Time(Mrow(row, "in_date")) & ","
                End If
            Next
        Next
        ' Drops the trailing comma, so the dates read "first,second" with nothing after the last
        ' one.
        If Len(dat) > 0 Then dat = Left1(dat, Len(dat) - 1)
    End Sub

    ''' <summary>The flexi fields checked in Notes_Data, named as the list names them.</summary>
    Public Sub Add_Flexi_Details(Publish_Individual_ID() As String, Publish_Given_Name() As String, ByRef out As String, mode As Integer)
        If Notes_Data.flexi.CheckedItems.Count > 0 Then Add_Person_Section(Publish_Individual_ID, Publish_Given_Name, out, mode, "Other Details", AddressOf Retrieve_Flexi)
    End Sub

    ''' <summary>
    ''' Matches rows to checked flexi items by comparing flexi_id with Value1 and skips empty
    ''' values. The label comes from the checked item's Description, not from the row.
    ''' </summary>
    Private Sub Retrieve_Flexi(ByVal p_id As Integer, ByRef dat As String)
        dat = ""
        For Each row As DataRow In Family_Table_Data("O", "person_id=" & p_id)
            For Each item As Object In Notes_Data.flexi.CheckedItems
                ' AndAlso makes the emptiness test apply per row, so a matched kind with no text
                ' adds nothing.
                If CType(item, Common_ListItem.ItemData).Value1 = Val(Mrow(row, "flexi_id")) AndAlso Len(Mrow(row, "flexi")) > 0 Then
                    dat = dat & CType(item, Common_ListItem.ItemData).Description & " " & Mrow(row, "flexi") & ","
                End If
            Next
        Next
        If Len(dat) > 0 Then dat = Left1(dat, Len(dat) - 1)
    End Sub

    ''' <summary>A family section: heading and lines, or empty when there are none.</summary>
    Private Sub Family_Section(ByRef out As String, heading As String, lines As String)
        ' Clears out first, so a family section with no lines stays empty. Publish_data_check is
        ' set only when lines exist.
        out = ""
        If Len(lines) > 0 Then
            Publish_data_check = -1
            out = heading & "..." & Carriage_R & lines & Carriage_R
        End If
    End Sub

    Public Sub Add_Family_Group_Details(ByRef out As String)
        Dim dat As String = ""
        If Notes_Data.family_group.Checked = True Then Retrieve_Family_Group(dat)
        Family_Section(out, "Family Groups", dat)
    End Sub

    Public Sub Add_File_Memo_Details(ByRef out As String)
        Dim dat As String = ""
        If Notes_Data.opt_family_Memo.Checked = True Then Retrieve_Family_Memo(dat)
        ' The memo is trimmed before the emptiness test, so whitespace alone produces no section.
        Family_Section(out, "File Memo", Trim(dat))
    End Sub

    Public Sub Add_Family_Contact_Details(ByRef out As String)
        Dim dat As String = ""
        If Notes_Data.Other_contact.Checked = True Then
            ' Lists each row's phone value on its own line, skipping empty ones, with no label.
            For Each row As DataRow In Family_Table_Data("S", "surname_id=" & Report_surname_id)
                If Len(Mrow(row, "phone")) > 0 Then dat = dat & Mrow(row, "phone") & Carriage_R
            Next
        End If
        Family_Section(out, "Other Contacts", dat)
    End Sub

    Public Sub Add_Family_Events_Details(ByRef out As String)
        Dim dat As String = ""
        If Notes_Data.family_events.Checked = True Then
            ' Lists every event row for the family, date first, with no filter by kind.
            For Each row As DataRow In Family_Table_Data("T", "surname_id=" & Report_surname_id)
                dat = dat & Date_Short_Time(Mrow(row, "event_date")) & " " & Mrow(row, "event") & Carriage_R
            Next
        End If
        Family_Section(out, "Family Events", dat)
    End Sub

    ''' <summary>The family dates of the kinds checked in Notes_Data (matched by their description).</summary>
    Public Sub Add_Family_Date_Details(ByRef out As String)
        Dim dat As String = ""
        If Notes_Data.fm_date.CheckedItems.Count > 0 Then ' setup_data_options loads the family dates (U) only then
            For Each row As DataRow In Family_Table_Data("U", "surname_id=" & Report_surname_id)
                For Each item As Object In Notes_Data.fm_date.CheckedItems
                    ' Kinds are matched by description, case-insensitively, rather than by an ID.
                    If UCase(CType(item, Common_ListItem.ItemData).Description) = UCase(Mrow(row, "Date_Description")) Then
                        dat = dat & Mrow(row, "Date_Description") & "- " & Date_Short_Time(Mrow(row, "Family_date")) & Carriage_R
                    End If
                Next
            Next
        End If
        Family_Section(out, "Family Dates", dat)
    End Sub

    ''' <summary>The visits, newest first; only the last one when Notes_Data's visit_last is checked,
    ''' with its pre-visit notes (Pre) and its comments (post_notes) where those are checked.</summary>
    Public Sub Add_Family_Visitation_Details(ByRef out As String)
        Dim dat As String = ""
        If Notes_Data.visitation.Checked = True Then
            ' DataTable.Select with the sort "Date1 DESC" returns the family's visits newest
            ' first, which lets the visit_last test below stop after the newest visit.
            For Each row As DataRow In DtsetMV0.Tables("V").Select("surname_id=" & Report_surname_id, "Date1 DESC")
                dat = dat & Date_Short_Time(Mrow(row, "Date1")) & " " & Mrow(row, "visitor") & Carriage_R
                If Notes_Data.Pre.Checked = True AndAlso Len(Mrow(row, "Pre_comments")) > 0 Then dat = dat & Mrow(row, "Pre_comments") & Carriage_R
                If Notes_Data.post_notes.Checked = True AndAlso Len(Mrow(row, "Comments")) > 0 Then dat = dat & Mrow(row, "Comments") & Carriage_R
                ' Stopping after the first row keeps only the latest visit together with its
                ' checked notes.
                If Notes_Data.visit_last.Checked = True Then Exit For
            Next
        End If
        Family_Section(out, "Visitation", dat)
    End Sub

    ''' <summary>The additional comments typed in Notes_Data, with a blank line after them.</summary>
    Public Sub Get_Comments(ByRef Comment As String)
        Comment = ""
        ' Nothing is added unless Notes_Data has been loaded. The comment is trimmed, and blank
        ' text counts as none.
        If Notes_Data_loaded = -1 AndAlso Len(Trim(Notes_Data.Additional_Comments.Text)) > 0 Then
            Comment = Trim(Notes_Data.Additional_Comments.Text) & Carriage_R_D
        End If
    End Sub

    ''' <summary>The family's condition, file creation and last edit as Notes_Data asks for them.</summary>
    Public Sub Retrieve_Extra_Family_Data(ByRef Family_Details As String)
        Family_Details = ""
        ' Without Notes_Data loaded, no family details are published at all.
        If Notes_Data_loaded <> -1 Then Exit Sub
        Dim cond As String = ""
        For Each row As DataRow In Family_Table_Data("A", "surname_id=" & Report_surname_id)
            If Notes_Data.Family_Condition.Checked = True Then
                ' The numeric Condition becomes its label: 0 Active, 1 Privacy Request, 2
                ' Prospect, 3 Archive.
                Select Case Val(Mrow(row, "Condition"))
                    Case 0 : cond = "Active"
                    Case 1 : cond = "Privacy Request"
                    Case 2 : cond = "Prospect"
                    Case 3 : cond = "Archive"
                End Select
                Family_Details = Family_Details & "Family Condition- " & cond & Carriage_R
            End If
            If Notes_Data.f_Created.Checked = True AndAlso Len(Mrow(row, "Created")) > 0 Then Family_Details = Family_Details & "File Created- " & Date_Short_Time(Mrow(row, "Created")) & Carriage_R
            If Notes_Data.F_edited.Checked = True AndAlso Len(Mrow(row, "Last_Edit")) > 0 Then Family_Details = Family_Details & "Last Edited- " & Date_Short_Time(Mrow(row, "Last_Edit")) & Carriage_R
        Next
        ' Publish_data_check is set and a closing line break added only when at least one line was
        ' written.
        If Len(Family_Details) > 0 Then
            Publish_data_check = -1
            Family_Details = Family_Details & Carriage_R
        End If
    End Sub

    ''' <summary>True when a value may be published: its row flag is not hidden, or hidden data is published.</summary>
    Private Function Publish_Shown(hidden As Integer, flag As Object) As Boolean
        ' With publish_hidden_data checked, hidden is -1 and every value is published. With it
        ' unchecked, hidden is 0, and a value is published only when Val reads its flag as 0, so a
        ' flag of 1 hides it.
        Return hidden = -1 OrElse Val(MNS(flag)) = 0
    End Function

    ''' <summary>
    ''' The person's own details from the people (B), personal (C) and occupation (G) tables.
    ''' found comes back -1 when the person has a personal row, 0 otherwise (all values then empty).
    ''' </summary>
    Public Sub Smartphone_Retrieve_Personal_Details(hidden As Integer, p_id As String, ByRef found As Integer, ByRef title As String, ByRef gender As String,
                                                    ByRef condition As String, ByRef occupation As String, ByRef prefer As String, ByRef birth As String,
                                                    ByRef other_surname As String, ByRef middle As String, ByRef email As String, ByRef mobile As String,
                                                    ByRef buss_phone As String, ByRef buss_email As String, ByRef buss_fax As String, ByRef school As String)
        ' All outputs are emptied first, so values from the previously retrieved person never
        ' carry over. A person without rows gets empty strings and found 0.
        found = 0 : title = "" : gender = "" : condition = "" : occupation = "" : prefer = "" : birth = "" : other_surname = ""
        middle = "" : email = "" : mobile = "" : buss_phone = "" : buss_email = "" : buss_fax = "" : school = ""
        Dim id As Integer = Val(p_id)
        ' Within a row, the first flag set, in the order Active, Privacy, Prospect, Archive,
        ' Contact, Decease, decides the condition. When several rows match, the last row's values
        ' stand.
        For Each row As DataRow In Family_Table_Data("B", "person_id=" & id)
            If Publish_Shown(hidden, row("Preferred_Name_hidden")) Then prefer = MNS(row("preferred_name"))
            If Val(MNS(row("Active"))) = 1 Then
                condition = "Active"
            ElseIf Val(MNS(row("Privacy"))) = 1 Then
                condition = "Privacy Request"
            ElseIf Val(MNS(row("Prospect"))) = 1 Then
                condition = "Prospect"
            ElseIf Val(MNS(row("Archive"))) = 1 Then
                condition = "Archive"
            ElseIf Val(MNS(row("Contact"))) = 1 Then
                condition = "Contact"
            ElseIf Val(MNS(row("Decease"))) = 1 Then
                condition = "Deceased"
            End If
        Next
        For Each row As DataRow In Family_Table_Data("G", "person_id=" & id)
            If Publish_Shown(hidden, row("Bussiness_hidden")) Then occupation = MNS(row("occupation"))
        Next
        For Each row As DataRow In Family_Table_Data("C", "person_id=" & id)
            ' found becomes -1 only when this third query returns a row, so a person with rows
            ' only in the other two queries reports 0.
            found = -1
            If Publish_Shown(hidden, row("Title_hidden")) Then title = MNS(row("Title"))
            ' Gender 1 gives Male and 2 gives Female; any other value leaves gender empty.
            If Val(MNS(row("Gender"))) = 1 Then gender = "Male"
            If Val(MNS(row("Gender"))) = 2 Then gender = "Female"
            ' The birth date is stored as text from Date_Short_Time, which Smartphone_date_format
            ' later parses again with IsDate.
            If Publish_Shown(hidden, row("birthdate_hidden")) AndAlso Len(MNS(row("Birthdate"))) > 0 Then birth = Date_Short_Time(MNS(row("Birthdate")))
            If Publish_Shown(hidden, row("surname_hidden")) Then other_surname = MNS(row("other_surname"))
            If Publish_Shown(hidden, row("middle_hidden")) Then middle = MNS(row("middle_name"))
            If Publish_Shown(hidden, row("Email_hidden")) Then email = MNS(row("Personal_Email"))
            If Publish_Shown(hidden, row("Mobile_hidden")) Then mobile = MNS(row("Mobile_Phone"))
            If Publish_Shown(hidden, row("Bussiness_phone_hidden")) Then buss_phone = MNS(row("Business_Phone"))
            If Publish_Shown(hidden, row("Bussiness_email_hidden")) Then buss_email = MNS(row("Business_Email"))
            If Publish_Shown(hidden, row("Bussiness_fax_hidden")) Then buss_fax = MNS(row("business_fax"))
            ' The school year is kept only when Val reads it as non-zero, so 0 or text without a
            ' leading number gives an empty value.
            If Val(MNS(row("School_Year"))) <> 0 Then school = MNS(row("School_Year"))
        Next
    End Sub

    ''' <summary>The family's phone, e-mail, mobile and fax (address table D), hidden ones left empty.</summary>
    Public Sub Smartphone_Retrieve_family_contact(hidden As Integer, ByRef phone As String, ByRef email As String, ByRef mobile As String, ByRef fax As String)
        ' Outputs are cleared first; when several rows match, the last one's values stand.
        phone = "" : email = "" : mobile = "" : fax = ""
        For Each row As DataRow In Family_Table_Data("D", "surname_id=" & Report_surname_id)
            If Publish_Shown(hidden, row("phone_hidden")) Then phone = MNS(row("phone"))
            If Publish_Shown(hidden, row("Family_email_hidden")) Then email = MNS(row("Family_email"))
            If Publish_Shown(hidden, row("family_mobile_hidden")) Then mobile = MNS(row("family_Mobile"))
            If Publish_Shown(hidden, row("family_fax_hidden")) Then fax = MNS(row("family_fax"))
        Next
    End Sub

    ''' <summary>
    ''' The family's residential and postal addresses (address table D, suburbs from E: Type 1
    ''' residential, Type 2 postal). A hidden address comes back empty.
    ''' </summary>
    Public Sub Smartphone_All_Address_Details(hidden As Integer, ByRef res1 As String, ByRef res2 As String, ByRef res_suburb As String, ByRef res_postcode As String,
                                              ByRef res_state As String, ByRef res_country As String, ByRef res_map As String, ByRef res_ref As String,
                                              ByRef post1 As String, ByRef post2 As String, ByRef post_suburb As String, ByRef post_postcode As String,
                                              ByRef post_state As String, ByRef post_country As String)
        ' All parts are cleared first. Each address is filled only when its own hidden flag
        ' allows, independently of the other address.
        res1 = "" : res2 = "" : res_suburb = "" : res_postcode = "" : res_state = "" : res_country = "" : res_map = "" : res_ref = ""
        post1 = "" : post2 = "" : post_suburb = "" : post_postcode = "" : post_state = "" : post_country = ""
        For Each row As DataRow In Family_Table_Data("D", "surname_id=" & Report_surname_id)
            If Publish_Shown(hidden, row("Res_hidden")) Then
                res1 = Trim(MNS(row("res_street"))) : res2 = Trim(MNS(row("res_street2"))) : res_state = Trim(MNS(row("res_state")))
                res_country = Trim(MNS(row("res_country"))) : res_map = Trim(MNS(row("res_map"))) : res_ref = Trim(MNS(row("res_ref")))
                ' Suburb and postcode come from a separate query filtered by Type, 1 here and 2
                ' for postal below. When several rows match, the last one wins.
                For Each sub_row As DataRow In Family_Table_Data("E", "surname_id=" & Report_surname_id & " AND Type = 1")
                    res_suburb = Trim(MNS(sub_row("suburb"))) : res_postcode = Trim(MNS(sub_row("postcode_var")))
                Next
            End If
            If Publish_Shown(hidden, row("post_hidden")) Then
                post1 = Trim(MNS(row("post_street"))) : post2 = Trim(MNS(row("post_street2"))) : post_state = Trim(MNS(row("post_state")))
                post_country = Trim(MNS(row("post_country")))
                For Each sub_row As DataRow In Family_Table_Data("E", "surname_id=" & Report_surname_id & " AND Type = 2")
                    post_suburb = Trim(MNS(sub_row("suburb"))) : post_postcode = Trim(MNS(sub_row("postcode_var")))
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' A birthday as Google Contacts reads it: yyyy-MM-dd, or --MM-dd where the year is unknown
    ''' (stored as 1800). Text that is not a date gives an empty string.
    ''' </summary>
    Public Function Smartphone_date_format(Birth_date As String) As String
        ' IsDate and CDate follow the current culture, so "14/03/1985" under a day-first culture
        ' gives "1985-03-14".
        If IsDate(Birth_date) = False Then Return ""
        Dim d As Date = CDate(Birth_date)
        ' For example, 14 March 1800 gives "--03-14".
        If d.Year = 1800 Then Return d.ToString("--MM-dd")
        Return d.ToString("yyyy-MM-dd")
    End Function

End Class
