' Drives a window offering six export types, each with its own tab of options: Communicator,
' SmsGlobal upload, Directory, Family File, Mailing List and Weekly Statistics. On load it fills
' those option lists from the database (through OpenSV, MaxRowSV and ViewSV) and from fixed field
' names and years. The process button reads the value attached to the entry chosen in Item_list,
' checks that tab's inputs, and asks for a save path through one of the Get_*_file functions. It
' then hands the path to a progress form through the shared PassA, and the group name through
' PassB. Family, Mailing and Directory exports first build Master_Table through
' Build_Master_Table_Progress, and stop if it has no rows. The other handlers enable or disable
' controls, open sub-dialogs and route toolbox and help menu items.
Imports System.IO

Public Class Export
    ''' <summary>
    ''' Description text for each export, indexed by the tab number that Select_Tab returns. Slots 0
    ''' to 5 are filled on load and the other fifteen stay Nothing.
    ''' </summary>
    Dim Item_List_Details(20) As String

    ''' <summary>
    ''' Disposes the Add Report dialog that is reached through its default instance, so a later use
    ''' of that name creates a fresh form. It also puts export_suppress back to 0, undoing the -1
    ''' set during load, before handing control back to the main menu.
    ''' </summary>
    Private Sub export_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Export_Add_report.Dispose()
        export_suppress = 0
        Return_To_Main_Menu(Me)
    End Sub
    Private Sub School_Year_Manager_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Passes every key press, with the form's Tag, to the shared help routine, which decides
        ' whether the key means anything.
        LoadHelpKey(e, Me.Tag)
    End Sub
    Public Sub New()

        ' Scaling is split around InitializeComponent. The auto setting is applied before the
        ' controls exist and the rescale after they are built, so moving either call changes which
        ' controls are affected.
        Call Scale_Mode_Auto_Set(Me) 'type or don't type this statement as requred
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me) 'type or don't type this statement as requred
    End Sub
    Private Sub Export_Load(
        ByVal sender As System.Object,
        ByVal e As System.EventArgs) Handles Me.Load
        ' Any failure while building the window is reported through err and the form is disposed,
        ' so a half-filled export window is never left open.
        Try


            Call Setup_Window_Size(Me)

            Call Setup_Caption(Me)

            Call LoadHelp(Me)

            ' Only the checked lists get the Arial 10 font. Other controls keep their designer
            ' font.
            Call Change_To_Arial_10_Font(Sms_list)
            Call Change_To_Arial_10_Font(Email_List)
            Call Change_To_Arial_10_Font(Sms_list2)
            Call Change_To_Arial_10_Font(Family_Directory_export)
            Call Change_To_Arial_10_Font(portraits)
            Call Change_To_Arial_10_Font(Family_file_export)
            Call Change_To_Arial_10_Font(A_fin)
            Call Change_To_Arial_10_Font(A_att)

            ' Names and numbers are paired by position, for example "Weekly Statistics Export"
            ' with 1 and "Directory Export" with 3. Both arrays go to Create_List to fill
            ' Item_list.
            Dim item As String() = {"Communicator Export", "SmsGlobal Mobile Upload File", "Directory Export", "Family File Export", "Mailing List Export", "Weekly Statistics Export"}
            Dim nbr As Integer() = {0, 2, 3, 4, 5, 1}

            Call Create_List(item, nbr, Item_list)
            Call Prepare_Tab(TabControl, -1)

            Item_List_Details(0) = "The Communicator Program is a standalone program which can be distributed to the leadership within the church for communicating with the membership." & Carriage_R_D & _
            "This export area is used to create an export file of SMS and or Email lists which is loaded into the 'Communicator program'"

            Item_List_Details(1) = "Smsglobal offer the feature in uploading SMS lists to their web site so that you can send SMS to anyone within the church from any computer with the internet." & Carriage_R_D & _
            "This export area creates the appropriate file to upload to their web site"

            Item_List_Details(2) = "The 'Directory Program' is a standalone program which can be distributed to everyone within the church so they have a software copy of the church directory." & Carriage_R_D & _
            "SMS's and emails can be sent directly from the 'Directory Program.' Also included is the ability to export family photos to the 'Directory'" & Carriage_R_D & _
            "This export area is used to create the export file which is loaded in the 'Directory Program'"

            Item_List_Details(3) = "This export area creates a text file of personal information attached to the family which can be uploaded and used in programs for example like Excel"

            Item_List_Details(4) = "This export area creates an export file that can be loaded into another program to be used as a mailing list"

            Item_List_Details(5) = "This export area creates an export file of the 'Weekly Statistics' area so that you can upload the data into another program like Excel"
            ' Shows the first description before any entry has been chosen. Later changes come
            ' from Item_list_SelectedIndexChanged.
            Description.Text = Item_List_Details(0)


            ' Both lists are filled before export_suppress is raised to -1 below. The closing
            ' handler is the only place here that lowers it again.
            Call load_email_lists()
            Call load_Sms_lists()

            export_suppress = -1

            ' Field choices for the Directory export. Each entry carries a field number as its
            ' value. Number 12 does not appear in this list or in the Family File list.
            Call ListBuild(Family_Directory_export, "Title", 1)
            Call ListBuild(Family_Directory_export, "Gender", 2)
            Call ListBuild(Family_Directory_export, "Middle Name", 3)
            Call ListBuild(Family_Directory_export, "Other Surname", 4)
            Call ListBuild(Family_Directory_export, "Birth Date", 5)
            Call ListBuild(Family_Directory_export, "Residential Address", 6)
            Call ListBuild(Family_Directory_export, "Postal Address", 7)
            Call ListBuild(Family_Directory_export, "Family Phone", 8)
            Call ListBuild(Family_Directory_export, "Family Email", 9)
            Call ListBuild(Family_Directory_export, "Family Mobile", 10)
            Call ListBuild(Family_Directory_export, "Family Fax", 11)
            Call ListBuild(Family_Directory_export, "Personal Mobile", 13)
            Call ListBuild(Family_Directory_export, "Personal Email", 14)
            Call ListBuild(Family_Directory_export, "Business Phone", 15)
            Call ListBuild(Family_Directory_export, "Business Email", 16)
            Call ListBuild(Family_Directory_export, "Business Fax", 17)
            Call ListBuild(Family_Directory_export, "Occupation", 18)

            ' The Family File list repeats the Directory fields and adds "Map Reference" with
            ' number 19, placed after the residential address, so a list's values do not follow
            ' display order.
            Call ListBuild(Family_file_export, "Title", 1)
            Call ListBuild(Family_file_export, "Gender", 2)
            Call ListBuild(Family_file_export, "Middle Name", 3)
            Call ListBuild(Family_file_export, "Other Surname", 4)
            Call ListBuild(Family_file_export, "Birth Date", 5)
            Call ListBuild(Family_file_export, "Residential Address", 6)
            Call ListBuild(Family_file_export, "Map Reference", 19)
            Call ListBuild(Family_file_export, "Postal Address", 7)
            Call ListBuild(Family_file_export, "Family Phone", 8)
            Call ListBuild(Family_file_export, "Family Email", 9)
            Call ListBuild(Family_file_export, "Family Mobile", 10)
            Call ListBuild(Family_file_export, "Family Fax", 11)
            Call ListBuild(Family_file_export, "Personal Mobile", 13)
            Call ListBuild(Family_file_export, "Personal Email", 14)
            Call ListBuild(Family_file_export, "Business Phone", 15)
            Call ListBuild(Family_file_export, "Business Email", 16)
            Call ListBuild(Family_file_export, "Business Fax", 17)
            Call ListBuild(Family_file_export, "Occupation", 18)

            ' All four portrait choices start ticked. They only take effect while
            ' include_portraits enables the list.
            Call ListBuild(portraits, "Family Portrait 1", 1)
            Call ListBuild(portraits, "Family Portrait 2", 2)
            Call ListBuild(portraits, "Family Portrait 3", 3)
            Call ListBuild(portraits, "Individual Portraits", 4)
            portraits.SetItemChecked(0, True)
            portraits.SetItemChecked(1, True)
            portraits.SetItemChecked(2, True)
            portraits.SetItemChecked(3, True)

            ' Fills Output_project with every weekly project, storing its id as the item's value.
            ' Setting SelectedIndex to 0 raises Output_project_SelectedIndexChanged, which loads
            ' the financial, attendance and date lists for that project. With no projects those
            ' lists stay empty, and the weekly export refuses to run.
            OpenSV("Qry_weekly_load_project")
            ' The loop runs from 0 to MaxRowSV inclusive, so MaxRowSV is the index of the last row
            ' returned, not a count.
            For nr = 0 To MaxRowSV
                Call ComboBuild(Output_project, ViewSV("weekly_project", nr), ViewSV("weekly_project_id", nr))
            Next
            If Output_project.Items.Count > 0 Then
                Output_project.SelectedIndex = 0
            End If

            ' A fixed run of years for the year-based weekly ranges. The current year is then put
            ' in the text, converted from the integer Now.Year.
            A_year.Items.Add("2005")
            A_year.Items.Add("2006")
            A_year.Items.Add("2007")
            A_year.Items.Add("2008")
            A_year.Items.Add("2009")
            A_year.Items.Add("2010")
            A_year.Items.Add("2011")
            A_year.Items.Add("2012")
            A_year.Items.Add("2013")
            A_year.Items.Add("2014")
            A_year.Items.Add("2015")
            A_year.Items.Add("2016")
            A_year.Items.Add("2017")
            A_year.Items.Add("2018")
            A_year.Items.Add("2019")
            A_year.Items.Add("2020")
            A_year.Items.Add("2021")
            A_year.Items.Add("2022")
            A_year.Items.Add("2023")
            A_year.Items.Add("2024")
            A_year.Items.Add("2025")
            A_year.Items.Add("2026")
            A_year.Items.Add("2027")
            A_year.Items.Add("2028")
            A_year.Items.Add("2029")
            A_year.Items.Add("2030")
            A_year.Text = Now.Year


        Catch ex As Exception
            Dim strSource As String = ""
            Call err("Export load", ex, strSource, 0)
            Me.Dispose()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' If security check 52 returns a positive value, a single placeholder entry with value -1 is
    ''' added in place of the lists, and the list is not cleared first. Otherwise the list is
    ''' cleared and refilled with every list of type 1, each shown by list_name with list_id as its
    ''' value.
    ''' </summary>
    Public Sub load_email_lists()
        Try

            If Secure_Test_Suppress(52) > 0 Then
                Call ListBuild(Email_List, "Security denies access to Email List", -1)
            Else

                Email_List.Items.Clear()
                ' Type 1 in tbl_list_name selects the email lists. load_Sms_lists reads type 2
                ' from the same table.
                OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_type] = 1;")
                For snr = 0 To MaxRowSV
                    Call ListBuild(Email_List, ViewSV("list_name", snr), ViewSV("list_id", snr))
                Next
            End If

120:
            Exit Sub
        Catch ex As Exception
            Dim strSource As String = ""
            ' Errors are reported and swallowed, so the window stays open with whatever entries
            ' were added before the failure.
            Call err("Export Email Lists load", ex, strSource, 0)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Reads the type 2 lists once and adds each row to both Sms_list (Communicator tab) and
    ''' Sms_list2 (SmsGlobal tab), with the same name and id. Security check 46 controls access.
    ''' When access is denied, only Sms_list gets the placeholder entry with value -1.
    ''' </summary>
    Public Sub load_Sms_lists()
        Try
            Dim nme As String
            Dim idx As Integer
            If Secure_Test_Suppress(46) > 0 Then
                Call ListBuild(Sms_list, "Security denies access to SMS List", -1)
            Else

                ' Only Sms_list is cleared before refilling. Sms_list2 receives its entries here
                ' without a prior clear.
                Sms_list.Items.Clear()
                OpenSV("SELECT * FROM [tbl_list_name] WHERE [list_type] = 2;")
                For snr = 0 To MaxRowSV
                    nme = ViewSV("list_name", snr)
                    ' list_id is read into an Integer, so the value attached to both lists is
                    ' numeric.
                    idx = ViewSV("list_id", snr)
                    Call ListBuild(Sms_list, nme, idx)
                    Call ListBuild(Sms_list2, nme, idx)
                Next
            End If

