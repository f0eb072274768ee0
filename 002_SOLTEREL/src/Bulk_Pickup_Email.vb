' Builds a bulk email to the pickup people linked to a department's class students, then queues it
' and optionally sends it. On load the form reads the mail server settings into its own fields,
' and every later check and queue launch reads those fields. The first Shown event sets the loaded
' flag and fills the recipient grid. Until that flag is set, the department, class, sort and
' duplicate handlers skip reloading. Create_Emails checks the settings, subject and attachments,
' and puts the message, grid and send option into shared globals. It then runs the shared create
' dialog, and the Queue button or the auto-send path dispatches the result.
Imports System.IO
Imports System.ComponentModel
Imports System.Windows.Forms.DataGridView
Imports MailBee.SmtpMail
Imports TXTextControl
Imports MenuItem = System.Windows.Forms.MenuItem
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports System.Data.SqlClient

Public Class Bulk_Pickup_Email
    ''' <summary>
    ''' Both selection memories start at -1, which no real selection matches. The first department
    ''' or class choice therefore always counts as a change.
    ''' </summary>
    Private Department_Class_memory As Integer = -1
    Private Department_Choice_memory As Integer = -1
    Dim Student_id As Integer
    Dim person_id As Integer
    Dim student_mode As Integer
    Dim Family_id As Integer
    ''' <summary>
    ''' Holds 0 until the first Shown event, then holds -1, because assigning True to an Integer
    ''' stores -1. The reload handlers compare against 0 to learn whether the form has finished
    ''' opening.
    ''' </summary>
    Dim loaded As Integer
    Dim Surname As String
    Dim given As String
    Dim Student_Parent_Email As String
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
    Dim Auto_Start_Send As Integer
    Dim Email_send As String
    Dim Surname_Send As String
    Dim Given_Send As String
    Dim trackingForm As Object = New email_Tracking_Control
    ''' <summary>
    ''' Set to -1 only while a column sort is being processed, so that tag clicks raised during the
    ''' sort are ignored.
    ''' </summary>
    Dim sorting_list_manually As Integer

    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Prepares shared state before the form appears. The recipient grid is not filled here; Shown
    ''' does that once the loaded flag is set.
    ''' </summary>
    Private Sub Individual_Email_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            'clear old records of CC..also clear department hidden datatable
            CC_Email_DataTable.Columns.Clear() : CC_Email_DataTable.Reset()

            'load help file
            LoadHelp(Me)

            'find Email signature
            Find_Email_Signature_Document(Signature_Label)

            'set spelling switch icon
            Spelling_Setup(Email_Text, Speller_Switch, -1)

            'check for files at queue
            Check_for_Queue_files()

            ' The MailBee licence key is set before any send or queue code in this form can run.
            MailBee.Global.LicenseKey = Mailbee_license

            'load temp table
            email_Tracking_Control.load_Records()
            Check_for_tag()

            'load Department
            load_Department(Department)

            'change to Arial font for new address lists
            Change_To_Arial_10_Font(Send_Email_Grid)

            ' The server, authentication, port, sender and delay values loaded into these fields
            ' are the ones Create_Emails validates and launch_Queue forwards to the queue.
            Load_In_Server_Details(Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)

        Catch ex As Exception
            err("Pickup Bulk Email Load", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Runs only once. The flag is set to -1 before loading, so a repeat of this event exits at the
    ''' first check.
    ''' </summary>
    Private Sub Individual_Email_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            If loaded = True Then Exit Sub

            loaded = True

            ' A missing SMTP server only triggers a warning here, and the grid still loads so
            ' recipients can be reviewed. Create_Emails refuses to build emails on the same
            ' condition.
            If Len(Smtp_server) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails as the setup of emails has not been completed." + Carriage_R_D + "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." + Carriage_R_D + "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" + Carriage_R_D + "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, Pc)
                End If
            End If

            Load_pickup()

            ' Focus moves to the body first and then to the subject, so the form opens with the
            ' subject box focused.
            Email_Text.Focus()
            Subject.Focus()

        Catch ex As Exception
            err("Pickup Bulk Email Shown", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds the recipient list for the current department, class and sort choices. While loaded
    ''' is 0 it does nothing, which stops the handlers fired during form setup from filling the grid
    ''' early.
    ''' </summary>
    Sub Load_pickup()
        Try
            If loaded = 0 Then Exit Sub
            ' Every reload refills the grid, so the tag counter restarts at 0 to match the
            ' untagged rows.
            Tag_Amount.Text = 0

            If All_Class.Checked = False Then
                If Class_Active.SelectedIndex = -1 Then
                    MsgBox("Please select which Class you wish to view first", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
                ' Builds the filter the loader reads. For example, a selected class whose item id
                ' is 7 gives " Class_Id = 7". With All Classes ticked the filter is empty and no
                ' class restriction applies.
                Dim receipt As Integer = CInt(ListItemD(Class_Active, -1))
                Sign_Class_Filter = " Class_Id = " & receipt
            Else
                Sign_Class_Filter = ""
            End If
            CursorBusy()

            Load_Recipients()
            CursorFree()

        Catch ex As Exception
            err("Pickup Bulk Load Students", ex, "", 0)
        End Try
    End Sub

    ' The recipients and their grid layout (Pickup_Adult_Send_option): the class students' pickup
    ' people here; the student, teacher and single-person email forms built on this one load theirs.
    Protected Overridable Sub Load_Recipients()
        ' The duplicates checkbox, the missing-pickup list and its label, and the Name_Sort choice
        ' are passed on. The class limit comes from the shared Sign_Class_Filter set just before.
        Email_SMS_load_Class_Students(Send_Email_Grid, 2, chk_Duplicates.Checked, Pickups_Missing, missing_label, Name_Sort)
    End Sub

    ''' <summary>
    ''' Create_Emails copies this value into Pickup_Adult_Send_option for the duration of the create
    ''' dialog. Here it returns 1, and derived forms can override it to choose their own recipient
    ''' handling.
    ''' </summary>
    Protected Overridable ReadOnly Property Send_Option As Integer
        Get
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' Disposes the shared tracking, attachment and CC dialogs together with this form, so none of
    ''' them keeps state from this session.
    ''' </summary>
    Private Sub Individual_Email_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        email_Tracking_Control.Dispose()
        Email_Attachments.Dispose()
        Email_CC_Control.Dispose()
        MyBase.Dispose()
    End Sub

    Private Sub Individual_Email_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    'turnables
    Sub Turn_Grid_off()
        Try
            'allow user to input information into genuine fields
            Subject.Enabled = False
            ReadReceipt.Enabled = False
            ToolStripButton1.Enabled = False
            Email_Text.Enabled = False
            ToolStripDropDownButton1.Enabled = False
            ToolStripButton1_tracking.Enabled = False
            ToolStripDropDownButton2.Enabled = False
            ToolStripButton_Signature.Enabled = False
            ToolStripButton_Queue.Enabled = False
            Label1.Enabled = False
            Email_Text.ForeColor = Color.LightGray
            Email_Button_Bar.Enabled = False


        Catch ex As Exception
            err("Pickup Bulk  email- Turn Grid Off", ex, "", 0)
        End Try
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Scans the shared tracking grid. If any row has its first cell ticked, the tracking button
    ''' shows the active icon; otherwise it shows the empty icon.
    ''' </summary>
    Sub Check_for_tag()
        Dim Counters As Integer = 0
        Dim tag_active As Integer

        For x = 0 To Tracking_Datagridview_Global.Rows.Count - 1
            If Tracking_Datagridview_Global.Rows(x).Cells(0).Value = True Then
                ' Assigning True stores -1 in the Integer, and the later test against True
                ' compares it with -1.
                tag_active = True
                Counters += 1
            End If
        Next

        If tag_active = True Then
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_active
        Else
            ToolStripButton1_tracking.Image = My.Resources.Sms_Tracking_None
        End If
    End Sub
    ''' <summary>
    ''' Shows the active queue icon when at least one .Qml file is waiting in the to-send folder or
    ''' the error folder. The error folder is only counted when the to-send folder is empty, because
    ''' one non-zero count is enough to decide.
    ''' </summary>
    Sub Check_for_Queue_files()

        Dim people_qty As Integer = 0

        people_qty = CountFiles(Email_To_Send_Path, "*.Qml")

        If people_qty = 0 Then
            people_qty = CountFiles(Email_Error_Send_Path, "*.Qml")
        End If

        If people_qty > 0 Then
            ToolStripButton_Queue.Image = My.Resources.Queue_Active
        Else
            ToolStripButton_Queue.Image = My.Resources.Queue_None
        End If

    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub
    Private Sub ToolStripButton_Close_Click_1(sender As Object, e As System.EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The tracking dialog can change which rows are ticked, so the icon is recomputed after it
    ''' closes.
    ''' </summary>
    Private Sub ToolStripButton1_tracking_Click(sender As Object, e As EventArgs) Handles ToolStripButton1_tracking.Click
        email_Tracking_Control.ShowDialog()
        Check_for_tag()
    End Sub
    Private Sub ToolStripButton_Signature_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Signature.Click
        Set_Dafault.ShowDialog()
        ' The signature dialog sets Default_Signature. An empty value clears the label, so no
        ' stale signature name is left showing.
        If Len(Default_Signature) > 0 Then
            Signature_Label.Text = "Signature = " + Default_Signature
        Else
            Signature_Label.Text = ""
        End If
    End Sub

    Private Sub ToolStripButton_Queue_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Queue.Click
        ' Opening the queue from its button passes 0 for Auto_Start_Send. The Create and Send path
        ' passes 1 instead.
        Auto_Start_Send = 0
        launch_Queue()
    End Sub
    ''' <summary>
    ''' Passes the server settings loaded at form load to the queue. It then starts Timer1, which
    ''' polls until the queue has finished so the queue icon can be refreshed.
    ''' </summary>
    Private Sub launch_Queue()
        Activate_Email_Queue(Auto_Start_Send, Smtp_server, Server_Authentication, Mail_User_Name, Mail_Password, mail_Authentication, Mail_Option, Auto_Port_SSL, SSL_Mode, SSL_Option, Port, Chunking, Email_Address, Email_Name, Email_Delay, Email_Delay_Email, Email_delay_Time, Email_Restriction, Email_Restriction_Amount)
        Timer1.Enabled = True
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Queue_Active.Dat in the email data folder is used as a marker. Once it is gone, the
        ' queue icon is recounted and polling stops, so the timer does no more work until the next
        ' launch.
        If File.Exists(Email_Data_Path + "Queue_Active.Dat") = False Then
            Check_for_Queue_files()
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Email_Attachments.ShowDialog()
        ' The attachment icon follows the list count after the dialog closes. An empty list shows
        ' the none icon.
        If Email_Attachments.Attachment_list.Items.Count = 0 Then
            ToolStripButton1.Image = My.Resources.Attachment_none
        Else
            ToolStripButton1.Image = My.Resources.Attachment_active
        End If
    End Sub
    Private Sub ToolStripDropDownButton2_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton2.Click
    End Sub

    Private Sub Speller_Switch_Click(sender As Object, e As EventArgs) Handles Speller_Switch.Click
        ' Called with 1 here, whereas form load calls the same setup with -1.
        Spelling_Setup(Email_Text, Speller_Switch, 1)
    End Sub
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Startup_Background.TxSpellChecker1.OptionsDialog()
    End Sub
    Private Sub EditUserDictionaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditUserDictionaryToolStripMenuItem.Click
        Spelling_User_Edit.ShowDialog()
        ' After the user dictionary is edited, the body is rechecked so that words just added stop
        ' being flagged.
        Redo_spelling_check(Email_Text)
    End Sub

    Private Sub Pickup_Email_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

    End Sub

    Private Sub Email_Text_Click(sender As Object, e As EventArgs) Handles Email_Text.Click

    End Sub
    ''' <summary>
    ''' Runs each time an image is created and walks every image in the body, not only the new one.
    ''' Images placed as characters are left as they are; all others get the save, size, export and
    ''' insertion settings below. Any exception is discarded, so image setup does not interrupt
    ''' editing.
    ''' </summary>
    Private Sub Email_Text_ImageCreated(sender As Object, e As TXTextControl.ImageEventArgs) Handles Email_Text.ImageCreated
        Try
            For Each Image As TXTextControl.Image In Email_Text.Images
                If Image.InsertionMode.ToString() = "AsCharacter" Then
                Else
                    'end users would not be able to select this image,even when we get the hit rec hence ignoring this
                    Image.SaveMode = ImageSaveMode.SaveWithDocument

                    'user should be able to change the image size 
                    Image.Sizeable = True

                    'By default the export filter would be None for the images, so that the images are converted to pictures in PDF and Tiff,
                    'which will be disturbing for the end users, so setting a Word filter for the background image
                    Image.ExportFilterIndex = 2

                    'we need to save the insertion mode else its loses the background mode while saving 
                    Image.InsertionMode = CType(0, ImageInsertionMode)
                End If

            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the menu state each time it opens, so the enabled items always match the current
    ''' editor state.
    ''' </summary>
    Private Sub ContextMenu_Objects_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenu_Clipboard.Opening

        'Clipboard operation enabling/disabling
        Context_Cut.Enabled = Email_Text.CanCopy
        Context_Copy.Enabled = Email_Text.CanCopy
        Context_Paste.Enabled = Email_Text.CanPaste

        'undo enabling/disable
        Context_Undo.Enabled = Email_Text.CanUndo
        Context_Redo.Enabled = Email_Text.CanRedo

        'Search enabling/disable
        If Len(Email_Text.Text) > 0 Then
            Context_Search.Enabled = True
        Else
            Context_Search.Enabled = False
        End If

        'assign the name to the item
        Context_Undo.Text = "Undo " & Email_Text.UndoActionName
        Context_Redo.Text = "Redo " & Email_Text.RedoActionName

    End Sub
    Private Sub Context_Cut_Click(sender As Object, e As EventArgs) Handles Context_Cut.Click
        Email_Text.Cut()
    End Sub

    Private Sub Context_Copy_Click(sender As Object, e As EventArgs) Handles Context_Copy.Click
        Email_Text.Copy()
    End Sub

    Private Sub Context_Paste_Click(sender As Object, e As EventArgs) Handles Context_Paste.Click
        ' Focus is returned to the editor first, so the paste lands at its caret.
        Email_Text.Focus()
        Email_Text.Paste()
    End Sub
    Private Sub Context_Undo_Click(sender As Object, e As EventArgs) Handles Context_Undo.Click
        Email_Text.Undo()
    End Sub
    Private Sub Context_Redo_Click(sender As Object, e As EventArgs) Handles Context_Redo.Click
        Email_Text.Redo()
    End Sub
    Private Sub Context_Search_Click(sender As Object, e As EventArgs) Handles Context_Search.Click
        Email_Text.Find()
    End Sub

    Private Sub Context_Colour_Click(sender As Object, e As System.EventArgs) Handles Context_Colour.Click
        ' The second argument picks what is coloured: 0 for the text here and 1 for the background
        ' in the next handler.
        Set_TextControl_Colour(Email_Text, 0)
        Email_Text.Focus()
    End Sub

    Private Sub Context_Background_Click(sender As Object, e As System.EventArgs) Handles Context_Background.Click
        Set_TextControl_Colour(Email_Text, 1)
        Email_Text.Focus()
    End Sub

    Private Sub Create_and_Send_Click_1(sender As Object, e As EventArgs) Handles Create_and_Send.Click
        Create_Emails(1)
    End Sub
    Private Sub Create_only_Click_1(sender As Object, e As EventArgs) Handles Create_only.Click
        Create_Emails(2)
    End Sub
    ''' <summary>
    ''' typ 1 creates the emails and starts the queue sending straight away; typ 2 only creates them
    ''' and leaves them queued. Each check below exits before anything is created, and each settings
    ''' message names the local setup or the cloud setup depending on Cloud_Active.
    ''' </summary>
    Sub Create_Emails(typ As Integer)
        Try
            Dim alert As Integer
            Dim Attachment_Path As String
            Dim check_file As Boolean
            Dim attachment_amount As Integer
            Dim signum As String
            Dim signplain As String

            If Len(Smtp_server) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails as the setup of emails has not been completed." + Carriage_R_D + "Please go to the main menu, select Setup- Global Settings – Email Configuration to complete your email setup.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and the SMTP setting is yet to be configured." + Carriage_R_D + "Cloud email settings are configured by choosing the Setup option at the Main Menu then go into Cloud Guest Configuration" + Carriage_R_D + "Cloud is a remote activation which means it requires its own independent email settings", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If

            ' Server_Authentication holds -1 when enabled, so this is a comparison with True. Only
            ' then are a username and password required, and a missing value in either blocks
            ' creation.
            If Server_Authentication = True Then
                If Len(Mail_User_Name) = 0 Then
                    alert = True
                End If
                If Len(Mail_Password) = 0 Then
                    alert = True
                End If

                If alert = True Then
                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails because the 'Username' or 'Password has not been entered in the email setup area." + Carriage_R_D + "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Username' or 'Password has not been entered in the Cloud Guest Configuration setup area for Cloud." + Carriage_R_D + "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", MsgBoxStyle.Information, Pc)
                    End If
                    Exit Sub
                End If
            End If

            ' The port is checked only when automatic port and SSL selection is off, because only
            ' then must a fixed port be given. A value of 0 counts as not entered.
            If Auto_Port_SSL = False Then
                If Port = 0 Then
                    If Cloud_Active = 0 Then
                        MsgBox("Unable to create any emails because the 'Port' number has not been entered in the email setup area." + Carriage_R_D + "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Port' number has not been entered in the Cloud Guest Configuration setup area." + Carriage_R_D + "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configurations'", MsgBoxStyle.Information, Pc)
                    End If
                    Exit Sub
                End If
            End If

            If Len(Email_Address) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Email Address' has not been entered in the email setup area. This is the return email address people get in the emails sent from Pastoral Care." + Carriage_R_D + "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." + Carriage_R_D + "Alternatively an email address can be setup in the security area of Pastoral Care so that a user who logs in can have their own personal email address attached to each email that leaves Pastoral Care.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Address' has not been entered in the Cloud Guest Configuration setup area. This is the return email address people get in the emails sent from Pastoral Care." + Carriage_R_D + "This setup area is located by choosing the 'Setup' button at the main menu then choosing 'Cloud Guest Configuration'", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub

            End If

            If Len(Email_Name) = 0 Then
                If Cloud_Active = 0 Then
                    MsgBox("Unable to create any emails because the 'Email Name' has not been entered in the email setup area. This is the name of the person sending a email so the people who receive emails know who it is from." + Carriage_R_D + "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option." + Carriage_R_D + "Alternatively a person can setup their own name in the security area of Pastoral Care so that a user who logs in can have their own name attached to each email that leaves Pastoral Care.", MsgBoxStyle.Information, Pc)
                Else
                    MsgBox("Currently Pastoral Care is in Cloud mode and is unable to create any emails because the 'Email Name' has not been entered in the Cloud Guest Configuration setup area. This is the name of the person sending a email so the people who receive emails know who it is from." + Carriage_R_D + "The email setup area is located by choosing the 'Setup' button at the main menu then choosing 'Global Settings' then you can activate the Email Configuration option.", MsgBoxStyle.Information, Pc)
                End If
                Exit Sub
            End If

            ' The subject is trimmed before the length test, so a subject of only spaces counts as
            ' empty.
            If Len(Trim(Subject.Text)) = 0 Then
                MsgBox("Please enter a subject for this email before sending it.", MsgBoxStyle.Information, Pc)
                Subject.Focus()
                Exit Sub
            End If

            ' The comparison turns into -1 when the list has items and into 0 when it is empty.
            ' Every listed path must exist on this computer; the first missing file stops creation
            ' and is named in the message.
            attachment_amount = (Email_Attachments.Attachment_list.Items.Count > 0)
            If attachment_amount = True AndAlso Email_Attachments.Attachment_list.Items.Count > 0 Then
                For posd = 0 To Email_Attachments.Attachment_list.Items.Count - 1
                    Attachment_Path = Email_Attachments.Attachment_list.Items(posd).ToString
                    check_file = File.Exists(Attachment_Path)
                    If check_file = False Then
                        MsgBox("The attachment '" + Attachment_Path + " cannot be found on this computer." + Carriage_R_D + "Please remove this attachment or place back the file into the attachment location before creating this email.", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                Next
            End If

            'check for read receipt
            Email_Read_Receipt = ReadReceipt.Checked

            'email subject
            Email_Subject = Trim(Subject.Text)
            ' These values are shared globals that the create dialog reads. They are reset here so
            ' that a previous run's message is not reused.
            Email_Priority = 1 'high
            Create_Method = 0     '0 = Adult 1 = Student
            Email_Message_Memory = ""
            Email_Message_Plain_text_Memory = ""
            'save the new email message
            Email_Text.Save(Email_Message_Memory, CType(4, TXTextControl.StringStreamType))

            Email_Text.Save(Email_Message_Plain_text_Memory, CType(16, TXTextControl.StringStreamType))

            ' The signature is appended only when a default signature is set, and each stored copy
            ' gets its matching signature version.
            If Len(Default_Signature) > 0 Then
                signum = ""
                signplain = ""
                Get_Signature_Documents(signum, signplain, -1)
                Email_Message_Memory = Email_Message_Memory + signum
                Email_Message_Plain_text_Memory = Email_Message_Plain_text_Memory + signplain
            End If

            'add for foreign language 
            Korean_Conversion(Email_Message_Memory)

            ' The grid itself is handed over through a global, so the create dialog reads the tags
            ' and addresses as they are on screen at this moment.
            Datagridview_Global = Send_Email_Grid
            pass13 = 0
            pass14 = 0

            'get ready to send in background
            If Email_Sender_Setup() = -1 Then
                Exit Sub
            End If

            CursorBusy()
            ' pass10 is cleared before the dialog, and any non-zero value afterwards is treated as
            ' a cancellation. The send option is reset to 0 once the dialog returns, so other
            ' forms using the same dialog do not inherit it.
            pass10 = 0
            Pickup_Adult_Send_option = Send_Option
            Pickup_Plus_Bulk_Email_Create.ShowDialog()
            Pickup_Adult_Send_option = 0

            If pass10 = 0 Then

                If typ = 1 Then
                    Auto_Start_Send = 1
                    launch_Queue()
                End If

                If typ = 2 Then
                    'load up queue buttons
                    Check_for_Queue_files()
                    ' When Network is non-zero, the message adds a note that the queued emails
                    ' exist only on this computer.
                    If Network = 0 Then
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." + Carriage_R_D + "To dispatch them press the 'Queue' button.", MsgBoxStyle.Information, Pc)
                    Else
                        MsgBox("The emails have been created and sent to the email 'Queue' ready to be dispatched, they have been marked with a 'Ready' status." + Carriage_R_D + "To dispatch them press the 'Queue' button." + Carriage_R_D + "PLEASE NOTE - The emails created reside on this local computer, not on the network server, to access these emails waiting to be sent they must be accessed from this computer only", MsgBoxStyle.Information, Pc)
                    End If
                End If
            Else
                'load up queue buttons
                Check_for_Queue_files()
                ' Emails built before the cancel stay queued, so the queue icon is refreshed
                ' before this message.
                MsgBox("Email creation has been canceled." + Carriage_R_D + "The emails created up to the point of cancellation are now sitting in the email 'Queue'", MsgBoxStyle.Information, Pc)
            End If

        Catch ex As Exception
            err("Pickup Bulk  Email Create", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Tags only rows with a non-empty address in column 1, and the counter is set to the number
    ''' tagged. For example, 10 rows of which 7 have addresses gives a count of 7.
    ''' </summary>
    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        Dim RowCount As Integer = 0
        For K = 0 To Send_Email_Grid.RowCount - 1
            If Len(Send_Email_Grid.Item(1, K).Value) > 0 Then
                Send_Email_Grid.Item(0, K).Value = True
                RowCount += 1
            End If

        Next
        Tag_Amount.Text = RowCount
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        ' Untags every row, including those without an address, and sets the counter to 0.
        For K = 0 To Send_Email_Grid.RowCount - 1
            Send_Email_Grid.Item(0, K).Value = False
        Next
        Tag_Amount.Text = 0
    End Sub

    ''' <summary>
    ''' Flips the tag on the clicked row and moves the counter up or down by 1 to match. Rows
    ''' without an address cannot be tagged, and a message explains why. Clicks that arrive while a
    ''' sort is being processed are ignored.
    ''' </summary>
    Private Sub Send_Email_Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Send_Email_Grid.CellContentClick
        Try
            If sorting_list_manually = True Then Exit Sub

            If Send_Email_Grid.CurrentCell.ColumnIndex = 0 Then    'on tag column
                If Send_Email_Grid.CurrentRow.Index > -1 Then

                    ' Column 1 holds the recipient's address; the same test is used by the Tag All
                    ' button.
                    If Len(Send_Email_Grid.Item(1, Send_Email_Grid.CurrentRow.Index).Value) > 0 Then
                        If Send_Email_Grid.Item(0, Send_Email_Grid.CurrentRow.Index).Value = False Then
                            Send_Email_Grid.Item(0, Send_Email_Grid.CurrentRow.Index).Value = True
                            Tag_Amount.Text = Val(Tag_Amount.Text) + 1
                        Else
                            Send_Email_Grid.Item(0, Send_Email_Grid.CurrentRow.Index).Value = False
                            Tag_Amount.Text = Val(Tag_Amount.Text) - 1
                        End If
                    Else
                        MsgBox("Unable to Tag this person as a email address is not available for them.", MsgBoxStyle.Information, Pc)
                    End If
                End If
            End If

        Catch ex As Exception
            err("Sign in/out Bulk Email Cell Clicked", ex, "", 0)
        End Try
    End Sub

    Private Sub chk_Duplicates_CheckedChanged(sender As Object, e As EventArgs) Handles chk_Duplicates.CheckedChanged
        If loaded = 0 Then Exit Sub
        Load_pickup()
    End Sub

    ''' <summary>
    ''' Ticking All Classes clears and locks the class choice and enables the sort options.
    ''' Unticking it selects the first class, locks sorting and forces Name_Sort, because ordering
    ''' by class is only offered across all classes. The list is then reloaded.
    ''' </summary>
    Private Sub All_Class_CheckedChanged(sender As Object, e As EventArgs) Handles All_Class.CheckedChanged
        If loaded = 0 Then Exit Sub
        If All_Class.Checked = True Then
            Class_Active.Enabled = False
            If Class_Active.Items.Count > 0 Then Class_Active.SelectedIndex = -1
            Label2.Enabled = True
            Name_Sort.Enabled = True
            Class_Sort.Enabled = True
        Else
            Class_Active.Enabled = True
            If Class_Active.Items.Count > 0 Then Class_Active.SelectedIndex = 0
            Label2.Enabled = False
            Name_Sort.Enabled = False
            Class_Sort.Enabled = False
            Name_Sort.Checked = True
        End If
        Load_pickup()
    End Sub

    Private Sub Class_Active_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Active.SelectedIndexChanged
        If loaded = 0 Then Exit Sub

        ' Reloads only when the index really differs from the one last loaded. Setting the same
        ' index again, for example from the All Classes handler, does not trigger a second load.
        If Department_Class_memory <> Class_Active.SelectedIndex Then
            Department_Class_memory = Class_Active.SelectedIndex
            Load_pickup()
        End If

    End Sub

    Private Sub Send_Email_Grid_Sorted(sender As Object, e As EventArgs) Handles Send_Email_Grid.Sorted
        ' While the flag is -1, DoEvents processes pending messages, and any cell click among them
        ' exits early. Clicking a column header to sort therefore cannot flip a tag.
        sorting_list_manually = -1
        Application.DoEvents()
        sorting_list_manually = 0

    End Sub

    Private Sub Pickups_Missing_DoubleClick(sender As Object, e As EventArgs) Handles Pickups_Missing.DoubleClick
        ' A double click on a missing-pickup entry opens the same properties window as the button.
        Btn_Pickup_Properties.PerformClick()
    End Sub

    Private Sub Pickups_Missing_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pickups_Missing.SelectedIndexChanged
        ' The properties button can be used only while an entry in the missing list is selected.
        If Pickups_Missing.SelectedIndex > -1 Then
            Btn_Pickup_Properties.Enabled = True
        Else
            Btn_Pickup_Properties.Enabled = False
        End If
    End Sub

    Private Sub Btn_Pickup_Properties_Click(sender As Object, e As EventArgs) Handles Btn_Pickup_Properties.Click
        Pickup_properties(Pickups_Missing)
    End Sub

    Private Sub Bulk_Pickup_Email_Scroll(sender As Object, e As ScrollEventArgs) Handles Me.Scroll

    End Sub

    ''' <summary>
    ''' Ignores repeated selections of the same department. On a change, it stores the department id
    ''' in a shared global, reloads the department's classes and then the recipients.
    ''' </summary>
    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        If Department_Choice_memory = Department.SelectedIndex Then Exit Sub

        Department_Choice_memory = Department.SelectedIndex

        'get department id
        Sign_Department_Id = ComboItemD10(Department, 1, -1)

        'load class according to department
        load_Department_Class(Class_Active, All_Class)

        ' Load_pickup returns at once while loaded is 0, so selections made while the form is
        ' being set up fill no grid.
        Load_pickup()

        If loaded = 0 Then Exit Sub

        ' The chosen department is saved only after the form has loaded, so the initial selection
        ' made during setup is not written back.
        Save_Project_Position(9, Department)

    End Sub

    Private Sub Name_Sort_CheckedChanged(sender As Object, e As EventArgs) Handles Name_Sort.CheckedChanged
        If loaded = 0 Then Exit Sub
        Load_pickup()
    End Sub

    Private Sub Class_Sort_CheckedChanged(sender As Object, e As EventArgs) Handles Class_Sort.CheckedChanged
        If loaded = 0 Then Exit Sub
        Load_pickup()
    End Sub

    Private Sub ToolStripButton_CC_Click(sender As Object, e As EventArgs) Handles ToolStripButton_CC.Click
        Email_CC_Control.ShowDialog()
        ' The CC icon shows active whenever the shared CC table holds at least one row after the
        ' dialog closes.
        If Not CC_Email_DataTable.Rows.Count = 0 Then
            ToolStripButton_CC.Image = My.Resources.CC_Active
        Else
            ToolStripButton_CC.Image = My.Resources.CC_Non_Active
        End If

    End Sub
End Class
