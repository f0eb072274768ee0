' Collects recipients from whichever form owns this one, lets the user compose an HTML message
' with attachments, and passes the result to a creation dialog that writes the emails into a send
' queue. The global Email_Mode, set before the form opens, decides which owner type is cast and
' read, and also sets the caption. Load reads the server and sender settings into private fields,
' and Shown fills the recipient grids once. Create_Emails checks those settings and the user's
' input, copies everything into shared globals, and only then opens C_Flexible_Email_Create. The
' editor content can also be saved and reloaded as a template file through a MailBee message. Most
' integer flags here use -1 for on and 0 for off, and dialogs report their outcome through globals
' such as pass1, pass10 and PassA.
Imports System.ComponentModel
Imports TXTextControl
Imports MailBee
Imports MailBee.SmtpMail
Imports MailBee.Mime
Imports System.Runtime.InteropServices
Imports System.IO

''' <summary>
''' Every recipient source reads Owner through a CType cast, so Owner must be the form type that
''' matches Email_Mode before Shown runs. With the wrong type the cast fails and load_People reports
''' the error through err.
''' </summary>
Public Class C_Flexible_Email_Control

    ''' <summary>
    ''' Set to -1 only while Email_List_Sorted pumps pending events, so Email_List_CellContentClick
    ''' ignores clicks raised while a sort settles and does not toggle tags or change the count.
    ''' </summary>
    Private sorting_list_manually As Integer
    ''' <summary>
    ''' Becomes -1 the first time the compose or attachment tab is chosen in Item_list.
    ''' Create_Emails reads it when Individual_Email_ID is above 0 and moves to the compose tab if
    ''' it is still 0.
    ''' </summary>
    Private text_tab_loaded As Integer
    ''' <summary>
    ''' Stays 0 until the compose tab is first opened, so the focus steps in
    ''' Item_list_SelectedIndexChanged run only on that first visit.
    ''' </summary>
    Private first_time As Integer

#Disable Warning IDE0044 ' Make Field is Read-Only Modifier
    ''' <summary>
    ''' Within this class it is only read by Send_Method_SelectedIndexChanged, where a non-zero
    ''' value keeps the [Given] placeholder button disabled in individual-email mode.
    ''' </summary>
    Dim family_group As Integer
#Enable Warning IDE0044 ' Make Field is Read-Only Modifier
#Disable Warning IDE0044 ' Make Field is Read-Only Modifier
    Dim Table1 As New DataTable
#Enable Warning IDE0044 ' Make Field is Read-Only Modifier
#Disable Warning IDE0044 ' Make Field is Read-Only Modifier
    ''' <summary>
    ''' Name of the template last saved or retrieved. When it is non-empty, Tool_Save_Record_Click
    ''' overwrites that template without asking for a name.
    ''' </summary>
    Dim saved_name As String
#Enable Warning IDE0044 ' Make Field is Read-Only Modifier
#Disable Warning IDE0044 ' Make Field is Read-Only Modifier
    Dim by_pass_reset As Integer
#Enable Warning IDE0044 ' Make Field is Read-Only Modifier
#Disable Warning IDE0044 ' Make Field is Read-Only Modifier
    ''' <summary>
    ''' Guards Main_Menu_Group_Email_Shown so recipients are loaded and the SMTP warning is shown
    ''' only on the first Shown event.
    ''' </summary>
    Dim loaded_record As Integer