130:
            Exit Sub
        Catch ex As Exception
            Dim strSource As String = ""
            Call err("Export SMS Lists load", ex, strSource, 0)
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem_Family_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Family.Click
        ToolBox_Family(Me)
    End Sub

    Private Sub ToolStripMenuItem_Groups_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Groups.Click
        Group_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Manual_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Manual.Click
        Toolbox_Manual_specific_page(Manual.Exports)
    End Sub

    Private Sub ToolStripMenuItem_Navigate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Navigate.Click
        ToolBox_Navigate(Me, Toolbox_member.Export)
    End Sub

    Private Sub ToolStripMenuItem_Exit_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Exit.Click
        Dim wQuit As Integer
        Toolbox_Close(wQuit)
    End Sub


    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 1)
    End Sub

    Private Sub HelpContentsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpContentsToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 2)
    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpIndexToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 3)
    End Sub

    Private Sub FenviVioManualToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FenviVioManualToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 4)
    End Sub

    Private Sub AboutFenviVioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutFenviVioToolStripMenuItem.Click
        ToolBox_Help(Me.Tag, 5)
    End Sub

    Private Sub ToolStripMenuItem_QuickDate_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_QuickDate.Click
        Quick_Date_Activate()
    End Sub

    Private Sub ToolStripMenuItem_Scribble_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem_Scribble.Click
        ToolBox_Scribble_Pad()
    End Sub

    Private Sub ToolStripButton_Filters_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Filters.Click
        ' The filter dialog is modal, so the checks below run only after it closes. The toolbar
        ' icon shows "none" only when all three filter flags are 0. Any non-zero flag shows it as
        ' active.
        Format_Filters.ShowDialog()
        If Format_Filter_Active = 0 And Format_Filter_Tagging_Active = 0 And Format_Filter_More_Active = 0 Then
            ToolStripButton_Filters.Image = My.Resources.Filter_None
        Else
            ToolStripButton_Filters.Image = My.Resources.Filter_Active
        End If
        ' The flag is reset to 0 before re-running the export, so one request from the filter
        ' dialog triggers exactly one export run.
        If Format_Load_Now = -1 Then
            Format_Load_Now = 0
            Call ToolStripButton_process_Click(sender, Dummy)

        End If
    End Sub

    Private Sub ToolStripButton_Load_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Title_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Item_list.SelectedIndexChanged
        Dim tabNo As Integer
        ' Select_Tab returns the chosen tab number through tabNo, and that number picks the
        ' description. An index beyond 20 would fall outside Item_List_Details.
        Call Select_Tab(TabControl, Title, Item_list, tabNo)
        Description.Text = Item_List_Details(tabNo)
        ' Button state is keyed on the entry's position in Item_list, not its attached value.
        ' Position 3 disables both buttons, and btn_tag and btn_untag also exit on position 3.
        Select Case Item_list.SelectedIndex

            Case 0, 1, 2, 4, 5
                btn_tag.Enabled = True
                btn_untag.Enabled = True

            ' Position 3 in the list is the Mailing List Export, whose select and clear buttons are
            ' disabled.
            Case 3
                btn_tag.Enabled = False
                btn_untag.Enabled = False

            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Each export is a separate If on the value ListItemD reads for the selected entry. That value
    ''' is a single number, so at most one branch runs per click. Every branch validates its inputs,
    ''' gets a save path, runs its progress form modally, then offers to open the folder.
    ''' </summary>
    Private Sub ToolStripButton_process_Click(sender As Object, e As EventArgs) Handles ToolStripButton_process.Click
        Try
            Dim fl As String = ""
            Dim tm As Integer

            ' Weekly export checks run in order: a project exists, at least one financial or
            ' attendance item is ticked, then the year or date range fits the chosen range option.
            If ListItemD(Item_list, Item_list.SelectedIndex) = 5 Then 'weekly
                If Output_project.Items.Count = 0 Then
                    Call MsgBox("Unable to create a weekly statistics export file as you are yet to create a weekly statistics project", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' One ticked item in either A_fin or A_att is enough. Only both being empty stops
                ' the export.
                If A_fin.CheckedItems.Count = 0 And A_att.CheckedItems.Count = 0 Then
                    Call MsgBox("Before continuing with the export you need to select either one or more Financial or Attendance items", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                ' The year and financial-year options need a year in A_year. The custom option
                ' needs both date combos filled. If none of the three options is checked, neither
                ' check runs.
                If a_records1.Checked Or a_records2.Checked Then
                    If Len(Trim(A_year.Text)) = 0 Then
                        Call MsgBox("You need to select a year before continuing with the export", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If
                If a_records0.Checked Then
                    If Len(output_records1.Text) = 0 Then
                        Call MsgBox("You need to select a start date before continuing with the export", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If

                    If Len(output_records2.Text) = 0 Then
                        Call MsgBox("You need to select a finish date before continuing with the export", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If

                End If


                ' Get_weekly_file returns -1 on cancel or an empty name. On success it sets fl and
                ' has already deleted any existing file at that path.
                If Get_weekly_file(fl) = -1 Then Exit Sub
                ' PassA is the shared channel that carries the output path to the progress form,
                ' which is created and shown right after.
                PassA = fl
                Dim f As New Export_Weekly_Progress
                f.ShowDialog(Me)
                If MsgBox("The 'Weekly Statistics' export file has been created" & Carriage_R_D & _
                          "The file will be found at... " & Carriage_R & _
                          fl & Carriage_R_D & "Do you wish to open the folder location now?", _
                          MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                    ' Passing "/select," followed by the path makes Explorer open the containing
                    ' folder with the new file highlighted.
                    Call System.Diagnostics.Process.Start("explorer.exe", "/select," + fl)
                End If


            End If
            If ListItemD(Item_list, Item_list.SelectedIndex) = 3 Then 'family
                If Get_family_file(fl) = -1 Then Exit Sub
                ' Format_Progress_Run is set to 1 before Build_Master_Table_Progress is shown, so
                ' that run fills Master_Table for this export.
                Format_Progress_Run = 1
                Build_Master_Table_Progress.ShowDialog()

                ' An empty Master_Table stops the export after the path was chosen. Any old file
                ' at that path has already been deleted by Get_family_file.
                If Master_Table.Rows.Count = 0 Then
                    Call MsgBox("No people found for creating a Family File Export", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                PassA = fl
                Dim f As New Export_Family_Progress
                f.ShowDialog(Me)
                If MsgBox("The 'Family File' export file has been created" & Carriage_R_D & _
                          "The file will be found at... " & Carriage_R & _
                          fl & Carriage_R_D & "Do you wish to open the folder location now?", _
                          MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                    Call System.Diagnostics.Process.Start("explorer.exe", "/select," + fl)
                End If

            End If
            ' Mailing follows the same sequence as Family File: choose a path, build Master_Table,
            ' stop on zero rows, then run its own progress form.
            If ListItemD(Item_list, Item_list.SelectedIndex) = 4 Then 'mailing
                If Get_Mailing_file(fl) = -1 Then Exit Sub
                Format_Progress_Run = 1
                Build_Master_Table_Progress.ShowDialog()

                If Master_Table.Rows.Count = 0 Then
                    Call MsgBox("No people found for creating a Mailing Export", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                PassA = fl
                Dim f As New Export_Mailing_Progress
                f.ShowDialog(Me)
                If MsgBox("The 'Mailing' export file has been created" & Carriage_R_D & _
                          "The file will be found at... " & Carriage_R & _
                          fl & Carriage_R_D & "Do you wish to open the folder location now?", _
                          MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                    Call System.Diagnostics.Process.Start("explorer.exe", "/select," + fl)
                End If

            End If

            If ListItemD(Item_list, Item_list.SelectedIndex) = 2 Then 'directory

                ' The password check runs before the save dialog, so a missing password never asks
                ' for a path or deletes an existing file.
                If directory_password_option.Checked Then
                    If Len(Trim(directory_password.Text)) = 0 Then
                        Call MsgBox("Please enter a password to secure the export file before continuing", MsgBoxStyle.Information, Pc)
                        Exit Sub

                    End If
                End If


                If Get_Directory_file(fl) = -1 Then Exit Sub
                Format_Progress_Run = 1
                Build_Master_Table_Progress.ShowDialog()
                If Master_Table.Rows.Count = 0 Then
                    Call MsgBox("No people found for creating a Directory export file", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                PassA = fl
                Dim f As New Export_Directory_Progress
                f.ShowDialog(Me)
                If MsgBox("The 'Directory' export file has been created" & Carriage_R_D & _
                          "The file will be found at... " & Carriage_R & _
                          fl & Carriage_R_D & "Do you wish to open the folder location now?", _
                          MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                    Call System.Diagnostics.Process.Start("explorer.exe", "/select," + fl)
                End If


            End If

            ' SmsGlobal requires exactly one ticked group in Sms_list2 and a non-blank group name.
            ' For example, two ticked groups stop with the "only one" message before any path is
            ' asked for.
            If ListItemD(Item_list, Item_list.SelectedIndex) = 1 Then  'sms global


                If Sms_list2.CheckedItems.Count = 0 Then
                    Call MsgBox("Please select one SMS group to create a Smsglobal upload file", MsgBoxStyle.Information, Pc)
                    Exit Sub
                Else
                    If Sms_list2.CheckedItems.Count > 1 Then
                        Call MsgBox("Only one SMS group can be created at a time, please just select one from the SMS list", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                    If Len(Trim(group_name.Text)) = 0 Then
                        Call MsgBox("Please enter a group name before continuing. A group name will be what will be displayed at the Smsglobal website after the file is uploaded", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If

                If Get_Smsglobal_upload_file(fl) = -1 Then Exit Sub
                PassA = fl
                ' The group name is passed trimmed through PassB, next to the path in PassA.
                PassB = Trim(group_name.Text)
                ' The same progress form as the Communicator export is used. It receives PassB
                ' here, which the Communicator branch does not set.
                Dim f As New Export_Communicator_progress
                f.ShowDialog(Me)
                If MsgBox("The CVS export file has been created and is ready to upload to the Smsglobal website" & Carriage_R_D & _
                          "The file will be found at... " & Carriage_R & _
                          fl & Carriage_R_D & "Do you wish to open the folder location now?", _
                          MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                    Call System.Diagnostics.Process.Start("explorer.exe", "/select," + fl)
                End If

            End If


            If ListItemD(Item_list, Item_list.SelectedIndex) = 0 Then 'communicator


                ' tm acts as a found flag: 0 means no list is ticked yet and -1 means at least one
                ' is. The email scan is skipped once an SMS list is found.
                tm = 0
                For i As Integer = 0 To Sms_list.Items.Count - 1
                    If Sms_list.GetItemChecked(i) Then
                        tm = -1
                        Exit For
                    End If
                Next
                If tm = 0 Then
                    For i As Integer = 0 To Email_List.Items.Count - 1
                        If Email_List.GetItemChecked(i) Then
                            tm = -1
                            Exit For
                        End If
                    Next
                End If

                If tm = 0 Then
                    Call MsgBox("Please choose a list to export to the 'Pastoral Care Communicator' program before continuing", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If

                ' With password protection switched on, a blank or spaces-only password stops the
                ' export before the save dialog.
                If Secure_password.Checked Then
                    If Len(Trim(password.Text)) = 0 Then
                        Call MsgBox("Please enter a password to secure the export file before continuing", MsgBoxStyle.Information, Pc)
                        Exit Sub

                    End If
                End If


                If Get_Communicator_file(fl) = -1 Then Exit Sub
                ' Clears the compile folder only after a path has been confirmed, so cancelling
                ' the save dialog leaves that folder untouched.
                Call cleanup_old_files()
                PassA = fl
                Dim f As New Export_Communicator_progress
                f.ShowDialog(Me)


                If MsgBox("The 'Communicator' export file has been created" & Carriage_R_D & _
                          "The file will be found at... " & Carriage_R & _
                          fl & Carriage_R_D & "Do you wish to open the folder location now?", _
                          MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                    Call System.Diagnostics.Process.Start("explorer.exe", "/select," + fl)
                End If

            End If


        Catch ex As Exception
            ' Any error during processing is reported and the whole form is disposed, not just the
            ' current export.
            Dim strSource As String = ""
            Call err("Export Process", ex, strSource, 0)
            Me.Dispose()
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every file in the compile folder under List_Setup_Path. On Error Resume Next means a
    ''' file that cannot be removed is skipped silently, and the export still goes on.
    ''' </summary>
    Private Sub cleanup_old_files()
        On Error Resume Next

        Call RemoveFiles(List_Setup_Path + "compile\", "*.*")

    End Sub
    ''' <summary>
    ''' All six Get_*_file functions share one contract. They return 0 and set fl only when a
    ''' non-empty name is confirmed. They return -1 on cancel or an empty name, leaving fl
    ''' unchanged. They delete any existing file at the chosen path immediately.
    ''' </summary>
    Private Function Get_weekly_file(ByRef fl As String) As Integer
        Dim dw As New SaveFileDialog
        dw.Filter = "Txt|*.txt"
        dw.Title = "Save Weekly Statistics export file to..."
        dw.FileName = Pc_Weekly_Stats_File
        If dw.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Get_weekly_file = -1
        Else
            If dw.FileName = "" Then
                Call MsgBox("Unable to continue as no filename was selected", MsgBoxStyle.Information, Pc)
                Get_weekly_file = -1
            Else
                fl = dw.FileName
                If File.Exists(fl) Then File.Delete(fl)
                Get_weekly_file = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Same contract as Get_weekly_file, offering a .txt name and starting from
    ''' Export_Family_Data_File.
    ''' </summary>
    Private Function Get_family_file(ByRef fl As String) As Integer
        Dim dw As New SaveFileDialog
        dw.Filter = "Txt|*.txt"
        dw.Title = "Save Family file export file to..."
        dw.FileName = Export_Family_Data_File
        If dw.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Get_family_file = -1
        Else
            If dw.FileName = "" Then
                Call MsgBox("Unable to continue as no filename was selected", MsgBoxStyle.Information, Pc)
                Get_family_file = -1
            Else
                fl = dw.FileName
                If File.Exists(fl) Then File.Delete(fl)
                Get_family_file = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Offers a .zip file starting from Pc_Communicator_File. Otherwise it follows the same cancel,
    ''' empty-name and delete rules.
    ''' </summary>
    Private Function Get_Communicator_file(ByRef fl As String) As Integer
        Dim dw As New SaveFileDialog
        dw.Filter = "Zip|*.zip"
        dw.Title = "Save Communicator export file to..."
        dw.FileName = Pc_Communicator_File
        If dw.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Get_Communicator_file = -1
        Else
            If dw.FileName = "" Then
                Call MsgBox("Unable to continue as no filename was selected", MsgBoxStyle.Information, Pc)
                Get_Communicator_file = -1
            Else
                fl = dw.FileName
                If File.Exists(fl) Then File.Delete(fl)
                Get_Communicator_file = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Directory exports are also saved as .zip, starting from Pc_Directory_File.
    ''' </summary>
    Private Function Get_Directory_file(ByRef fl As String) As Integer
        Dim dw As New SaveFileDialog
        dw.Filter = "Zip|*.zip"
        dw.Title = "Save Directory export file to..."
        dw.FileName = Pc_Directory_File
        If dw.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Get_Directory_file = -1
        Else
            If dw.FileName = "" Then
                Call MsgBox("Unable to continue as no filename was selected", MsgBoxStyle.Information, Pc)
                Get_Directory_file = -1
            Else
                fl = dw.FileName
                If File.Exists(fl) Then File.Delete(fl)
                Get_Directory_file = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Mailing exports are saved as .txt, starting from Pc_Mailing_list_File.
    ''' </summary>
    Private Function Get_Mailing_file(ByRef fl As String) As Integer
        Dim dw As New SaveFileDialog
        dw.Filter = "Txt|*.txt"
        dw.Title = "Save Mailing List export file to..."
        dw.FileName = Pc_Mailing_list_File
        If dw.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Get_Mailing_file = -1
        Else
            If dw.FileName = "" Then
                Call MsgBox("Unable to continue as no filename was selected", MsgBoxStyle.Information, Pc)
                Get_Mailing_file = -1
            Else
                fl = dw.FileName
                If File.Exists(fl) Then File.Delete(fl)
                Get_Mailing_file = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Unlike the others, the suggested name is a fixed literal rather than a shared setting.
    ''' </summary>
    Private Function Get_Smsglobal_upload_file(ByRef fl As String) As Integer
        Dim dw As New SaveFileDialog
        dw.Filter = "CSV|*.csv"
        dw.Title = "Save SmsGlobal 'CSV' Export File to.."
        dw.FileName = "Smsglobal_upload_list.csv"
        If dw.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Get_Smsglobal_upload_file = -1
        Else
            If dw.FileName = "" Then
                Call MsgBox("Unable to continue as no filename was selected", MsgBoxStyle.Information, Pc)
                Get_Smsglobal_upload_file = -1
            Else
                fl = dw.FileName
                If File.Exists(fl) Then File.Delete(fl)
                Get_Smsglobal_upload_file = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' The password box is usable only while protection is ticked. The process check reads it only
    ''' in that case.
    ''' </summary>
    Private Sub Secure_password_CheckedChanged_1(sender As Object, e As EventArgs) Handles Secure_password.CheckedChanged
        If Secure_password.Checked Then
            password.Enabled = True
        Else
            password.Enabled = False
        End If

    End Sub

    Private Sub Email_List_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Email_List.SelectedIndexChanged

    End Sub

    Private Sub TabControl_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl.SelectedIndexChanged
        ' The filter button is disabled on tabs 0, 1 and 5 and enabled on the others. Only
        ' Directory, Family File and Mailing go through Master_Table.
        If TabControl.SelectedIndex = 0 Or TabControl.SelectedIndex = 5 Or TabControl.SelectedIndex = 1 Then ' communicator 0, Smsglobal 1, weekly 5

            ToolStripButton_Filters.Enabled = False
        Else
            ToolStripButton_Filters.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The portrait list is usable only while portraits are included. Its ticks are kept while it
    ''' is disabled.
    ''' </summary>
    Private Sub include_portraits_CheckedChanged(sender As Object, e As EventArgs) Handles include_portraits.CheckedChanged
        If include_portraits.Checked Then
            portraits.Enabled = True
        Else
            portraits.Enabled = False
        End If
    End Sub

    Private Sub directory_password_option_CheckedChanged(sender As Object, e As EventArgs) Handles directory_password_option.CheckedChanged
        If directory_password_option.Checked Then
            directory_password.Enabled = True
        Else
            directory_password.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' One checkbox controls both the main-menu notice button and the display option.
    ''' </summary>
    Private Sub Include_Main_menu_notice_CheckedChanged(sender As Object, e As EventArgs) Handles Include_Main_menu_notice.CheckedChanged
        If Include_Main_menu_notice.Checked Then
            btn_Main.Enabled = True
            directory_display.Enabled = True
        Else
            btn_Main.Enabled = False
            directory_display.Enabled = False
        End If
    End Sub

    Private Sub btn_Main_Click(sender As Object, e As EventArgs) Handles btn_Main.Click
        Export_Pin_Memo.ShowDialog()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Btn_Notice.Click
        Export_Notice.ShowDialog()
    End Sub

    Private Sub Include_notice_CheckedChanged(sender As Object, e As EventArgs) Handles Include_notice.CheckedChanged
        If Include_notice.Checked Then
            Btn_Notice.Enabled = True
        Else
            Btn_Notice.Enabled = False
        End If
    End Sub

    Private Sub btn_remap_Click(sender As Object, e As EventArgs) Handles btn_remap.Click
        Export_remap.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds every weekly option list for the chosen project: financial and attendance groups,
    ''' then the start and finish dates.
    ''' </summary>
    Private Sub Output_project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Output_project.SelectedIndexChanged
        ' Index -1 occurs when the combo has no selection, for example while it is being cleared.
        ' The rebuild is skipped so ComboItemD is never asked for a missing item.
        If Output_project.SelectedIndex = -1 Then Exit Sub
        A_fin.Items.Clear()
        A_att.Items.Clear()
        ' The project id stored as the combo item's value is converted to Integer and put straight
        ' into the two queries.
        Dim w_project As Integer = CInt(ComboItemD(Output_project, Output_project.SelectedIndex))
        OpenSV("SELECT * FROM [qry_weekly_load_groups] WHERE [weekly_project_id]=" & w_project & ";")
        For nr = 0 To MaxRowSV
            ' group_type 1 rows go to the financial list and group_type 2 rows to the attendance
            ' list. Rows of any other type are not shown.
            If ViewSV("group_type", nr) = 1 Then
                Call ListBuild(A_fin, ViewSV("group1", nr), ViewSV("group_id", nr))
            End If
            If ViewSV("group_type", nr) = 2 Then
                Call ListBuild(A_att, ViewSV("group1", nr), ViewSV("group_id", nr))
            End If
        Next

        ' Both date combos hold the same dates. The start defaults to the first and the finish to
        ' the last, so with three dates the indexes are 0 and 2 and the default range covers every
        ' recorded week.
        output_records1.Items.Clear()
        output_records2.Items.Clear()
        OpenSV("SELECT * FROM [Qry_weekly_load_dates] WHERE [weekly_project_id]=" & w_project & ";")
        For nr = 0 To MaxRowSV
            output_records1.Items.Add(Date_Short_Time(ViewSV("weekly_date", nr)))
            output_records2.Items.Add(Date_Short_Time(ViewSV("weekly_date", nr)))
        Next
        If output_records1.Items.Count > 0 Then
            output_records1.SelectedIndex = 0
            output_records2.SelectedIndex = output_records1.Items.Count - 1
        End If

    End Sub

    ''' <summary>
    ''' Calendar-year mode turns on the year picker and turns off both date combos.
    ''' Roster_Date_Ausy_USA = 1 selects day-first text, so for a year Y the label reads 01/01/Y to
    ''' 31/12/Y, and otherwise 01/01/Y to 12/31/Y.
    ''' </summary>
    Private Sub a_records1_CheckedChanged(sender As Object, e As EventArgs) Handles a_records1.CheckedChanged
        If a_records1.Checked = True Then
            Label10.Enabled = True
            A_year.Enabled = True
            Label12.Enabled = False
            output_records1.Enabled = False
            Label13.Enabled = False
            output_records2.Enabled = False
            If Roster_Date_Ausy_USA = 1 Then
                ' The label uses Now.Year, not the year chosen in A_year, so it describes the
                ' current year even after another year is picked.
                date_label.Text = "01/01/" & Now.Year & " to " & Carriage_R & "31/12/" & Now.Year
            Else
                date_label.Text = "01/01/" & Now.Year & " to " & Carriage_R & "12/31/" & Now.Year
            End If
        End If
    End Sub

    ''' <summary>
    ''' Financial-year mode runs from July to June. Because + binds tighter than &amp;, Now.Year + 1
    ''' is added first. For a year Y the day-first label is 01/07/Y to 30/06/(Y+1).
    ''' </summary>
    Private Sub a_records2_CheckedChanged(sender As Object, e As EventArgs) Handles a_records2.CheckedChanged
        If a_records2.Checked = True Then
            Label10.Enabled = True
            A_year.Enabled = True
            Label12.Enabled = False
            output_records1.Enabled = False
            Label13.Enabled = False
            output_records2.Enabled = False
            If Roster_Date_Ausy_USA = 1 Then
                date_label.Text = "01/07/" & Now.Year & " to" & Carriage_R & "30/06/" & Now.Year + 1
            Else
                date_label.Text = "07/01/" & Now.Year & " to" & Carriage_R & "06/30/" & Now.Year + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Custom mode disables the year picker, enables both date combos and clears the range label,
    ''' since the combos show the dates themselves.
    ''' </summary>
    Private Sub a_records0_CheckedChanged(sender As Object, e As EventArgs) Handles a_records0.CheckedChanged
        If a_records0.Checked = True Then
            Label10.Enabled = False
            A_year.Enabled = False
            Label12.Enabled = True
            output_records1.Enabled = True
            Label13.Enabled = True
            output_records2.Enabled = True
            date_label.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The Add Report button is usable only while reports are included.
    ''' </summary>
    Private Sub Include_Report_CheckedChanged(sender As Object, e As EventArgs) Handles Include_Report.CheckedChanged
        If Include_Report.Checked Then
            btn_add_reports.Enabled = True
        Else
            btn_add_reports.Enabled = False
        End If
    End Sub

    Private Sub btn_add_reports_Click(sender As Object, e As EventArgs) Handles btn_add_reports.Click
        Export_Add_report.ShowDialog()
    End Sub

    Private Sub Getting_Started_Menu_Click(sender As Object, e As EventArgs) Handles Getting_Started_Menu.Click
        ToolBox_Help(Me.Tag, 6)
    End Sub

    ''' <summary>
    ''' Ticks every item in the lists tied to the entry's position in Item_list. Position 0 covers
    ''' both Communicator lists and position 4 covers both weekly lists. Position 3 and no selection
    ''' exit without change.
    ''' </summary>
    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        Dim w_list As Integer = Item_list.SelectedIndex
        Select Case w_list

            Case 0
                For i As Integer = 0 To Sms_list.Items.Count - 1
                    Sms_list.SetItemChecked(i, True)
                Next
                For i As Integer = 0 To Email_List.Items.Count - 1
                    Email_List.SetItemChecked(i, True)
                Next
            Case 1
                For i As Integer = 0 To Family_Directory_export.Items.Count - 1
                    Family_Directory_export.SetItemChecked(i, True)
                Next
            Case 2
                For i As Integer = 0 To Family_file_export.Items.Count - 1
                    Family_file_export.SetItemChecked(i, True)
                Next

            Case 4
                For i As Integer = 0 To A_fin.Items.Count - 1
                    A_fin.SetItemChecked(i, True)
                Next
                For i As Integer = 0 To A_att.Items.Count - 1
                    A_att.SetItemChecked(i, True)
                Next

            Case 5
                For i As Integer = 0 To Sms_list2.Items.Count - 1
                    Sms_list2.SetItemChecked(i, True)
                Next
            Case Else
                Exit Sub

        End Select

    End Sub

    ''' <summary>
    ''' Mirror of btn_tag_Click: it clears every tick in the same lists for the same positions and
    ''' ignores position 3 and no selection.
    ''' </summary>
    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        Dim w_list As Integer = Item_list.SelectedIndex
        Select Case w_list

            Case 0
                For i As Integer = 0 To Sms_list.Items.Count - 1
                    Sms_list.SetItemChecked(i, False)
                Next
                For i As Integer = 0 To Email_List.Items.Count - 1
                    Email_List.SetItemChecked(i, False)
                Next
            Case 1
                For i As Integer = 0 To Family_Directory_export.Items.Count - 1
                    Family_Directory_export.SetItemChecked(i, False)
                Next
            Case 2
                For i As Integer = 0 To Family_file_export.Items.Count - 1
                    Family_file_export.SetItemChecked(i, False)
                Next

            Case 4
                For i As Integer = 0 To A_fin.Items.Count - 1
                    A_fin.SetItemChecked(i, False)
                Next
                For i As Integer = 0 To A_att.Items.Count - 1
                    A_att.SetItemChecked(i, False)
                Next

            Case 5
                For i As Integer = 0 To Sms_list2.Items.Count - 1
                    Sms_list2.SetItemChecked(i, False)
                Next
            Case Else
                Exit Sub

        End Select
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Venue_Booking_Activate()
    End Sub


    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Help topic 7 is requested with the form's Tag, like the other help menu items, which use
        ' topics 1 to 6.
        ToolBox_Help(Me.Tag, 7)
    End Sub
End Class
