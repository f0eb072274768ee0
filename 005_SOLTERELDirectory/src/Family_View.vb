' Shows one family record from Family_Details.dat at a time: its surname, phone, home and postal
' addresses, contact lines, and one list entry per adult and per child, read from
' Personal_Details.dat. The current record number is held in current_file_position, and every
' navigation or search result goes through load_family. load_family fills personal_id and
' position_id, which Check_Portrait_Records then uses to list family and personal portrait files.
' When no portrait file exists, the picture box falls back to one of nine built-in silhouettes,
' and the up and down buttons cycle through them instead of the portrait list.
Imports System.IO

Public Class Family_View
    Dim current_record As Integer
    ''' <summary>
    ''' Family surname id from the loaded record; it forms the family portrait file names A, B and C
    ''' followed by this id and ".jpg".
    ''' </summary>
    Dim surn_id As Integer
    ''' <summary>
    ''' -1 while a silhouette is shown, so the up and down buttons cycle silhouettes; 0 while real
    ''' portraits are listed, so they move the list selection.
    ''' </summary>
    Dim Blank_photo_active As Integer
    ''' <summary>
    ''' Person ids of family members; an id above 0 marks a used slot and also names that person's
    ''' portrait file (id &amp; ".jpg").
    ''' </summary>
    Dim personal_id() As Integer
    ''' <summary>
    ''' Record numbers in Personal_Details.dat, paired slot for slot with personal_id.
    ''' </summary>
    Dim position_id() As Integer
    Dim current_file_position As Integer
    ''' <summary>
    ''' Full path of the portrait now shown, or empty in silhouette mode; Family_Portrait_Click uses
    ''' it to open the full-size view.
    ''' </summary>
    Dim current_portrait_loaded As String

    ''' <summary>
    ''' Saves the window size, shows Main_Menu again and disposes this form, so closing returns the
    ''' user to the main menu.
    ''' </summary>
    Private Sub Family_View_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Call Get_Window_Size(Me)
        Main_Menu.Show()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Reloads every control from the record at current_file_position. On a missing data file or an
    ''' out-of-range position it shows a message and returns before touching the portraits, so the
    ''' previous family's details and portraits stay on screen.
    ''' </summary>
    Private Sub load_family(ByRef current_file_position As Integer)

        Dim Text_line As String
        Dim Records As Integer
        Dim surname As String
        Dim c As Integer
        Dim position As Integer
        Dim genericrecord As String

        Try
            Text_line = ""
            Dim Address_line As String = ""
            Dim Home_line As String = ""
            Dim E_mail As String = ""

            ' Both member lists are cleared before the range check, so a refused move still leaves
            ' them empty.
            Adult_list.Items.Clear()
            Child_list.Items.Clear()
            genericrecord = Data_path & "Family_Details.dat"

            If Not File.Exists(genericrecord) Then
                MsgBox("Currently no data exists within this Directory Program." & Carriage_R_D &
                       "An import file can be obtained from the church office." & Carriage_R_D &
                       "The Pastoral Care Directory program is free to distribute to everyone within the church that has purchased Pastoral Care",
                       vbInformation, Pc)
                Exit Sub
            Else
                ' Opens with a record length of Len(Fm_Details) + 420, and the record count is
                ' derived from the same length. For example, a file exactly three record lengths
                ' long gives Records = 3.
                FileOpen(1, genericrecord, OpenMode.Random, OpenAccess.Read, , Len(Fm_Details) + 420)
                Records = CInt(LOF(1) / (Len(Fm_Details) + 420))
            End If

            ' current_file_position is passed ByRef, so clamping it here also moves the form's own
            ' position. Record numbers start at 1. A position above Records is refused and set
            ' to Records, so a following Previous loads Records - 1.
            If current_file_position < 1 Then
                MsgBox("Unable to move this family file as no further records exist", vbInformation, Pc)
                FileClose(1)
                current_file_position = 1
                Exit Sub
            ElseIf current_file_position > Records Then
                MsgBox("Unable to move this family file as no further records exist", vbInformation, Pc)
                FileClose(1)
                current_file_position = Records
                Exit Sub
            End If

            'Family File..................
            ReDim personal_id(50)
            ReDim position_id(50)
            FileGet(1, Fm_Details, current_file_position)
            surn_id = Fm_Details.F_Surname_id
            surname = Trim(Fm_Details.F_Surname)
            Text = "Family View (" & surname & ")"

            personal_id = Fm_Details.P_Person_id
            position_id = Fm_Details.P_Position

            Me.Surname.Text = CType(surname, String)
            Hm_Phone.Text = CType(ChkD(Fm_Details.F_Phone), String)

            ' Each address part is added only when ChkD gives a non-empty value, so a blank field
            ' leaves no empty line.
            If Len(ChkD(Fm_Details.F_Address1)) > 0 Then Address_line = Address_line & ChkD(Fm_Details.F_Address1) & Carriage_R
            If Len(ChkD(Fm_Details.F_Address2)) > 0 Then Address_line = Address_line & ChkD(Fm_Details.F_Address2) & Carriage_R

            ' format_address 0 puts suburb and postcode on one line and state and country on the
            ' next. Any other value puts suburb, then state and postcode, then country on separate
            ' lines.
            If format_address = 0 Then
                'Standard Format format_address =0
                If Len(ChkD(Fm_Details.F_suburb)) > 0 Then Address_line = Address_line & ChkD(Fm_Details.F_suburb) & " " & ChkD(Fm_Details.F_postcode) & Carriage_R
                If Len(ChkD(Fm_Details.F_state)) > 0 Or Len(ChkD(Fm_Details.F_country)) Then Address_line = Address_line & ChkD(Fm_Details.F_state) & " " & ChkD(Fm_Details.F_country) & Carriage_R
            Else
                'US Format format_address = 1
                If Len(ChkD(Fm_Details.F_suburb)) > 0 Then Address_line = Address_line & ChkD(Fm_Details.F_suburb) & Carriage_R
                ' State and postcode share a line only when both are present; for example, state S
                ' and postcode P give "S    P". If only one is present, it gets its own line.
                If Len(ChkD(Fm_Details.F_state)) > 0 And Len(ChkD(Fm_Details.F_postcode)) > 0 Then
                    'State and postcode are on the same line
                    Address_line = Address_line & ChkD(Fm_Details.F_state) & "    " & ChkD(Fm_Details.F_postcode) & Carriage_R
                Else
                    If Len(ChkD(Fm_Details.F_state)) > 0 Then Address_line = Address_line & ChkD(Fm_Details.F_state) & Carriage_R
                    If Len(ChkD(Fm_Details.F_postcode)) > 0 Then Address_line = Address_line & ChkD(Fm_Details.F_postcode) & Carriage_R
                End If

                If Len(ChkD(Fm_Details.F_country)) <> 0 Then Address_line = Address_line & ChkD(Fm_Details.F_country) & Carriage_R

            End If

            ' The map reference is added only when both the map and ref fields are non-empty.
            If Len(Trim(Fm_Details.F_map)) > 0 And Len(ChkD(Fm_Details.F_ref)) > 0 Then Address_line = Address_line & "Map: " & ChkD(Fm_Details.F_map) & " Ref:" & ChkD(Fm_Details.F_ref) & Carriage_R

            ' The heading is added only if some home address line exists. The trailing line break
            ' leaves a gap before the postal block.
            If Len(Address_line) > 0 Then Address_line = "Home Address-" & Carriage_R_D & Address_line & Carriage_R

            If Len(ChkD(Fm_Details.P_Address1)) > 0 Then Home_line = Home_line & ChkD(Fm_Details.P_Address1) & Carriage_R
            If Len(ChkD(Fm_Details.P_Address2)) > 0 Then Home_line = Home_line & ChkD(Fm_Details.P_Address2) & Carriage_R

            If format_address = 0 Then
                'Standard Format format_address =0
                If Len(ChkD(Fm_Details.P_suburb)) > 0 Then Home_line = Home_line & ChkD(Fm_Details.P_suburb) & " " & ChkD(Fm_Details.P_postcode) & Carriage_R
                If Len(ChkD(Fm_Details.P_state)) > 0 Or Len(ChkD(Fm_Details.P_country)) Then Home_line = Home_line & ChkD(Fm_Details.P_state) & " " & ChkD(Fm_Details.P_country) & Carriage_R
            Else
                'US Format format_address = 1
                If Len(ChkD(Fm_Details.P_suburb)) > 0 Then Home_line = Home_line & ChkD(Fm_Details.P_suburb) & Carriage_R
                If Len(ChkD(Fm_Details.P_state)) > 0 And Len(ChkD(Fm_Details.P_postcode)) > 0 Then
                    'State and postcode are on the same line
                    Home_line = Home_line & ChkD(Fm_Details.P_state) & "    " & ChkD(Fm_Details.P_postcode) & Carriage_R
                Else
                    If Len(ChkD(Fm_Details.P_state)) > 0 Then Home_line = Home_line & ChkD(Fm_Details.P_state) & Carriage_R
                    If Len(ChkD(Fm_Details.P_postcode)) > 0 Then Home_line = Home_line & ChkD(Fm_Details.P_postcode) & Carriage_R
                End If

                If Len(ChkD(Fm_Details.P_country)) <> 0 Then Home_line = Home_line & ChkD(Fm_Details.P_country) & Carriage_R

            End If

            ' The postal block gets its own heading and is appended after the home block in
            ' Address.Text.
            If Len(Home_line) > 0 Then Home_line = "Postal Address-" & Carriage_R_D & Home_line

            ' Family email, mobile and fax each become a labelled line, skipped when empty.
            If Len(ChkD(Fm_Details.F_Email)) > 0 Then E_mail = E_mail & "Family Email: " & ChkD(Fm_Details.F_Email) & Carriage_R
            If Len(ChkD(Fm_Details.F_Mobile)) > 0 Then E_mail = E_mail & "Family Mobile: " & ChkD(Fm_Details.F_Mobile) & Carriage_R
            If Len(ChkD(Fm_Details.F_Fax)) > 0 Then E_mail = E_mail & "Family Fax: " & ChkD(Fm_Details.F_Fax) & Carriage_R

            Contact_details.Text = E_mail
            Address.Text = Address_line & Home_line

            Dim fpd_id, Ppd_id As Integer


            ' Builds one list entry per used member slot. The person's name is the visible item,
            ' and the labelled detail lines are stored with it for later display.
            For c = 0 To 50
                fpd_id = personal_id(c)
                Ppd_id = position_id(c)

                Text_line = ""

                ' Slots with a person id of 0 or less are skipped. The record number read,
                ' however, comes from position_id in the same slot.
                If fpd_id > 0 Then

                    'Personal Details
                    FileOpen(2, Data_path & "Personal_Details.dat", OpenMode.Random, OpenAccess.Read, , Len(Ps_Details))
                    FileGet(2, Ps_Details, Ppd_id)
                    surname = CType(ChkD(Ps_Details.P_Name), String)

                    If Len(ChkD(Ps_Details.P_Gender)) > 0 Then Text_line = Text_line & "Gender: " & ChkD(Ps_Details.P_Gender) & Carriage_R
                    If Len(ChkD(Ps_Details.P_Title)) > 0 Then Text_line = Text_line & "Title: " & ChkD(Ps_Details.P_Title) & Carriage_R
                    If Len(ChkD(Ps_Details.P_Middle)) > 0 Then Text_line = Text_line & "Middle Name: " & ChkD(Ps_Details.P_Middle) & Carriage_R
                    If Len(ChkD(Ps_Details.P_Other_Surname)) > 0 Then Text_line = Text_line & "Other Surname: " & ChkD(Ps_Details.P_Other_Surname) & Carriage_R
                    If Len(ChkD(Ps_Details.P_Birthdate)) > 0 Then Text_line = Text_line & "Birth Date: " & ChkD(Ps_Details.P_Birthdate) & Carriage_R
                    If Len(ChkD(Ps_Details.P_Mobile)) > 0 Then Text_line = Text_line & "Mobile: " & ChkD(Ps_Details.P_Mobile) & Carriage_R
                    If Len(ChkD(Ps_Details.P_email)) > 0 Then Text_line = Text_line & "Email: " & ChkD(Ps_Details.P_email) & Carriage_R
                    If Len(ChkD(Ps_Details.P_Occ)) > 0 Then Text_line = Text_line & "Occupation: " & ChkD(Ps_Details.P_Occ) & Carriage_R
                    If Len(ChkD(Ps_Details.P_Bus_Phone)) > 0 Then Text_line = Text_line & "Business Phone: " & ChkD(Ps_Details.P_Bus_Phone) & Carriage_R
                    If Len(ChkD(Ps_Details.P_Bus_email)) > 0 Then Text_line = Text_line & "Business Email: " & ChkD(Ps_Details.P_Bus_email) & Carriage_R
                    If Len(ChkD(Ps_Details.P_Bus_Fax)) > 0 Then Text_line = Text_line & "Business Fax: " & ChkD(Ps_Details.P_Bus_Fax) & Carriage_R
                    FileClose(1)

                    ' A P_position below 3 puts the person in the adult list; any other value puts
                    ' them in the child list.
                    If Ps_Details.P_position < 3 Then
                        ListBuild12(Adult_list, surname, Text_line)
                    Else
                        ListBuild12(Child_list, surname, Text_line)
                    End If
                    FileClose(2)
                End If
            Next c

            FileClose(1)

            ' Runs after the member loop, because it reads the personal_id and position_id values
            ' loaded above.
            Call Check_Portrait_Records()

            ' Selecting the first adult, or else the first child, fires that list's
            ' SelectedIndexChanged handler, which fills the personal details pane.
            If Adult_list.Items.Count > 0 Then
                Adult_list.SelectedIndex = 0
            Else
                If Child_list.Items.Count > 0 Then
                    Child_list.SelectedIndex = 0
                End If
            End If

            ' An empty child list is disabled together with its label.
            If Child_list.Items.Count = 0 Then
                Child_list.Enabled = False
                Label7.Enabled = False
            Else
                Child_list.Enabled = True
                Label7.Enabled = True
            End If


        Catch ex As Exception
            ' Both file numbers are closed before reporting, so a failure part way through does
            ' not leave them open for the next load.
            genericrecord = ""
            FileClose(1)
            FileClose(2)

            Call Error_Control.err("Family View load family", ex, genericrecord, 0)
        End Try

    End Sub

    ''' <summary>
    ''' The scaling helpers are called on either side of InitializeComponent: one before the
    ''' designer builds the controls and one after.
    ''' </summary>
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    ''' <summary>
    ''' Takes the starting record number from the shared Family_File_index and loads it; later moves
    ''' change only the local current_file_position.
    ''' </summary>
    Private Sub Family_View_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call Setup_Window_Size(Me)
            Me.Icon = Main_Menu.Icon
            current_file_position = Family_File_index

            Call load_family(current_file_position)

        Catch ex As Exception
            Dim genericrecord As String

            genericrecord = ""

            Call Error_Control.err("Family View load sub", ex, genericrecord, 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Hands the current record number to Family_To_List with ".sms", then opens the SMS form and
    ''' disposes this one without going back to Main_Menu.
    ''' </summary>
    Private Sub ToolStripButton_Sms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Sms.Click

        pass1 = current_file_position
        Family_To_List(pass1, ".sms")


        Call Get_Window_Size(Me)
        Dim Frm As New SMS_Main_Menu
        Frm.Show()
        Me.Dispose()


    End Sub

    ''' <summary>
    ''' Same hand-over as the SMS button, but passes ".eml" and opens the email form.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        pass1 = current_file_position
        Family_To_List(pass1, ".eml")

        Call Get_Window_Size(Me)
        Dim Frm As New Email_Main_Menu
        Frm.Show()
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Rebuilds the portrait list. Each entry's item is the image path, and its stored caption is
    ''' what portrait_name_label shows. The flag i becomes -1 as soon as any portrait file is found.
    ''' </summary>
    Private Sub Check_Portrait_Records()
        On Error Resume Next

        Dim i, pd_id, pp_id As Integer
        Dim Text2 As String
        Dim Name_line As String
        i = 0

        Portrait_listbox.Items.Clear()

        ' Up to three family portraits are checked, in the fixed order A, B, C.
        If File.Exists(Data_path + "A" + surn_id.ToString + ".jpg") Then
            Text2 = Data_path + "A" + surn_id.ToString + ".jpg"
            ListBuild12(Portrait_listbox, Text2, "Family Portrait 1")
            i = -1
        End If

        If File.Exists(Data_path + "B" + surn_id.ToString + ".jpg") Then
            Text2 = Data_path + "B" + surn_id.ToString + ".jpg"
            ListBuild12(Portrait_listbox, Text2, "Family Portrait 2")
            i = -1

        End If

        If File.Exists(Data_path + "C" + surn_id.ToString + ".jpg") Then
            Text2 = Data_path + "C" + surn_id.ToString + ".jpg"
            ListBuild12(Portrait_listbox, Text2, "Family Portrait 3")
            i = -1
        End If

        ' A personal portrait is listed only if its file exists. The person's name is then read
        ' from the record given by position_id in the same slot.
        For c = 0 To 50
            pd_id = personal_id(c)
            pp_id = position_id(c)

            If pd_id > 0 Then
                Text2 = Data_path & pd_id & ".jpg"
                If File.Exists(Text2) Then

                    'Personal Details
                    FileOpen(1, Data_path & "Personal_Details.dat", OpenMode.Random, OpenAccess.Read, , Len(Ps_Details))
                    FileGet(1, Ps_Details, pp_id)
                    Name_line = ChkD(Ps_Details.P_Name) & "'s Portrait"
                    FileClose(1)
                    ListBuild12(Portrait_listbox, Text2, Name_line)
                    i = -1
                End If
            End If
        Next c

        ' With no portrait found, the path is cleared and silhouette mode is switched on.
        ' Otherwise, selecting entry 0 loads the first portrait through
        ' Portrait_listbox_SelectedIndexChanged.
        If i = 0 Then
            current_portrait_loaded = ""
            Blank_photo_active = -1
            Call Toggle_Portrait_image(0)
        Else
            Blank_photo_active = 0
            If Portrait_listbox.Items.Count > 0 Then
                Portrait_listbox.SelectedIndex = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' When sw is 0, switches to silhouette mode and shows the current silhouette; any other value
    ''' only turns silhouette mode off, leaving the image as it is.
    ''' </summary>
    Public Sub Toggle_Portrait_image(ByVal sw As Integer)

        On Error Resume Next
        Dim i As Integer

        If sw = 0 Then
            Blank_photo_active = -1
            If i = 0 Then
                Call Blank_Photos()
            End If
        Else
            Blank_photo_active = 0
        End If

    End Sub

    ''' <summary>
    ''' Shows the silhouette chosen by the shared Current_Blank_Photo (1 to 9) with a matching
    ''' caption. Values outside 1 to 9 leave the image unchanged. Both buttons are enabled so the
    ''' user can cycle.
    ''' </summary>
    Public Sub Blank_Photos()
        On Error Resume Next
        Select Case Current_Blank_Photo
            'Blank Portrait
            Case 1
                Family_Portrait.Image = My.Resources.Blank_7
                portrait_name_label.Text = "Silhouette 1"
            Case 2
                Family_Portrait.Image = My.Resources.Blank_2
                portrait_name_label.Text = "Silhouette 2"
            Case 3
                Family_Portrait.Image = My.Resources.Blank_3
                portrait_name_label.Text = "Silhouette 3"
            Case 4
                Family_Portrait.Image = My.Resources.Blank_4
                portrait_name_label.Text = "Silhouette 4"
            Case 5
                Family_Portrait.Image = My.Resources.Blank_5
                portrait_name_label.Text = "Silhouette 5"
            Case 6
                Family_Portrait.Image = My.Resources.Blank_6
                portrait_name_label.Text = "Silhouette 6"
            Case 7
                Family_Portrait.Image = My.Resources.Blank_1
                portrait_name_label.Text = "Silhouette 7"
            Case 8
                Family_Portrait.Image = My.Resources.Blank_8
                portrait_name_label.Text = "Silhouette 8"
            Case 9
                Family_Portrait.Image = My.Resources.Blank_9
                portrait_name_label.Text = "Silhouette 9"

        End Select

        Portrait_up.Enabled = True
        Portrait_down.Enabled = True

    End Sub

    ''' <summary>
    ''' In silhouette mode, steps to the next silhouette, wrapping from 9 to 1. The choice is saved
    ''' to Blank_Position.dat so it persists. Otherwise, moves the portrait selection one entry
    ''' toward the top, stopping at index 0.
    ''' </summary>
    Private Sub Portrait_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Portrait_up.Click
        On Error Resume Next

        If Blank_photo_active = -1 Then
            Current_Blank_Photo = Current_Blank_Photo + 1
            If Current_Blank_Photo > 9 Then Current_Blank_Photo = 1
            Call Blank_Photos()
            Blank_photo_changed = Current_Blank_Photo

            Dim genericrecord As String
            genericrecord = path & "Blank_Position.dat"
            ' The StreamWriter overwrites the file, so it holds only the latest number.
            Dim sw As New StreamWriter(genericrecord)
            sw.Write(Current_Blank_Photo)
            sw.Close()
            sw.Dispose()
        Else
            Dim i As Integer
            i = Portrait_listbox.SelectedIndex - 1
            If i > -1 Then
                Portrait_listbox.SelectedIndex = i
            End If

        End If

    End Sub

    ''' <summary>
    ''' Mirror of Portrait_up: in silhouette mode the number goes down, wrapping from 1 to 9 and
    ''' saved the same way. Otherwise the selection moves one entry toward the end, stopping at the
    ''' last item.
    ''' </summary>
    Private Sub Portrait_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Portrait_down.Click
        On Error Resume Next

        If Blank_photo_active = -1 Then

            Current_Blank_Photo = Current_Blank_Photo - 1
            If Current_Blank_Photo < 1 Then Current_Blank_Photo = 9
            Call Blank_Photos()
            Blank_photo_changed = Current_Blank_Photo

            Dim genericrecord As String
            genericrecord = path & "Blank_Position.dat"
            Dim sw As New StreamWriter(genericrecord)
            sw.Write(Current_Blank_Photo)
            sw.Close()
            sw.Dispose()
        Else
            Dim i As Integer
            i = Portrait_listbox.SelectedIndex + 1
            If i < Portrait_listbox.Items.Count Then
                Portrait_listbox.SelectedIndex = i
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the selected path into the picture box and records it for the full-size view. The
    ''' label shows the stored caption, and the button states are updated.
    ''' </summary>
    Private Sub Portrait_listbox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Portrait_listbox.SelectedIndexChanged
        On Error Resume Next
        Dim filen As String

        If Portrait_listbox.SelectedIndex > -1 Then


            filen = Portrait_listbox.Items.Item(Portrait_listbox.SelectedIndex).ToString
            current_portrait_loaded = filen
            Call load_portrait(Family_Portrait, filen)
            portrait_name_label.Text = ListItemD12(Portrait_listbox, -1)
            Call portrait_buttons()
        End If

    End Sub

    ''' <summary>
    ''' Enables the buttons by position. A single portrait disables both. The first of several
    ''' disables only up, and the last disables only down. Any other position enables both.
    ''' </summary>
    Public Sub portrait_buttons()
        On Error Resume Next
        If Portrait_listbox.SelectedIndex > -1 Then

            portrait_name_label.Enabled = True

            If Portrait_listbox.SelectedIndex = 0 And Portrait_listbox.Items.Count = 1 Then
                'Only one portait in the box
                Portrait_up.Enabled = False
                Portrait_down.Enabled = False
                Adult_list.Focus()
            ElseIf Portrait_listbox.SelectedIndex = 0 And Portrait_listbox.Items.Count > 1 Then
                'Top of the listbox
                Portrait_up.Enabled = False
                Portrait_down.Enabled = True
                Portrait_down.Focus()
            ElseIf Portrait_listbox.SelectedIndex = Portrait_listbox.Items.Count - 1 Then
                'End of the listbox
                Portrait_up.Enabled = True
                Portrait_down.Enabled = False
                Portrait_up.Focus()
            Else
                Portrait_up.Enabled = True
                Portrait_down.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Previous and Next only change the number. load_family checks the range and pulls the number
    ''' back to 1 or Records when it falls outside.
    ''' </summary>
    Private Sub Tool_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Previous.Click
        current_file_position = current_file_position - 1
        Call load_family(current_file_position)

    End Sub

    Private Sub Tool_Next_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Tool_Next.Click
        current_file_position = current_file_position + 1
        Call load_family(current_file_position)
    End Sub

    ''' <summary>
    ''' Clearing the other list's selection fires its SelectedIndexChanged handler, which blanks the
    ''' details pane, so only the list in use drives it.
    ''' </summary>
    Private Sub Adult_list_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Adult_list.GotFocus
        Child_list.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Shows the selected adult's stored detail lines under a heading built from the visible name;
    ''' with no selection, both are cleared.
    ''' </summary>
    Private Sub Adult_list_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Adult_list.SelectedIndexChanged
        On Error Resume Next
        Dim s As String

        If Adult_list.SelectedIndex > -1 Then
            s = Adult_list.SelectedItem.ToString
            Label5.Text = s & "'s Personal Details"
            Personal_details.Text = ListItemD12(Adult_list, Adult_list.SelectedIndex)
        Else
            Label5.Text = ""
            Personal_details.Text = ""
        End If

    End Sub

    Private Sub Child_list_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Child_list.GotFocus

        Adult_list.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Same as the adult handler, applied to the child list.
    ''' </summary>
    Private Sub Child_list_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Child_list.SelectedIndexChanged
        On Error Resume Next
        Dim s As String

        If Child_list.SelectedIndex > -1 Then
            s = Child_list.SelectedItem.ToString
            Label5.Text = s & "'s Personal Details"
            Personal_details.Text = ListItemD12(Child_list, Child_list.SelectedIndex)
        Else
            Personal_details.Text = ""
            Label5.Text = ""
        End If

    End Sub

    Private Sub Personal_details_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Personal_details.TextChanged

    End Sub


    ''' <summary>
    ''' Family_Search returns its result through shared values. pass1 is the chosen record, or -1
    ''' when nothing was chosen. pass2 picks the action: 1 loads the record here, 2 hands it to the
    ''' SMS form, 3 hands it to the email form.
    ''' </summary>
    Private Sub Tool_Find_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Find.Click
        Try
            Family_Search.ShowDialog()

            If pass1 = -1 Then Exit Sub

            Select Case pass2
                Case 1
                    current_file_position = pass1
                    Call load_family(current_file_position)

                ' Unlike the toolbar buttons, these branches also store the record in
                ' Family_File_index before leaving this form.
                Case 2
                    Family_File_index = pass1
                    Family_To_List(pass1, ".sms")
                    Call Get_Window_Size(Me)
                    Dim Frm As New SMS_Main_Menu
                    Frm.Show()
                    Me.Dispose()

                Case 3
                    Family_File_index = pass1
                    Family_To_List(pass1, ".eml")
                    Call Get_Window_Size(Me)
                    Dim Frm As New Email_Main_Menu
                    Frm.Show()
                    Me.Dispose()

            End Select

        Catch ex As Exception
            Dim genericstring As String

            genericstring = ""

            Call Error_Control.err("Family View Find", ex, genericstring, 0)
        End Try
    End Sub


    ''' <summary>
    ''' Passes the current record number to Mapping_Control through pass2 before showing it as a
    ''' dialog.
    ''' </summary>
    Private Sub Tool_Map_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Map.Click
        pass2 = current_file_position

        Mapping_Control.ShowDialog()

    End Sub

    Private Sub Family_Portrait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Family_Portrait.Click
        'Open portrait in a new window.......

        If Len(current_portrait_loaded) = 0 Or File.Exists(current_portrait_loaded) = False Then
            MsgBox("Unable to display the full size portrait as a portrait is yet to be added to this family", vbInformation, Pc)
            Exit Sub
        End If

        PassA = Surname.Text & " Family File"   'Text at the top of the portrait window
        PassB = current_portrait_loaded         'Portrait file file path

        Main_Menu_portrait.ShowDialog()

    End Sub
End Class