#Enable Warning IDE0044 ' Make Field is Read-Only Modifier

    ''' <summary>
    ''' Server settings filled in by Load_In_Server_Details during Load. Create_Emails checks
    ''' several of them, and launch_Queue passes all of them, in the same order, to
    ''' Activate_Email_Queue.
    ''' </summary>
    Private Smtp_server As String
    Private Server_Authentication As Integer
    Private Mail_User_Name As String
    Private Mail_Password As String
    Private mail_Authentication As Integer
    Private Mail_Option As Integer
    Private Auto_Port_SSL As Integer
    Private SSL_Mode As Integer
    Private SSL_Option As Integer
    Private Port As Integer
    Private Chunking As Integer

    ''' <summary>
    ''' Sender identity and pacing settings loaded with the server settings. Create_Emails refuses
    ''' to run while Email_Address or Email_Name is empty.
    ''' </summary>
    Private Email_Address As String
    Private Email_Name As String
    Private Email_Delay As Integer
    Private Email_Delay_Email As String
    Private Email_delay_Time As String
    Private Email_Restriction As Integer
    Private Email_Restriction_Amount As Integer
    ''' <summary>
    ''' First argument to Activate_Email_Queue: 1 after Create and Send, so the queue starts sending
    ''' on its own; 0 from the Queue toolbar button.
    ''' </summary>
    Private Auto_Start_Send As Integer

    Private trackingForm = New email_Tracking_Control
    Private mem_family_group As Integer
    Private mem_email_mode As Integer

    Private Original_caption As String
    Private exit_program As Integer

#Region "Load People"

    ''' <summary>
    ''' Builds the two recipient grids from the owner form. Email_List rows are (tag, surname,
    ''' given, email) and start tagged; Email_Without rows hold only names. Modes 1 to 3 look up
    ''' each ticked registry row's email by its record id, modes 4, 5, 7, 8 and 9 read every row of
    ''' a booking grid, and the remaining modes add a single contact taken from the owner's text
    ''' boxes. cnt counts the rows added to Email_List and becomes the tag count shown to the user.
    ''' </summary>
    Public Sub load_People()
        Try

            ' CursorBusy has no matching CursorFree on the error path here;
            ' Main_Menu_Group_Email_Shown calls CursorFree after load_People returns in either
            ' case.
            CursorBusy()

            Dim data
            Dim Email As String, Surname As String, Given As String, cnt As Integer

            ' Any Email_Mode outside 1 to 15 adds nobody, which leaves the tag count at 0 and the
            ' tag buttons disabled.
            Select Case Email_Mode

                Case 1 'Commitment
                    ' OpenSV must run before the LRow calls below, which filter the table it
                    ' opens.
                    OpenSV("tbl_Registry_Commitment_table")

                    ' Column 0 of Commitment_find is the tick box, and only ticked rows are used.
                    ' Column 5 holds the record id used in the filter, and columns 3 and 4 hold
                    ' the surname and given name.
                    For x = 0 To CType(Owner, Registry_Find).Commitment_find.Rows.Count - 1
                        If CType(Owner, Registry_Find).Commitment_find(0, x).Value = True Then
                            ' LRow returns the rows matching the filter string. An empty result
                            ' skips this person without adding them to either grid.
                            data = DataRow_Retrieve_Data.LRow("Commitment_Record_id=" & CInt(CType(Owner, Registry_Find).Commitment_find(5, x).Value))
                            If data.length > 0 Then
                                Email = Vrow(data(0)("Email"))
                                Surname = CType(Owner, Registry_Find).Commitment_find(3, x).Value
                                Given = CType(Owner, Registry_Find).Commitment_find(4, x).Value

                                ' Len returns 0 for both an empty string and Nothing, so a missing
                                ' email in either form sends the person to Email_Without.
                                If Len(Email) > 0 Then
                                    Email_List.Rows.Add(True, Surname, Given, Email)
                                    cnt = cnt + 1
                                Else
                                    Email_Without.Rows.Add(Surname, Given)
                                End If


                            End If
                        End If
                    Next
                Case 2 'Marriage

                    ' Each ticked marriage row is checked twice, once for the groom and once for
                    ' the bride, and each half is classified on its own. For example, a ticked row
                    ' with a groom email and a blank bride email adds one row to Email_List and
                    ' one to Email_Without, and raises cnt by 1.
                    OpenSV("tbl_Registry_Marriage_table")

                    ' Marriage_Find keeps the record id in column 6, the groom's names in columns
                    ' 2 and 3, and the bride's names in columns 4 and 5.
                    For x = 0 To CType(Owner, Registry_Find).Marriage_Find.Rows.Count - 1
                        If CType(Owner, Registry_Find).Marriage_Find(0, x).Value = True Then
                            data = DataRow_Retrieve_Data.LRow("Marriage_Record_id=" & CInt(CType(Owner, Registry_Find).Marriage_Find(6, x).Value))

                            If data.length > 0 Then
                                Email = Vrow(data(0)("Groom_Email"))
                                Surname = CType(Owner, Registry_Find).Marriage_Find(2, x).Value
                                Given = CType(Owner, Registry_Find).Marriage_Find(3, x).Value

                                If Len(Email) > 0 Then
                                    Email_List.Rows.Add(True, Surname, Given, Email)
                                    cnt = cnt + 1
                                Else
                                    Email_Without.Rows.Add(Surname, Given)
                                End If

                                Email = Vrow(data(0)("Bride_Email"))
                                Surname = CType(Owner, Registry_Find).Marriage_Find(4, x).Value
                                Given = CType(Owner, Registry_Find).Marriage_Find(5, x).Value
                                If Len(Email) > 0 Then
                                    Email_List.Rows.Add(True, Surname, Given, Email)
                                    cnt = cnt + 1
                                Else
                                    Email_Without.Rows.Add(Surname, Given)
                                End If

                            End If
                        End If
                    Next

                Case 3 'Funeral
                    OpenSV("tbl_Registry_Funeral_table")

                    ' Funeral_Find keeps the record id in column 5 and the names in columns 2 and
                    ' 3, one place left of the commitment layout.
                    For x = 0 To CType(Owner, Registry_Find).Funeral_Find.Rows.Count - 1
                        If CType(Owner, Registry_Find).Funeral_Find(0, x).Value = True Then
                            data = DataRow_Retrieve_Data.LRow("Funeral_Record_id=" & CInt(CType(Owner, Registry_Find).Funeral_Find(5, x).Value))
                            If data.length > 0 Then
                                Email = Vrow(data(0)("Email"))
                                Surname = CType(Owner, Registry_Find).Funeral_Find(2, x).Value
                                Given = CType(Owner, Registry_Find).Funeral_Find(3, x).Value
                                If Len(Email) > 0 Then
                                    Email_List.Rows.Add(True, Surname, Given, Email)
                                    cnt = cnt + 1
                                Else
                                    Email_Without.Rows.Add(Surname, Given)
                                End If

                            End If
                        End If
                    Next
                Case 4 '  Confirmed bookings for a particular venue

                    ' Every grid row is read, not only ticked ones, using email column 12 and name
                    ' columns 13 and 14. A row is tagged only when all three values are present. A
                    ' row with both names but no email goes to Email_Without, and a row missing
                    ' either name is left out of both grids.
                    For x = 0 To CType(Owner, A_Venue_Booking).Booking_Grid.Rows.Count - 1
                        Surname = CType(Owner, A_Venue_Booking).Booking_Grid(13, x).Value
                        Given = CType(Owner, A_Venue_Booking).Booking_Grid(14, x).Value
                        Email = CType(Owner, A_Venue_Booking).Booking_Grid(12, x).Value
                        ' The non-short-circuit And evaluates all three Len calls, which is
                        ' harmless here because Len accepts Nothing.
                        If Len(Email) > 0 And Len(Surname) > 0 And Len(Given) > 0 Then
                            Email_List.Rows.Add(True, Surname, Given, Email)
                            cnt = cnt + 1
                        Else
                            If Len(Surname) > 0 And Len(Given) > 0 Then Email_Without.Rows.Add(Surname, Given)
                        End If
                    Next

                Case 5
                    ' Same rule as mode 4, but All_Booking_Grid has each column one place further
                    ' left: email in 11, surname in 12, given in 13.
                    For x = 0 To CType(Owner, A_Venue_Booking).All_Booking_Grid.Rows.Count - 1
                        Surname = CType(Owner, A_Venue_Booking).All_Booking_Grid(12, x).Value
                        Given = CType(Owner, A_Venue_Booking).All_Booking_Grid(13, x).Value
                        Email = CType(Owner, A_Venue_Booking).All_Booking_Grid(11, x).Value
                        If Len(Email) > 0 And Len(Surname) > 0 And Len(Given) > 0 Then
                            Email_List.Rows.Add(True, Surname, Given, Email)
                            cnt = cnt + 1
                        Else
                            If Len(Surname) > 0 And Len(Given) > 0 Then Email_Without.Rows.Add(Surname, Given)
                        End If
                    Next

                Case 6
                    ' Mode 6 adds the single booking contact without checking the email, so cnt is
                    ' always 1 and Email_Without stays empty, even when the contact's email is
                    ' blank.
                    Surname = Trim(CType(Owner, Make_Booking).Contact_Surname.Text)
                    Given = Trim(CType(Owner, Make_Booking).Contact_Given.Text)
                    Email = Trim(CType(Owner, Make_Booking).Contact_Email.Text)
                    Email_List.Rows.Add(True, Surname, Given, Email)
                    cnt = cnt + 1

                Case 7 'rooms
                    ' Same column layout and row rule as mode 4, read from a Dashboard_Venue_Room
                    ' owner.
                    For x = 0 To CType(Owner, Dashboard_Venue_Room).Booking_Grid.Rows.Count - 1
                        Surname = CType(Owner, Dashboard_Venue_Room).Booking_Grid(13, x).Value
                        Given = CType(Owner, Dashboard_Venue_Room).Booking_Grid(14, x).Value
                        Email = CType(Owner, Dashboard_Venue_Room).Booking_Grid(12, x).Value
                        If Len(Email) > 0 And Len(Surname) > 0 And Len(Given) > 0 Then
                            Email_List.Rows.Add(True, Surname, Given, Email)
                            cnt = cnt + 1
                        Else
                            If Len(Surname) > 0 And Len(Given) > 0 Then Email_Without.Rows.Add(Surname, Given)
                        End If
                    Next
                Case 8
                    ' Same column layout and row rule as mode 5, read from a
                    ' Dashboard_Venue_Global owner.
                    For x = 0 To CType(Owner, Dashboard_Venue_Global).All_Booking_Grid.Rows.Count - 1
                        Surname = CType(Owner, Dashboard_Venue_Global).All_Booking_Grid(12, x).Value
                        Given = CType(Owner, Dashboard_Venue_Global).All_Booking_Grid(13, x).Value
                        Email = CType(Owner, Dashboard_Venue_Global).All_Booking_Grid(11, x).Value
                        If Len(Email) > 0 And Len(Surname) > 0 And Len(Given) > 0 Then
                            Email_List.Rows.Add(True, Surname, Given, Email)
                            cnt = cnt + 1
                        Else
                            If Len(Surname) > 0 And Len(Given) > 0 Then Email_Without.Rows.Add(Surname, Given)
                        End If
                    Next

                Case 9
                    ' Same column layout and row rule as mode 5, read from a
                    ' View_all_Shared_Conflict owner.
                    For x = 0 To CType(Owner, View_all_Shared_Conflict).All_Booking_Grid.Rows.Count - 1
                        Surname = CType(Owner, View_all_Shared_Conflict).All_Booking_Grid(12, x).Value
                        Given = CType(Owner, View_all_Shared_Conflict).All_Booking_Grid(13, x).Value
                        Email = CType(Owner, View_all_Shared_Conflict).All_Booking_Grid(11, x).Value
                        If Len(Email) > 0 And Len(Surname) > 0 And Len(Given) > 0 Then
                            Email_List.Rows.Add(True, Surname, Given, Email)
                            cnt = cnt + 1
                        Else
                            If Len(Surname) > 0 And Len(Given) > 0 Then Email_Without.Rows.Add(Surname, Given)
                        End If
                    Next
                Case 10
                    ' Modes 10 and 11 work like mode 6, each with its own booking form type.
                    Surname = Trim(CType(Owner, Make_Booking_Conflict).Contact_Surname.Text)
                    Given = Trim(CType(Owner, Make_Booking_Conflict).Contact_Given.Text)
                    Email = Trim(CType(Owner, Make_Booking_Conflict).contact_email.Text)
                    Email_List.Rows.Add(True, Surname, Given, Email)
                    cnt = cnt + 1

                Case 11

                    Surname = Trim(CType(Owner, Make_Booking_Shared).Contact_Surname.Text)
                    Given = Trim(CType(Owner, Make_Booking_Shared).Contact_Given.Text)
                    Email = Trim(CType(Owner, Make_Booking_Shared).contact_email.Text)
                    Email_List.Rows.Add(True, Surname, Given, Email)
                    cnt = cnt + 1
                Case 12
                    ' Modes 12 to 15 each add one contact from Registry_Church fields: the
                    ' commitment contact, the groom, the bride, or the funeral contact's
                    ' relationship email. All of them are added without checking the email.
                    Surname = Trim(CType(Owner, Registry_Church).Comm_Surname.Text)
                    Given = Trim(CType(Owner, Registry_Church).Comm_Given.Text)
                    Email = Trim(CType(Owner, Registry_Church).comm_email.Text)
                    Email_List.Rows.Add(True, Surname, Given, Email)
                    cnt = cnt + 1
                Case 13
                    Surname = Trim(CType(Owner, Registry_Church).Groom_Surname.Text)
                    Given = Trim(CType(Owner, Registry_Church).Groom_Given.Text)
                    Email = Trim(CType(Owner, Registry_Church).Groom_Email.Text)
                    Email_List.Rows.Add(True, Surname, Given, Email)
                    cnt = cnt + 1

                Case 14

                    Surname = Trim(CType(Owner, Registry_Church).Bride_Surname.Text)
                    Given = Trim(CType(Owner, Registry_Church).Bride_Given.Text)
                    Email = Trim(CType(Owner, Registry_Church).Bride_Email.Text)
                    Email_List.Rows.Add(True, Surname, Given, Email)

                    cnt = cnt + 1

                Case 15
                    Surname = Trim(CType(Owner, Registry_Church).Funeral_Surname.Text)
                    Given = Trim(CType(Owner, Registry_Church).funeral_Given.Text)
                    Email = Trim(CType(Owner, Registry_Church).funeral_Relationship_Email.Text)
                    Email_List.Rows.Add(True, Surname, Given, Email)

                    cnt = cnt + 1
            End Select

            ' When every person has an email, Email_List is given a fixed height of 469 and the
            ' Email_Without grid stays empty.
            If Email_Without.Rows.Count = 0 Then Email_List.Height = 469

            ' This count is later kept in step one row at a time by Email_List_CellContentClick
            ' and recomputed by the tag-all and untag-all buttons.
            Tag_Amount.Text = cnt

            ' The tag and untag buttons are only useful when there is at least one row to act on.
            If Email_List.Rows.Count > 0 Then
                btn_tag.Enabled = True
                btn_untag.Enabled = True
            Else
                btn_tag.Enabled = False
                btn_untag.Enabled = False
            End If

            ' Clears the highlight the grid puts on its current row after rows are added, so no
            ' recipient looks selected when the form opens.
            If Email_List.Rows.Count > 0 Then
                If Email_List.CurrentRow.Index > -1 Then
                    Email_List.Rows(Email_List.CurrentRow.Index).Selected = False
                End If
            End If

            If Email_Without.Rows.Count > 0 Then
                If Email_Without.CurrentRow.Index > -1 Then
                    Email_Without.Rows(Email_Without.CurrentRow.Index).Selected = False
                End If
            End If

            CursorFree()

        Catch ex As Exception

            ' err takes a context label, the exception, a mail string and a flag. Any rows added
            ' before the failure stay in the grids.
            Dim mail As String = ""
            err("C Registry Email - Load People", ex, mail, 0)

        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Undoes the global flags that Load set while this form was open. The tracking and CC forms
    ''' are disposed so their default instances start fresh the next time they are used.
    ''' </summary>
    Private Sub Main_Menu_Group_Email_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Allow_family_to_be_added_to_list = 0
        Format_Enable_Family_Position = 0

        email_Tracking_Control.Dispose()
        Email_CC_Control.Dispose()
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes

    End Sub

    Private Sub Main_Menu_Group_Email_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Help for a key press is found through the form's Tag.
        LoadHelpKey(e, Me.Tag)

    End Sub

    ''' <summary>
    ''' Shows the active queue icon when any .Qml file is waiting. The error folder is counted only
    ''' when the to-send folder has none; for example, 0 files to send and 2 in the error folder
    ''' still gives the active icon.
    ''' </summary>
    Public Sub Check_for_Queue_files()
        Dim fileReaderCount As Integer = 0
        fileReaderCount = CountFiles(Email_To_Send_Path, "*.Qml")
        If fileReaderCount = 0 Then
            fileReaderCount = CountFiles(Email_Error_Send_Path, "*.Qml")
        End If
        If (fileReaderCount > 0) Then
            ToolStripButton_Queue.Image = My.Resources.Queue_Active
        Else
            ToolStripButton_Queue.Image = My.Resources.Queue_None
        End If

    End Sub

    ''' <summary>
    ''' The two scaling helpers surround InitializeComponent, so the rescale step works on controls
    ''' that exist only after InitializeComponent has run.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Main_Menu_Group_Email_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try

            ' Clears and resets the shared CC table so CC recipients from an earlier use of the
            ' form do not carry over. The CC button icon is later chosen from this table's row
            ' count.
            CC_Email_DataTable.Columns.Clear()
            CC_Email_DataTable.Reset()

            Find_Email_Signature_Document(Signature_Label)
            ' The caption depends only on Email_Mode. Modes 4 to 11 share the venue booking
            ' caption, and modes 12 to 15 reuse the registry captions of modes 1 to 3, with the
            ' bride mode 14 shown as weddings.
            Select Case Email_Mode
                Case 1
                    Me.Text = "Registry Commitment Email"
                Case 2
                    Me.Text = "Registry Weddings Email"
                Case 3
                    Me.Text = "Registry Funerals Email"
                Case 4
                    Me.Text = "Venue Booking Email"
                Case 5
                    Me.Text = "Venue Booking Email"
                Case 6
                    Me.Text = "Venue Booking Email"
                Case 7

                    Me.Text = "Venue Booking Email"
                Case 8

                    Me.Text = "Venue Booking Email"
                Case 9

                    Me.Text = "Venue Booking Email"
                Case 10
                    Me.Text = "Venue Booking Email"

                Case 11
                    Me.Text = "Venue Booking Email"

                Case 12
                    Me.Text = "Registry Commitment Email"
                Case 13
                    Me.Text = "Registry Weddings Email"
                Case 14
                    Me.Text = "Registry Weddings Email"
                Case 15
                    Me.Text = "Registry Funerals Email"

            End Select

            ' Stays -1 while this form is open and is set back to 0 in
            ' Main_Menu_Group_Email_FormClosed.
            Format_Enable_Family_Position = -1

            ' Hyperlink view starts on. The menu text names the action the next click will take,
            ' and View_HyperLinks_Click decides which way to toggle by looking for "ON" in that
            ' text.
            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"
            Hyper_link_view = -1

            ' The -1 argument is used when spelling is first set up here; Speller_Switch_Click
            ' later calls the same routine with 1.
            Spelling_Setup(Email_Text, Speller_Switch, -1)

            Check_for_Queue_files()

            ' The MailBee licence is set here, before save_email creates any Smtp object.
            Global.MailBee.Global.LicenseKey = Mailbee_license

            LoadHelp(Me)
            Email_List.Font = New Font("Arial", 10)
            Email_Without.Font = New Font("Arial", 10)

            Prepare_Tab(TabControl, 0)

            TabControl.Top = TabControl.Top - 4

            ' All setting fields are given to Load_In_Server_Details here. Create_Emails later
            ' checks some of them, and launch_Queue passes all of them on in the same order.
            Load_In_Server_Details(Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)

            ' Each list entry carries a Value1 that Item_list_SelectedIndexChanged uses directly
            ' as a TabControl page index. Entries and values must therefore stay in page order: 0
            ' for addresses, 1 for compose, 2 for attachments.
            Dim list_header() As String = {"Email Addresses", "Compose Email", "Add Attachments"}
            Dim list_data() As Integer = {0, 1, 2}
            Create_List(list_header, list_data, Item_list)

            ' The selected index (0 low, 1 normal, 2 high) is copied to Email_Priority by
            ' Create_Emails. Normal is the default.
            Email_Priotity.Items.Add("Low")
            Email_Priotity.Items.Add("Normal")
            Email_Priotity.Items.Add("High")
            Email_Priotity.SelectedIndex = 1

            ' The selected index is copied to Create_Method. Index 0 makes one email per person; 1
            ' and 2 make a single email to everyone, where Create_Emails warns that the [Surname]
            ' and [Given] placeholders will not be filled in.
            Send_Method.Items.Add("Create Individual Emails")
            Send_Method.Items.Add("Add 'Address' to the 'To' Field")
            Send_Method.Items.Add("Add 'Address' to the 'Bcc' Field")
            Send_Method.SelectedIndex = 0


            ' Tracking records are loaded before Check_for_tag, which reads
            ' Tracking_Datagridview_Global to choose the tracking icon.
            email_Tracking_Control.load_Records()
            Check_for_tag()

        Catch ex As Exception

            Dim mail As String = ""
            err("C Email Load", ex, mail, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Switches the tab to the chosen entry's value and sets the toolbar for that tab. Load is
    ''' enabled only on the addresses tab, Retrieve only on the compose tab, and Save only on the
    ''' compose tab when the text is not blank.
    ''' </summary>
    Private Sub Item_list_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Item_list.SelectedIndexChanged

        Dim selected As Integer = CType(Item_list.SelectedItem, ItemData).Value1
        TabControl.SelectedIndex = selected
        If selected = 0 Then ToolStripButton_Load.Enabled = True

        If selected = 1 Or selected = 2 Then
            ToolStripButton_Load.Enabled = False
            text_tab_loaded = -1
        End If

        If selected = 1 Then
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

        ' On the first visit, Email_Text gets focus before Subject, so the cursor ends up in the
        ' subject box.
        If selected = 1 Then
            If first_time = 0 Then
                first_time = -1
                Email_Text.Focus()
                Subject.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works with Email_Text_KeyPress: pressing Enter records paragraph values, and when the global
    ''' change flag is -1 they are restored on the next text change. The Save button then follows
    ''' whether the editor holds any text.
    ''' </summary>
    Private Sub Email_Text_Changed(sender As System.Object, e As System.EventArgs) Handles Email_Text.Changed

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
    ''' The [Given] and [Surname] buttons are enabled only for individual emails, because
    ''' Create_Emails warns that the placeholders are not filled in for the To and Bcc modes.
    ''' </summary>
    Private Sub Send_Method_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Send_Method.SelectedIndexChanged
        Select Case Send_Method.SelectedIndex
            Case 0

                If family_group = 0 Then ToolStripButton_Given.Enabled = True

                ToolStripButton_Surname.Enabled = True
            Case 1
                ToolStripButton_Given.Enabled = False
                ToolStripButton_Surname.Enabled = False
            Case 2
                ToolStripButton_Given.Enabled = False
                ToolStripButton_Surname.Enabled = False
        End Select

    End Sub

#Region "Clear Email"

    ''' <summary>
    ''' After confirmation, clears the read receipt, subject, attachments and body. Recipients,
    ''' priority and send method are kept.
    ''' </summary>
    Private Sub btn_Clear_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1_Clear.Click
        If MsgBox("Please confirm that you wish to clear this email", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
            ReadReceipt.Checked = False

            Subject.Text = ""
            Attachment_list.Items.Clear()
            btn_Remove.Enabled = False
            Email_Text.Text = ""
            Email_Text.Focus()
        End If
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

#End Region

#Region "Create"

    ''' <summary>
    ''' Called with typ 1 from Create and Send and typ 2 from Create only. A series of checks runs
    ''' in a fixed order, and each failure shows a message and returns before any global is set or
    ''' any email is written. The checks are: an SMTP server, credentials when authentication is on,
    ''' a port when automatic port is off, a sender address and name, at least one tagged recipient,
    ''' a subject, and attachment files that still exist.
    ''' </summary>
    Private Sub Create_Emails(typ As Integer)
        Try

            If Len(Smtp_server) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails as the setup of emails has not been completed." & Carriage_R_D & "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." & Carriage_R_D & "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" & Carriage_R_D & "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If

            Dim blank As Integer

            ' When Server_Authentication is -1, both the user name and the password are required;
            ' blank becomes -1 if either one is empty.
            If Server_Authentication = -1 Then
                If Len(Mail_User_Name) = 0 Then blank = -1
                If Len(Mail_Password) = 0 Then blank = -1
                If blank = -1 Then
                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails because the 'Username' or 'Password has not been entered in the email setup area." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Username' or 'Password has not been entered in the Cloud Guest Configuration setup area for Cloud." & Carriage_R_D & "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", MsgBoxStyle.Information, Pc)

                    End If
                    Exit Sub
                End If
            End If

            ' A port of 0 is rejected only when Auto_Port_SSL is 0; with automatic port selection
            ' the Port value is not checked.
            If Auto_Port_SSL = 0 Then

                If Port = 0 Then
                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails because the 'Port' number has not been entered in the email setup area." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Port' number has not been entered in the Cloud Guest Configuration setup area." & Carriage_R_D & "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", MsgBoxStyle.Information, Pc)

                    End If
                    Exit Sub
                End If
            End If

            If Len(Email_Address) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Email Address' has not been entered in the email setup area. This is the return email address people get in the emails sent from Pastoral Care." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." & Carriage_R_D & "Alternatively an email address can be setup in the security area of Pastoral Care so that a user who logs in can have their own personal email address attached to each email that leaves Pastoral Care.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Address' has not been entered in the Cloud Guest Configuration setup area. This is the return email address people get in the emails sent from Pastoral Care." & Carriage_R_D & "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configuration'", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If

            If Len(Email_Name) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Email Name' has not been entered in the email setup area. This is the name of the person sending a email so the people who receive emails know who it is from." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." & Carriage_R_D & "Alternatively a person can setup their own name in the security area of Pastoral Care so that a user who logs in can have their own name attached to each email that leaves Pastoral Care.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Name' has not been entered in the Cloud Guest Configuration setup area. This is the name of the person sending a email so the people who receive emails know who it is from." & Carriage_R_D & "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option.", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If

            ' Only in the single-email modes, a body containing [Surname] or [Given] prompts the
            ' user, and answering No abandons creation.
            If Send_Method.SelectedIndex > 0 Then
                If InStr(Email_Text.Text, "[Surname]") > 0 Or InStr(Email_Text.Text, "[Given]") > 0 Then
                    Dim msg As Integer
                    msg = MsgBox("You have chosen to send a single email to all selected people using the 'To' or 'Bcc' fields of the email, in this mode the replacement fields Surname & Given will not work, using these replacement fields only work when sending individual emails." & Carriage_R_D & "Do you wish to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                    If msg = vbNo Then Exit Sub
                End If
            End If

            Dim cnt As Integer = 0,
                attachment As String,
                main As Integer

            ' cnt is used only as a found flag here: it becomes -1 at the first tagged row, and 0
            ' afterwards means nobody is tagged.
            For main = 0 To Email_List.RowCount - 1
                If Email_List(0, main).Value = True Then
                    cnt = -1
                    Exit For
                End If
            Next
            If cnt = 0 Then
                MsgBox("Currently nobody has been selected to receive this email.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If


            If Len(Trim(Subject.Text)) = 0 Then
                MsgBox("Please enter a subject for this email before sending it.", MsgBoxStyle.Information, Pc)
                Subject.Focus()
                Exit Sub
            End If

            ' Each attachment path is checked in list order, and the first missing file stops
            ' creation with its name shown.
            If Attachment_list.Items.Count > 0 Then

                For main = 0 To Attachment_list.Items.Count - 1
                    attachment = Attachment_list.Items(main).ToString

                    If Not File.Exists(attachment) Then
                        MsgBox("The attachment '" & attachment & " cannot be found on this computer." & Carriage_R_D & "Please remove this attachment or place back the file into the attachment location before creating this email.", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                Next

            End If

            ' When Individual_Email_ID is above 0 and the compose tab has never been opened,
            ' selecting index 1 runs Item_list_SelectedIndexChanged before the body is saved.
            If Individual_Email_ID > 0 Then
                If text_tab_loaded = 0 Then
                    Item_list.SelectedIndex = 1
                End If
            End If

            ' These globals are read by C_Flexible_Email_Create, so they must all be set before
            ' its ShowDialog below.
            Email_Subject = Trim(Subject.Text)
            Email_Read_Receipt = ReadReceipt.Checked
            Email_Priority = Email_Priotity.SelectedIndex
            Create_Method = Send_Method.SelectedIndex

            ' Both memory strings are emptied first, and Email_Text.Save then writes the body into
            ' them, once as HTML and once as plain text.
            Email_Message_Memory = ""

            Email_Message_Plain_text_Memory = ""

            Email_Text.Save(Email_Message_Memory, StringStreamType.HTMLFormat)
            Email_Text.Save(Email_Message_Plain_text_Memory, StringStreamType.PlainText)

            ' The recipient grid and attachment list are handed to the creation dialog as shared
            ' globals rather than copied.
            Datagridview_Global = Email_List
            Global2_listbox = Attachment_list

            ' Korean_Conversion is applied only to the HTML body, not to the plain-text copy.
            Korean_Conversion(Email_Message_Memory)

            ' pass14 is cleared before Email_Sender_Setup runs, and a result of -1 abandons
            ' creation at this late stage.
            pass14 = 0
            If Email_Sender_Setup() = -1 Then Exit Sub

            CursorBusy()
            ' The creation dialog leaves pass10 at 0 when it finishes. Any other value takes the
            ' cancel branch, which tells the user that emails created so far remain in the queue.
            pass10 = 0
            C_Flexible_Email_Create.ShowDialog()

            If pass10 = 0 Then
                ' Create and Send starts the queue with automatic sending. Create only refreshes
                ' the queue icon and tells the user to dispatch later. When Network is non-zero,
                ' the message adds that the queued files are only on this computer.
                If typ = 1 Then
                    Auto_Start_Send = 1
                    launch_Queue()
                End If
                If typ = 2 Then
                    Check_for_Queue_files()
                    If Network = 0 Then
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." & Carriage_R_D & "To dispatch them press the 'Queue' button.", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." & Carriage_R_D & "To dispatch them press the 'Queue' button." & Carriage_R_D & "PLEASE NOTE - The emails created reside on this local computer, not on the network server, to access these emails waiting to be sent they must be accessed from this computer only", MsgBoxStyle.Information, Pc)
                    End If
                End If
            Else
                Check_for_Queue_files()
                MsgBox("Email creation has been canceled." & Carriage_R_D & "The emails created up to the point of cancellation are now sitting in the email 'Queue'", MsgBoxStyle.Information, Pc)
            End If

        Catch ex As Exception
            Dim mail As String = ""
            err("C Email Create", ex, mail, 0)
        End Try
    End Sub

#End Region

#Region "Launch Queue"

    ''' <summary>
    ''' Passes every loaded setting to Activate_Email_Queue, then starts Timer1. Timer1_Tick stops
    ''' the timer once Queue_Active.Dat is gone, and Create_and_Send_Click_1 treats a running timer
    ''' as a sign that the queue is still active.
    ''' </summary>
    Private Sub launch_Queue()

        Activate_Email_Queue(Auto_Start_Send, Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)
        Timer1.Enabled = True 'this is to check for new emails

    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Saves the subject and HTML body as a template file named from PassA with the .Erc extension
    ''' in Email_Path. Callers must set PassA first, either from the save dialog or from saved_name,
    ''' and they confirm any overwrite before calling. Images are imported into the message, and in
    ''' cloud mode the user may also upload the template.
    ''' </summary>
    Private Sub save_email()
        Try
            ' Cloud_Emails_Active is read before Cloud_Email_Template_Change_Update runs, so the
            ' cloud check further down uses the value from before that update.
            Dim cloud_server_setting As Integer = Cloud_Emails_Active

            Cloud_Email_Template_Change_Update()

            Dim SMTP As New SmtpMail.Smtp()

            ' Drops the last character of the edit path, so a folder path ending in a separator
            ' becomes the bare folder. That folder is then used to resolve the images that
            ' ImportRelatedFiles embeds by file name.
            Dim path As String = Left1(Email_Current_Edit_Path, Len(Email_Current_Edit_Path) - 1)
            SMTP.Message.Builder.RelatedFilesFolder = path

            Dim Out_msg As String = ""
            Email_Text.Save(Out_msg, StringStreamType.HTMLFormat)
            Korean_Conversion(Out_msg)

            SMTP.Message.Subject = Trim(Subject.Text)

            SMTP.BodyHtmlText = Out_msg

            SMTP.Message.ImportRelatedFiles(ImportRelatedFilesOptions.DetectFromFileName)

            ' Any existing template with this name is deleted first, so SaveMessage always writes
            ' a fresh file.
            If File.Exists(Email_Path & PassA & ".Erc") Then
                Kill(Email_Path & PassA & ".Erc")
            End If
            SMTP.Message.SaveMessage(Email_Path & PassA & ".Erc")

            ' Remembering the name makes later Save clicks overwrite this template silently.
            saved_name = PassA

            ' In cloud mode, a cloud setting of 0 only shows a message. Otherwise, if the user
            ' agrees, any old copy in the guest edit folder is deleted and the template is zipped
            ' for upload. A failure there shows a message and leaves the local save in place.
            If Cloud_Active = -1 Then
                If cloud_server_setting = 0 Then
                    MsgBox("Unable to add this Email Template to the Cloud network." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Email Templates enabled within its setup area." & Carriage_R_D & "To enable Email Templates over the Cloud network request the church office to enable this option in the Cloud Host program.", MsgBoxStyle.Information, Pc)
                Else
                    If MsgBox("Currently you are in Cloud mode and this Email Template has been saved locally" & Carriage_R_D & "Would you like this Email Template also updated at the church office?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then
                        Try
                            If File.Exists(Drop_Box_Guest_Edit_File_Folder & PassA & ".Erc") Then File.Delete(Drop_Box_Guest_Edit_File_Folder & PassA & ".Erc")
                            Zip_Up_file_Custom(Email_Path & PassA & ".Erc", PassA & ".Erc")

                        Catch ex As Exception
                            MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", MsgBoxStyle.Information, Pc)

                        End Try
                    End If
                End If
            End If
60:
        Catch ex As Exception
            Dim mail As String = ""
            err("C Save Email", ex, mail, 0)

        End Try

    End Sub

#End Region

#Region "Retrieve Email"

    ''' <summary>
    ''' Email_Retrieve sets pass1 to -1 on cancel and otherwise puts the template name in PassA. The
    ''' file's content replaces the editor text and its subject fills Subject. saved_name is set so
    ''' a later Save overwrites the retrieved template, and hyperlink highlighting is reapplied
    ''' according to the menu's check state.
    ''' </summary>
    Private Sub ToolStripButton_retrieve_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_retrieve.Click

        Try
            Email_Retrieve.ShowDialog()

            If pass1 = -1 Then Exit Sub
            Dim email_file As String = Email_Path & PassA & ".Erc"
            Dim loaded_subject As String = ""
            Dim current_edit_path As String = Email_Current_Edit_Path
            Load_In_Email(Email_Text, email_file, loaded_subject, current_edit_path, 0) 'fresh load in of the replaced template
            Me.Subject.Text = loaded_subject
            Me.ToolStripButton_Save.Enabled = True
            saved_name = PassA

            HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)

        Catch ex As Exception

            Dim mail As String = ""
            err("C Load Email", ex, mail, 0)

        End Try

    End Sub

#End Region

#Region "Add Image"

    ''' <summary>
    ''' Email_Image signals cancel with pass1 = 0, the opposite of Email_Retrieve, and otherwise
    ''' leaves the image file name in PassA.
    ''' </summary>
    Private Sub ToolStripButton_Image_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3_Image.Click
        Email_Image.ShowDialog()
        If pass1 = 0 Then Exit Sub

        Dim img As New TXTextControl.Image

        img.FileName = PassA
        ' The image is added at the current input position (-1), aligned left, and pushes
        ' surrounding text aside. Email_Text_ImageCreated then adjusts its settings.
        Email_Text.Images.Add(img, TXTextControl.HorizontalAlignment.Left, -1, ImageInsertionMode.DisplaceText)

    End Sub

#End Region

#Region "Format & Colours"

    ''' <summary>
    ''' The placeholder replaces any selected text. It is filled in per person only when emails are
    ''' created individually.
    ''' </summary>
    Private Sub ToolStripButton_Given_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Given.Click
        Email_Text.Selection.Text = "[Given]"
        Email_Text.Focus()
    End Sub

    Private Sub ToolStripButton_Surname_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Surname.Click
        Email_Text.Selection.Text = "[Surname]"
        Email_Text.Focus()
    End Sub

    ''' <summary>
    ''' Tables.GetItem returns Nothing when the cursor is not inside a table. This popup uses that
    ''' to enable Properties, Delete, Select and Split, with Split also requiring CanSplit.
    ''' </summary>
    Private Sub mnuTable_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable.DropDownOpening

        Dim tbl As TXTextControl.Table

        tbl = Email_Text.Tables.GetItem()

        mnuTable_Properties.Enabled = (Not (tbl) Is Nothing)

        If Not (tbl) Is Nothing Then
            'table found at the cursor position 
            mnuTable_Delete.Enabled = True
            mnuTable_Split.Enabled = tbl.CanSplit
            mnuTable_Select.Enabled = True
        Else
            'no table found at the cursor position 
            mnuTable_Delete.Enabled = False
            mnuTable_Split.Enabled = False
            mnuTable_Select.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Table insertion follows CanAdd at the cursor. Row and column insertion is disabled outside a
    ''' table and otherwise follows that table's Columns.CanAdd or Rows.CanAdd.
    ''' </summary>
    Private Sub mnuTable_Insert_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert.DropDownOpening

        'the user can insert a table if the cursor is in text 
        mnuTable_Insert_Table.Enabled = Email_Text.Tables.CanAdd

        Dim tbl As TXTextControl.Table

        ' the user may only change a table if a table is found  
        ' at the cursor position  
        tbl = Email_Text.Tables.GetItem()

        If (tbl) Is Nothing Then
            mnuTable_Insert_ColumnToTheLeft.Enabled = False
            mnuTable_Insert_ColumnToTheRight.Enabled = False
            mnuTable_Insert_RowAbove.Enabled = False
            mnuTable_Insert_RowBelow.Enabled = False
        Else
            mnuTable_Insert_ColumnToTheLeft.Enabled = tbl.Columns.CanAdd
            mnuTable_Insert_ColumnToTheRight.Enabled = tbl.Columns.CanAdd
            mnuTable_Insert_RowAbove.Enabled = tbl.Rows.CanAdd
            mnuTable_Insert_RowBelow.Enabled = tbl.Rows.CanAdd
        End If

    End Sub

    ''' <summary>
    ''' The insert dialog is given the editor through its tx field and adds the table to it.
    ''' </summary>
    Private Sub mnuTable_Insert_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_Table.Click

        ' open the table insertion dialog 
        Dim iTable As New frmInsertTable

        iTable.tx = Email_Text
        iTable.ShowDialog()
    End Sub

    ''' <summary>
    ''' The insert and delete handlers below call GetItem without a null check. They rely on their
    ''' popups having disabled them when the cursor is outside a table.
    ''' </summary>
    Private Sub mnuTable_Insert_ColumnToTheLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheLeft.Click

        Email_Text.Tables.GetItem().Columns.Add(TableAddPosition.Before)

    End Sub

    Private Sub mnuTable_Insert_ColumnToTheRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_ColumnToTheRight.Click

        Email_Text.Tables.GetItem().Columns.Add(TableAddPosition.After)

    End Sub

    Private Sub mnuTable_Insert_RowAbove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowAbove.Click

        Email_Text.Tables.GetItem().Rows.Add(TableAddPosition.Before, 1)

    End Sub

    Private Sub mnuTable_Insert_RowBelow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Insert_RowBelow.Click

        Email_Text.Tables.GetItem().Rows.Add(TableAddPosition.After, 1)

    End Sub

    ''' <summary>
    ''' Whole-table deletion is tied to Columns.CanRemove. The entire-row and entire-column cell
    ''' items are only updated when a table is found, so outside a table they keep their previous
    ''' state.
    ''' </summary>
    Private Sub mnuTable_Delete_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete.DropDownOpening

        Dim tbl As TXTextControl.Table = Email_Text.Tables.GetItem()

        If (tbl) Is Nothing Then

            mnuTable_Delete_Table.Enabled = False
            mnuTable_Delete_Column.Enabled = False
            mnuTable_Delete_Rows.Enabled = False
            mnuTable_Delete_Cells.Enabled = False

        Else

            mnuTable_Delete_Table.Enabled = tbl.Columns.CanRemove
            mnuTable_Delete_Column.Enabled = tbl.Columns.CanRemove
            mnuTable_Delete_Rows.Enabled = tbl.Rows.CanRemove
            mnuTable_Delete_Cells.Enabled = tbl.Cells.CanRemove

            mnuTable_Delete_Cells_entireColumn.Enabled = tbl.Columns.CanRemove
            mnuTable_Delete_Cells_entireRow.Enabled = tbl.Rows.CanRemove
        End If

    End Sub

    ''' <summary>
    ''' Removes the table at the current input position.
    ''' </summary>
    Private Sub mnuTable_Delete_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Table.Click
        Email_Text.Tables.Remove()
    End Sub

    Private Sub mnuTable_Delete_Column_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Column.Click
        Email_Text.Tables.GetItem().Columns.Remove()
    End Sub

    Private Sub mnuTable_Delete_Rows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Rows.Click
        Email_Text.Tables.GetItem().Rows.Remove()
    End Sub


    Private Sub mnuTable_Delete_Cells_shiftLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_shiftLeft.Click

        ' delete cells and shift left 
        Email_Text.Tables.GetItem().Cells.Remove()

    End Sub

    ''' <summary>
    ''' Removes whole rows, the same action as Delete Rows.
    ''' </summary>
    Private Sub mnuTable_Delete_Cells_entireRow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_entireRow.Click

        ' delete the selected cells and shift up 
        Email_Text.Tables.GetItem().Rows.Remove()

    End Sub

    Private Sub mnuTable_Delete_Cells_entireColumn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Delete_Cells_entireColumn.Click

        ' delete the selected cells and shift left 
        Email_Text.Tables.GetItem().Columns.Remove()

    End Sub

    Private Sub mnuTable_Merge_Cells_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' merge the Selected Cells 
        Email_Text.Tables.GetItem().MergeCells()

    End Sub

    Private Sub mnuTable_Split_Cells_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' split the selected Cells
        Email_Text.Tables.GetItem().SplitCells()

    End Sub

    Private Sub mnuTable_Split_Above_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Above.Click

        ' split the table above the cursor position 
        Email_Text.Tables.GetItem().Split(TableAddPosition.Before)

    End Sub

    Private Sub mnuTable_Split_Below_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Split_Below.Click

        ' split the table below the cursor position 
        Email_Text.Tables.GetItem().Split(TableAddPosition.After)

    End Sub

    ''' <summary>
    ''' Row, cell and column items are enabled separately, because the cursor can be inside a table
    ''' while GetItem for one of those parts returns Nothing.
    ''' </summary>
    Private Sub mnuTable_Select_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select.DropDownOpening

        Dim tbl As TXTextControl.Table = Nothing
        Dim tblRow As TableRow = Nothing
        Dim tblCell As TableCell = Nothing
        Dim tblColumn As TableColumn = Nothing

        ' retrieve the currently selected table 
        tbl = Email_Text.Tables.GetItem()

        If Not (tbl) Is Nothing Then

            tblRow = tbl.Rows.GetItem()
            tblCell = tbl.Cells.GetItem()
            tblColumn = tbl.Columns.GetItem()

        End If

        mnuTable_Select_Table.Enabled = (Not (tbl) Is Nothing)
        mnuTable_Select_Row.Enabled = (Not (tblRow) Is Nothing)
        mnuTable_Select_Cell.Enabled = (Not (tblCell) Is Nothing)
        mnuTable_Select_Column.Enabled = (Not (tblColumn) Is Nothing)

    End Sub

    Private Sub mnuTable_Select_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Table.Click

        Email_Text.Tables.GetItem().Select()

    End Sub

    Private Sub mnuTable_Select_Row_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Row.Click
        Email_Text.Tables.GetItem().Rows.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Column_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Column.Click
        Email_Text.Tables.GetItem().Columns.GetItem().Select()
    End Sub

    Private Sub mnuTable_Select_Cell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Select_Cell.Click
        Email_Text.Tables.GetItem().Cells.GetItem().Select()
    End Sub

    Private Sub mnuTable_GridLines_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Email_Text.Tables.GridLines = Not Email_Text.Tables.GridLines
    End Sub


    Private Sub mnuTable_Properties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTable_Properties.Click
        Email_Text.TableFormatDialog()
    End Sub


#End Region

#Region "Colours"
    ''' <summary>
    ''' Set_TextControl_Colour takes 0 for text colour and 1 for background colour; the context menu
    ''' handlers use the same codes. Focus goes back to the editor afterwards.
    ''' </summary>
    Private Sub TextColourToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TextColourToolStripMenuItem.Click
        Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()
    End Sub

    Private Sub TextBackgroundColourToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TextBackgroundColourToolStripMenuItem.Click
        Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub

#End Region

#Region "Attachment"

    ''' <summary>
    ''' Opens the file chooser in the last attachment folder, or in local_Data_Saving_Folder when
    ''' none is remembered. The chosen file's folder is kept in memory and written to
    ''' Email_Attachment.dat, and any failure while writing that file is ignored. A path already in
    ''' the list is rejected.
    ''' </summary>
    Private Sub bnt_Attachment_Click(sender As System.Object, e As System.EventArgs) Handles bnt_Attachment.Click

        Try
            Dim fname As String
            Using openFileDialog1 As OpenFileDialog = New OpenFileDialog()

            Try
                If Len(Email_Attachment_Path) > 0 Then
                    openFileDialog1.InitialDirectory = Email_Attachment_Path
                Else
                    openFileDialog1.InitialDirectory = local_Data_Saving_Folder
                End If
            Catch ex As Exception
                openFileDialog1.InitialDirectory = local_Data_Saving_Folder
            End Try
            openFileDialog1.Title = "Select File to add as attachment"

            ' Exit Sub inside the Using block still disposes the dialog.
            If openFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
            If openFileDialog1.FileName = "" Then
                MsgBox("Unable to attach a file as no file has been selected.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            fname = openFileDialog1.FileName

            Try
                Email_Attachment_Path = System.IO.Path.GetDirectoryName(fname)

                If File.Exists(local_setting_path & "Email_Attachment.dat") Then File.Delete(local_setting_path & "Email_Attachment.dat")
                Dim writer As StreamWriter = New StreamWriter(local_setting_path & "Email_Attachment.dat")
                writer.WriteLine(Email_Attachment_Path)
                writer.Close()
                writer.Dispose()

            Catch ex As Exception

            End Try

            ' Duplicate check by comparing the full path against each listed item; the first match
            ' stops the add.
            For X = 0 To Attachment_list.Items.Count - 1
                If Attachment_list.Items(X) = fname Then
                    MsgBox("Unable to add this attachment as the attachment has already been added", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            Next
            Attachment_list.Items.Add(fname)

            btn_Remove.Enabled = True
            End Using

        Catch ex As Exception

            Dim mail As String = ""
            err("C Add Email Attachment", ex, mail, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Remove is disabled again when the last attachment is removed, matching the state set by
    ''' btn_Clear_Click.
    ''' </summary>
    Private Sub btn_Remove_Click(sender As System.Object, e As System.EventArgs) Handles btn_Remove.Click
        If Attachment_list.SelectedIndex = -1 Then
            MsgBox("Please select which attachment you would like to remove first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        Attachment_list.Items.Remove(Attachment_list.SelectedItem)
        If Attachment_list.Items.Count = 0 Then btn_Remove.Enabled = False

    End Sub

#End Region

    ''' <summary>
    ''' Opening the queue from the toolbar passes 0 through Auto_Start_Send, so the queue opens
    ''' without starting to send.
    ''' </summary>
    Private Sub ToolStripButton_Queue_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Queue.Click
        Auto_Start_Send = 0
        launch_Queue()
    End Sub


    Private Sub TabPage3_Click(sender As System.Object, e As System.EventArgs) Handles TabPage3.Click

    End Sub

    ''' <summary>
    ''' The tracking dialog can change the ticked rows, so the icon is refreshed when the dialog
    ''' closes.
    ''' </summary>
    Private Sub ToolStripButton1_tracking_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1_tracking.Click
        email_Tracking_Control.ShowDialog()
        Check_for_tag()

    End Sub

    ''' <summary>
    ''' The icon is active when any row of Tracking_Datagridview_Global has column 0 ticked, and the
    ''' search stops at the first ticked row.
    ''' </summary>
    Public Sub Check_for_tag()
        Dim found As Integer
        For X = 0 To Tracking_Datagridview_Global.Rows.Count - 1
            If Tracking_Datagridview_Global.Rows(X).Cells(0).Value = True Then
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
    ''' Keeps the editor page 190 wider than the form. Shown calls this once with Dummy, so the
    ''' width is set before the user resizes anything.
    ''' </summary>
    Private Sub B_Flexible_Email_Control_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        Email_Text.PageSize.Width = Me.Width + 190
        Email_Text.Refresh()
    End Sub

    ''' <summary>
    ''' Recipients are loaded here rather than in Load, and only once, guarded by loaded_record.
    ''' CursorFree runs on every Shown and releases the busy cursor that load_People sets, even when
    ''' load_People failed.
    ''' </summary>
    Private Sub Main_Menu_Group_Email_Shown(sender As System.Object, e As System.EventArgs) Handles MyBase.Shown
        B_Flexible_Email_Control_Resize(sender, Dummy)
        If loaded_record = 0 Then
            loaded_record = -1

            load_People()

            If Len(Smtp_server) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails as the setup of emails has not been completed." & Carriage_R_D & "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." & Carriage_R_D & "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" & Carriage_R_D & "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, Pc)
                End If
            End If
            Email_Text.Focus()
        End If

        CursorFree()

    End Sub

    ''' <summary>
    ''' A running Timer1 means the queue was launched and its Queue_Active.Dat file was still
    ''' present at the last tick. The message only warns, and creation still goes ahead.
    ''' </summary>
    Private Sub Create_and_Send_Click_1(sender As System.Object, e As System.EventArgs) Handles Create_and_Send.Click

        If Timer1.Enabled = True Then
            MsgBox("Currently the 'Email Queue' program is active." & Carriage_R_D & "If you want to send an email directly to the internet now then please shut down the Email Queue program first, if you don't shut it down the emails you are about to create will be added to the Email Queue waiting to be sent, to see them after creating them please press the Re Load option in the Email Queue program." & Carriage_R_D & "If the Email Queue is not active then to reset the program so this message doesn't appear enter the Queue program by pressing the Queue button in the toolbar then exit the 'Queue' program to force a reset.", MsgBoxStyle.Information, Pc)
        End If


        Create_Emails(1)

    End Sub

    Private Sub Create_only_Click(sender As System.Object, e As System.EventArgs) Handles Create_only.Click
        Create_Emails(2)

    End Sub

    ''' <summary>
    ''' The queue is treated as finished once Queue_Active.Dat disappears from Email_Data_Path. The
    ''' icon is then refreshed and polling stops.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick

        Dim queue_file As String = Email_Data_Path & "Queue_Active.Dat"
        If Not File.Exists(queue_file) Then
            Check_for_Queue_files()
            Timer1.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Passes 1, unlike the -1 used during Load.
    ''' </summary>
    Private Sub Speller_Switch_Click(sender As System.Object, e As System.EventArgs) Handles Speller_Switch.Click
        Spelling_Setup(Email_Text, Speller_Switch, 1)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub

    ''' <summary>
    ''' After the hyperlink dialog closes, highlighting is reapplied according to the menu's check
    ''' state so a new link shows straight away.
    ''' </summary>
    Private Sub Create_Hyperlink_Click(sender As System.Object, e As System.EventArgs) Handles Create_Hyperlink.Click
        Dim str As New Email_Hyperlinks
        str.tx = Email_Text
        str.ShowDialog()

        HighlightHyperlinks(Email_Text, View_HyperLinks.Checked)

    End Sub

    Private Sub Edit_hyperlink_Click(sender As System.Object, e As System.EventArgs) Handles Edit_hyperlink.Click

        Dim str As New Email_Hyperlinks
        str.tx = Email_Text
        str.ShowDialog()
    End Sub

    Private Sub View_HyperLinks_Click(sender As System.Object, e As System.EventArgs) Handles View_HyperLinks.Click

        If InStr(View_HyperLinks.Text, "ON") > 0 Then
            Hyper_link_view = -1
            View_HyperLinks.Text = "Turn Hyperlink View 'OFF'"

            HighlightHyperlinks(Email_Text, True)

        Else
            Hyper_link_view = 0
            View_HyperLinks.Text = "Turn Hyperlink View 'ON'"

            HighlightHyperlinks(Email_Text, False)

        End If
    End Sub

    Private Sub ToolStripDropDown_HyperLink_DropDownOpening(sender As System.Object, e As System.EventArgs) Handles ToolStripDropDown_HyperLink.DropDownOpening
        ' Exactly one of the two items is enabled. Edit is enabled when the cursor is on a
        ' hypertext or document link, and Create when it is on neither.
        Edit_hyperlink.Enabled = Not (Email_Text.HypertextLinks.GetItem() Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing)
        ' create Hyperlink 
        Create_Hyperlink.Enabled = (Email_Text.HypertextLinks.GetItem() Is Nothing And Email_Text.DocumentLinks.GetItem() Is Nothing)

    End Sub

    Private Sub Email_Text_HypertextLinkClicked(ByVal sender As Object, ByVal e As TXTextControl.HypertextLinkEventArgs) Handles Email_Text.HypertextLinkClicked

        Dim str As New Email_Hyperlinks
        str.tx = Email_Text
        str.ShowDialog()

    End Sub

    ''' <summary>
    ''' After the user dictionary changes, the body is checked for spelling again so the marks match
    ''' the new dictionary.
    ''' </summary>
    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()
        Redo_spelling_check(Email_Text)

    End Sub

    ''' <summary>
    ''' Runs over every image in the editor on each new image, so earlier images are set again too.
    ''' AsCharacter images are skipped, and any exception is ignored so image creation is never
    ''' interrupted.
    ''' </summary>
    Private Sub Email_Text_ImageCreated(sender As Object, e As ImageEventArgs) Handles Email_Text.ImageCreated
        Try
            Dim m As FrameBaseCollection.FrameBaseEnumerator = Email_Text.Images.GetEnumerator
            Do While m.MoveNext
                Dim img As TXTextControl.Image = m.Current
                Select Case img.InsertionMode.ToString
                    Case "AsCharacter" ' dont do for floating in text images as this facility dont work with floating ones
                    Case Else
                        img.SaveMode = SaveMode.AsReference
                        img.Sizeable = True 'this is what enables you to change size on the window
                        img.ExportFilterIndex = 2 'save as PNG, full size now
                        img.InsertionMode = InsertionMode.FrontOfText 'So any image is always above any text if it overlaps existing text
                End Select
            Loop
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Email_Text_ImageMoved(sender As Object, e As ImageEventArgs) Handles Email_Text.ImageMoved
        Email_Text.Refresh()
    End Sub

    ''' <summary>
    ''' Moves the cursor to the end of the text and inserts there, so text is always appended.
    ''' </summary>
    Private Sub TX(txt As String)

        Email_Text.Selection.Start = Len(Email_Text.Text)
        Email_Text.Selection.Text = txt

    End Sub
    ''' <summary>
    ''' Moves the cursor to the end before choosing one of three Arial sizes by typ. A typ outside 1
    ''' to 3 only moves the cursor.
    ''' </summary>
    Private Sub fnt(typ As Integer)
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
    ''' Moves the cursor to the end before choosing one of three text colours by typ.
    ''' </summary>
    Private Sub Cl(typ As Integer)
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
    ''' Inserts cnt line breaks at the current cursor position; a cnt of 0 or less inserts nothing.
    ''' </summary>
    Private Sub CR(cnt As Integer)
        For cntr As Integer = 1 To cnt
            Email_Text.Selection.Text = vbNewLine
        Next
    End Sub

    ''' <summary>
    ''' Sets bold and italic on the selection: 1 for neither, 2 for bold, 3 for italic, 4 for both.
    ''' Other values change nothing.
    ''' </summary>
    Private Sub Styl(type As Integer)
        Select Case type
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

    Private Sub btn_details_edit_Click(sender As System.Object, e As System.EventArgs)
        pass12 = 78

        Pre_Flight_Manual_Report.ShowDialog()
        pass12 = 0

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

#Region "ToolStrip Save"

    ''' <summary>
    ''' Once a name is known, saves under it without asking. Otherwise the name dialog repeats until
    ''' the name is new, or until the user answers No to choosing a different name, which overwrites
    ''' the existing file. For example, typing an existing name and answering Yes reopens the
    ''' dialog; answering No saves over that file. pass1 = -1 cancels at any point.
    ''' </summary>
    Private Sub Tool_Save_Record_Click(sender As System.Object, e As System.EventArgs) Handles Tool_Save_Record.Click
        pass1 = 0
        Dim con As Integer = 0
        If Len(saved_name) > 0 Then con = -1

        If con = 0 Then

            Do
                Email_Save.ShowDialog()
                If pass1 = -1 Then Exit Sub
                If File.Exists(Email_Path & PassA & ".Erc") Then
                    If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = vbNo Then
                        Exit Do
                    End If
                Else
                    Exit Do
                End If
            Loop

        Else
            PassA = saved_name
        End If

        save_email()

    End Sub

    ''' <summary>
    ''' Always asks for a name, using the same loop as Save, even when a template is already loaded.
    ''' </summary>
    Private Sub Tool_Save_As_Click(sender As System.Object, e As System.EventArgs) Handles Tool_Save_As.Click
        Do
            Email_Save.ShowDialog()
            If pass1 = -1 Then Exit Sub
            If File.Exists(Email_Path & PassA & ".Erc") Then
                If MsgBox("The entered name '" & PassA & "' already exists." & Carriage_R_D & "Save under a different name?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = vbNo Then
                    Exit Do
                End If
            Else
                Exit Do
            End If
        Loop

        save_email()

    End Sub

#End Region

#Region "Right Click Clipboard"

    ''' <summary>
    ''' Cut and Copy both follow CanCopy. Search needs some text. The Undo and Redo captions name
    ''' the action the editor would reverse or repeat.
    ''' </summary>
    Private Sub ContextMenu_Objects_Opening(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles ContextMenu_Clipboard.Opening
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
        Context_Undo.Text = "Undo " + Email_Text.UndoActionName
        Context_Redo.Text = "Redo " + Email_Text.RedoActionName

    End Sub

    Private Sub Context_Cut_Click(sender As System.Object, e As System.EventArgs) Handles Context_Cut.Click
        Email_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As System.Object, e As System.EventArgs) Handles Context_Copy.Click
        Email_Text.Copy()
    End Sub
    ''' <summary>
    ''' Focus returns to the editor first so the paste goes into it.
    ''' </summary>
    Private Sub Context_Paste_Click(sender As System.Object, e As System.EventArgs) Handles Context_Paste.Click
        Email_Text.Focus()
        Email_Text.Paste()
    End Sub
    Private Sub Context_Undo_Click(sender As System.Object, e As System.EventArgs) Handles Context_Undo.Click
        Email_Text.Undo()
    End Sub

    Private Sub Context_Redo_Click(sender As System.Object, e As System.EventArgs) Handles Context_Redo.Click
        Email_Text.Redo()
    End Sub

    Private Sub Context_Search_Click(sender As System.Object, e As System.EventArgs) Handles Context_Search.Click
        Email_Text.Find()
    End Sub

    Private Sub Context_Colour_Click(sender As System.Object, e As System.EventArgs) Handles Context_Colour.Click
        Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()

    End Sub

    Private Sub Context_Background_Click(sender As System.Object, e As System.EventArgs) Handles Context_Background.Click
        Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub

#End Region

    ''' <summary>
    ''' Toggles the tag in column 0 and moves the count by one. A row can be tagged only when column
    ''' 1, the surname, is not empty. Clicks in other columns and clicks that arrive while sorting
    ''' are ignored.
    ''' </summary>
    Private Sub Email_List_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Email_List.CellContentClick
        If sorting_list_manually = -1 Then Exit Sub
        If Email_List.CurrentCell.ColumnIndex = 0 Then
            If Email_List.CurrentRow.Index > -1 Then
                If Len(Email_List(1, Email_List.CurrentRow.Index).Value) > 0 Then
                    If Email_List(0, Email_List.CurrentRow.Index).Value = False Then
                        Email_List(0, Email_List.CurrentRow.Index).Value = True
                        Tag_Amount.Text = Val(Tag_Amount.Text) + 1
                    Else
                        Email_List(0, Email_List.CurrentRow.Index).Value = False
                        Tag_Amount.Text = Val(Tag_Amount.Text) - 1
                    End If
                Else
                    MsgBox("Unable to Tag this person as a email address is not available for them.", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' After the default signature is chosen, the label shows it, or is cleared when no signature
    ''' is set.
    ''' </summary>
    Private Sub ToolStripButton_Sign_Off_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton_Signature.Click
        Set_Dafault.ShowDialog()
        If Len(Default_Signature) > 0 Then
            Signature_Label.Text = "Signature = " + Default_Signature
        Else
            Signature_Label.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' While the flag is -1, DoEvents processes any pending click messages from the sort, so
    ''' Email_List_CellContentClick ignores them.
    ''' </summary>
    Private Sub Email_List_Sorted(sender As Object, e As EventArgs) Handles Email_List.Sorted
        sorting_list_manually = -1
        Application.DoEvents()
        sorting_list_manually = 0

    End Sub

    Private Sub TabPage1_Click(sender As Object, e As EventArgs) Handles TabPage1.Click

    End Sub

    ''' <summary>
    ''' Tags every row whose column 1 is not empty and recomputes the count from zero. For example,
    ''' 5 rows with one blank surname gives a count of 4.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        Dim cnt As Integer = 0

        For x = 0 To Email_List.RowCount - 1
            If Len(Email_List(1, x).Value) > 0 Then
                Email_List(0, x).Value = True
                cnt = cnt + 1
            End If
        Next
        Tag_Amount.Text = cnt
    End Sub

    ''' <summary>
    ''' Untags every row and sets the count to 0.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For x = 0 To Email_List.RowCount - 1
            Email_List(0, x).Value = False
        Next
        Tag_Amount.Text = 0
    End Sub

    Private Sub Email_Text_Click(sender As Object, e As EventArgs) Handles Email_Text.Click

    End Sub

    ''' <summary>
    ''' Enter (character code 13) records the paragraph values that Email_Text_Changed restores when
    ''' the global change flag is -1.
    ''' </summary>
    Private Sub Email_Text_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Email_Text.KeyPress

        If Asc(e.KeyChar) = 13 Then
            TX_Get_Pargraph_Change_Values(Email_Text)

        End If
    End Sub

    ''' <summary>
    ''' The CC dialog edits the shared CC table, and the icon then shows whether any CC rows exist.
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
