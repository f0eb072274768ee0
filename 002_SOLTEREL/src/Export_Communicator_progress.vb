' Builds export files from the lists checked on the owning Export form and, outside CSV mode,
' packs them into one zip archive. Export_Communicator_Shown drives the whole run. For each
' checked list that loads, it opens an output and calls Get_Email_list or Get_Sms_list, which walk
' Global_listbox and send each row to a family, individual or forced lookup. Every lookup writes
' through Email_Add_record, which either puts a fixed-length record into file number 1 or writes a
' comma-separated line, depending on CSV_Active. The fields family_group, forced_list,
' forced_person and File_position carry per-list and per-row state between these methods, so they
' must be set before the lookups run.
Imports System.Math
Imports System.IO
Imports Xceed.Zip
Imports Xceed.FileSystem
Public Class Export_Communicator_progress
    ''' <summary>
    ''' -1 when the current list is in family mode and 0 when each row is a single person. It is set
    ''' per list in the Shown handler from list_Family_Mode and read by every Get_ and find_ method
    ''' to choose between family and personal records.
    ''' </summary>
    Dim family_group As Integer
    ''' <summary>
    ''' Per-row value copied from column 3 of Global_listbox. 0 sends the row to the checklist
    ''' search, and any other value sends it to find_forced_email or find_forced_phone, which read
    ''' it as the code of the single field to export.
    ''' </summary>
    Dim forced_list As Integer
    ''' <summary>
    ''' Per-row value from column 4 of Global_listbox, used by the forced lookups as a zero-based
    ''' member position: the query adds 1 to match Position1, so 0 selects Position1=1.
    ''' </summary>
    Dim forced_person As Integer
    ''' <summary>
    ''' 0 writes fixed-length records to file number 1 and -1 writes CSV lines through a
    ''' StreamWriter. It is only ever set to -1, in the CSV branch of the Shown handler, so the
    ''' record-file branch depends on it still holding its default of 0.
    ''' </summary>
    Dim CSV_Active As Integer
    ''' <summary>
    ''' Number of the last record put in the open record file. It is reset to 0 before each file and
    ''' incremented by Email_Add_record before each write.
    ''' </summary>
    Dim File_position As Integer
    ''' <summary>
    ''' Layout of one exported record. The VBFixedString widths give every record the same size,
    ''' which Len(Com_Send) passes to FileOpen as the record length so FilePut can place record n
    ''' directly. Strings longer than a width are cut to it and shorter ones are padded.
    ''' </summary>
    Structure Communicator_export
        ''' <summary>
        ''' Always written as 0 by Email_Add_record.
        ''' </summary>
        Public tag As Integer
        ''' <summary>
        ''' Copy of the family_group argument given to Email_Add_record: -1 for a family record, 0
        ''' for a personal one.
        ''' </summary>
        Public family_group As Integer
        ''' <summary>
        ''' Label of the exported value, such as Personal Email or Business Fax.
        ''' </summary>
        <VBFixedString(20)> Public E_type As String
        <VBFixedString(30)> Public E_Name As String
        <VBFixedString(30)> Public E_Surname As String
        ''' <summary>
        ''' The email address or phone number itself.
        ''' </summary>
        <VBFixedString(80)> Public E_Data As String
    End Structure
    ''' <summary>
    ''' Passed to the Get_ methods in record-file mode. Email_Add_record only writes to a writer
    ''' when CSV_Active is non-zero, so in that mode it is never used.
    ''' </summary>
    Dim objWriter As StreamWriter
    ''' <summary>
    ''' Single record buffer reused for every write; each call to Email_Add_record overwrites all
    ''' six fields before FilePut.
    ''' </summary>
    Dim Com_Send As Communicator_export
    ''' <summary>
    ''' Event source passed to CopyFilesTo in Zip_up_file, so byte progress during zipping reaches
    ''' m_zipEvents_ByteProgression.
    ''' </summary>
    Private WithEvents m_zipEvents As New ZipEvents

    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As Xceed.FileSystem.ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
        ' Pumps the message queue on each progress event so the window keeps repainting while the
        ' archive is written on the UI thread.
        Application.DoEvents()
    End Sub

    Private Sub Export_Communicator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub

    Private Sub Export_Communicator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    ''' <summary>
    ''' Runs the whole export as soon as the dialog first appears, then closes it. Any exception is
    ''' reported through err and also closes the dialog.
    ''' </summary>
    Private Sub Export_Communicator_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            CommonSub.CursorBusy()
            Dim Timer1 As Integer
            Dim tmp_date As String
            Dim Pass1 As Integer
            Dim loop_y As Integer
            ' Timer1 is a start mark taken from timer(), held in whole seconds because it is an
            ' Integer. The wait loops near the end compare against it.
            Timer1 = timer()
            Timer1 = Timer1 + 0.5
            ' Item data 1 on the selected Item_list entry selects the CSV export. Any other value
            ' builds record files and the zip archive.
            If ListItemD(CType(Owner, Export).Item_list, CType(Owner, Export).Item_list.SelectedIndex) = 1 Then

                ' Switches Email_Add_record to comma-separated output for every record written in
                ' this branch.
                CSV_Active = -1

                ' Only the SMS lists in Sms_list2 are exported in CSV form; no email list is read
                ' in this branch.
                If CType(Owner, Export).Sms_list2.CheckedItems.Count > 0 Then
                    Call OpenSV2("Qry_Sms_Main_Menu_Group")
                    For Pass1 = 0 To CType(Owner, Export).Sms_list2.Items.Count - 1
                        If CType(Owner, Export).Sms_list2.GetItemChecked(Pass1) = True Then
                            ' Load_Sms_List returning 0 means the list loaded. Any other value
                            ' skips the list without writing a file or moving the progress bar.
                            If Load_Sms_List(ListItemD(CType(Owner, Export).Sms_list2, Pass1)) = 0 Then
                                ' list_Family_Mode 1 means one record per family, so family_group
                                ' becomes -1; otherwise each row is a person.
                                If list_Family_Mode = 1 Then family_group = -1 Else family_group = 0
                                ' The CSV goes to the path held in PassA. An existing file there
                                ' is deleted first, so the new file starts empty.
                                tmp_date = PassA
                                If File.Exists(tmp_date) Then File.Delete(tmp_date)
                                Dim objWriter1 As New StreamWriter(tmp_date)

                                ' Header columns match the order Email_Add_record writes: name,
                                ' surname, value, then PassB.
                                objWriter1.WriteLine("First Name,Surname,Mobile Number,Group")
                                Call Get_Sms_list(objWriter1)
                                objWriter1.Close()
                                objWriter1.Dispose()

                                ' loop_y counts lists written. Refresh and DoEvents repaint the
                                ' bar because the whole export runs inside this one event handler.
                                loop_y = loop_y + 1
                                ProgressBar1.Value = loop_y
                                ProgressBar1.Refresh()
                                Application.DoEvents()
                            End If
                        End If
                    Next Pass1
                End If

                ' Keeps the dialog up and pumps events while timer() lies between Timer1 - 1 and
                ' Timer1. The loop ends as soon as timer() passes Timer1, and the lower bound also
                ' ends it if timer() drops below that window, as happens when its
                ' seconds-since-midnight count resets.
                While Timer1 >= timer() AndAlso timer() >= Timer1 - 1
                    Application.DoEvents()
                End While
            Else

                ' One progress step per checked email or SMS list. Lists that fail to load are
                ' skipped and leave the bar short of its maximum.
                ProgressBar1.Maximum = CType(Owner, Export).Email_List.CheckedItems.Count + CType(Owner, Export).Sms_list.CheckedItems.Count
                loop_y = 0
                If CType(Owner, Export).Email_List.CheckedItems.Count > 0 Then
                    Call OpenSV2("Qry_Email_Main_Menu_Group")
                    For Pass1 = 0 To CType(Owner, Export).Email_List.Items.Count - 1
                        If CType(Owner, Export).Email_List.GetItemChecked(Pass1) = True Then
                            If Load_Email_List(ListItemD(CType(Owner, Export).Email_List, Pass1)) = 0 Then
                                If list_Family_Mode = 1 Then family_group = -1 Else family_group = 0
                                ' Each email list becomes a file in the compile folder, named from
                                ' its description with an .Eml extension. For example, a list
                                ' described as Members gives compile\Members.Eml under
                                ' List_Setup_Path.
                                tmp_date = List_Setup_Path & "compile\" & ListDesc(CType(Owner, Export).Email_List, Pass1) & ".Eml"
                                If File.Exists(tmp_date) Then File.Delete(tmp_date)
                                ' Restarts record numbering, so this file's first FilePut goes to
                                ' record 1.
                                File_position = 0

                                ' File number 1 is the number Email_Add_record writes to, so it
                                ' must stay open for the whole of Get_Email_list. The record
                                ' length from Len(Com_Send) fixes the size of each record slot.
                                FileOpen(1, tmp_date, OpenMode.Random, OpenAccess.Write, , Len(Com_Send))
                                Call Get_Email_list(objWriter)
                                FileClose(1)
                                loop_y = loop_y + 1
                                ProgressBar1.Value = loop_y
                                ProgressBar1.Refresh()
                                Application.DoEvents()
                            End If
                        End If
                    Next Pass1
                End If
                ' Same pass for SMS lists, writing .SMS files into the same folder and advancing
                ' the same progress count.
                If CType(Owner, Export).Sms_list.CheckedItems.Count > 0 Then
                    Call OpenSV2("Qry_Sms_Main_Menu_Group")
                    For Pass1 = 0 To CType(Owner, Export).Sms_list.Items.Count - 1
                        If CType(Owner, Export).Sms_list.GetItemChecked(Pass1) = True Then
                            If Load_Sms_List(ListItemD(CType(Owner, Export).Sms_list, Pass1)) = 0 Then
                                If list_Family_Mode = 1 Then family_group = -1 Else family_group = 0
                                tmp_date = List_Setup_Path & "compile\" & ListDesc(CType(Owner, Export).Sms_list, Pass1) & ".SMS"
                                If File.Exists(tmp_date) Then File.Delete(tmp_date)
                                File_position = 0

                                FileOpen(1, tmp_date, OpenMode.Random, OpenAccess.Write, , Len(Com_Send))
                                Call Get_Sms_list(objWriter)
                                FileClose(1)
                                loop_y = loop_y + 1
                                ProgressBar1.Value = loop_y
                                ProgressBar1.Refresh()
                                Application.DoEvents()
                            End If
                        End If
                    Next Pass1
                End If
                ' A small marker file holding one fixed line is written into the compile folder so
                ' the archive includes it alongside the list files.
                tmp_date = List_Setup_Path & "compile\" & Pc_Communicator_dummy_file
                If File.Exists(tmp_date) Then File.Delete(tmp_date)
                Dim objWriter2 As New StreamWriter(tmp_date)
                objWriter2.WriteLine("Pc12 Communicator")
                objWriter2.Close()
                objWriter2.Dispose()

                ' Zip_up_file takes every file in the compile folder and its subfolders, not only
                ' the ones written in this run, because only files with matching names were
                ' deleted above.
                Call Zip_up_file()
                While Timer1 >= timer() AndAlso timer() >= Timer1 - 1
                    Application.DoEvents()
                End While
                CommonSub.CursorFree()

            End If
            Me.Close()
        Catch ex As Exception
            Dim strValue As String
            strValue = ""
            ' Errors are reported and the dialog still closes, so a failure at any point ends the
            ' whole export run.
            Call err("Export Communicator shown window", ex, strValue, 0)
            Me.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the archive to the path in PassA, creating that file first if it does not exist.
    ''' </summary>
    Private Sub Zip_up_file()
        Dim DstDir As DiskFile = New DiskFile(PassA)
        If (Not DstDir.Exists) Then
            DstDir.Create()
        End If

        Dim DstArc As ZipArchive = New ZipArchive(DstDir)
        ' With Secure_password checked, the archive's default password is the password text
        ' trimmed and upper-cased, so " abc1 " becomes "ABC1". Otherwise no password is set.
        If CType(Owner, Export).Secure_password.Checked = True Then DstArc.DefaultEncryptionPassword = UCase(Trim(CType(Owner, Export).password.Text))
        ' Spanning is turned off so the output is a single archive file.
        DstArc.AllowSpanning = False
        Dim srcDir As DiskFolder = New DiskFolder(List_Setup_Path & "compile")
        Dim fileMask As Object = "*.*"
        Dim recurseSubdirs As Object = True
        Try
            ' Copies every file matching *.* from the compile folder and its subfolders into the
            ' archive, with progress routed through m_zipEvents.
            srcDir.CopyFilesTo(m_zipEvents, "Zipping", DstArc, recurseSubdirs, True, fileMask)
        Catch e1 As Exception
            ' A failure is shown in a message box rather than thrown, and pass1 is set to 1. The
            ' Shown handler then goes on to its wait loop and closes the dialog.
            MsgBox("The program was unable to make the zip file" & Carriage_R_D & _
                    "The following is the error message received" & Carriage_R_D & e1.Message, MsgBoxStyle.Information, Pc)
            pass1 = 1
        End Try
    End Sub

    ''' <summary>
    ''' Walks every row of Global_listbox for the loaded email list and writes at most one record
    ''' per row. Columns 1 to 4 of each row's item data are read with ListItemD4, and column 3
    ''' decides between the checklist search and a forced lookup.
    ''' </summary>
    Private Sub Get_Email_list(ByVal objWriter As StreamWriter)
        Dim Data_count As Integer = Global_listbox.Items.Count
        Dim andX1 As Integer
        Dim andX2 As Integer
        Dim variable As String
        Dim Last_variable As Integer
        If Data_count <> 0 Then
            For x As Integer = 0 To Data_count - 1
                Call OpenSV2("Qry_Email_Main_Menu_Group")
                ' In individual mode, column 2 is handed to find_Individual_Emails, which looks it
                ' up as person_ID.
                If family_group = 0 Then
                    'Previously Selected_person = person_ID in the datatable
                    andX1 = ListItemD4(Global_listbox, 1, x)
                    'Previously find_Surname_id = surname_ID in the datatable
                    andX2 = ListItemD4(Global_listbox, 2, x)
                    'previously LB_relationship_Component = address_id in the datatable containing the type of relationship for this Surname_id
                    forced_list = ListItemD4(Global_listbox, 3, x)
                    forced_person = ListItemD4(Global_listbox, 4, x)
                    ' forced_list 0 uses the checklist search; any other value exports only the
                    ' one field that code names.
                    If forced_list = 0 Then
                        Call find_Individual_Emails(andX2, objWriter)
                    Else
                        Call find_forced_email(andX1, andX2, objWriter)
                    End If
                Else
                    ' In family mode, the row's display text is passed on as the surname written
                    ' on the family record.
                    variable = ListDesc(Global_listbox, x)
                    andX1 = ListItemD4(Global_listbox, 1, x)
                    andX2 = ListItemD4(Global_listbox, 2, x)
                    forced_list = ListItemD4(Global_listbox, 3, x)
                    forced_person = ListItemD4(Global_listbox, 4, x)
                    ' work out if we need to ecea the family tap or not.
                    If andX1 <> Last_variable Then
                        ' Consecutive rows sharing a column-1 value give one family record: for
                        ' values 7, 7, 9, 7, rows 0, 2 and 3 are exported. Because Last_variable
                        ' starts at 0, a first row whose column-1 value is 0 is skipped.
                        If forced_list = 0 Then
                            ' find_family_Emails looks column 1 up as Surname_ID, while
                            ' find_forced_email takes column 1 as the family and column 2 as the
                            ' person.
                            Call find_family_Emails(andX1, variable, objWriter)
                        Else
                            Call find_forced_email(andX1, andX2, objWriter)
                        End If
                    End If
                    Last_variable = andX1

                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' SMS counterpart of Get_Email_list, with the same row walk, column use and family
    ''' de-duplication. It serves both the record files and the CSV export; in the CSV export the
    ''' writer passed in is the open CSV file.
    ''' </summary>
    Private Sub Get_Sms_list(ByVal objWriter As StreamWriter)
        Dim SMS_Birthdate_find As String = ""
        Dim SMS_Age_find As Integer

        Dim Schedule_Send As String = ""
        Dim ScheduleDate As String = ""
        Dim ScheduleTime As String = ""
        Dim Schedule_Display As String = ""
        Dim Data_count As Integer = Global_listbox.Items.Count
        Dim andX1 As Integer
        Dim andX2 As Integer
        Dim variable As String
        Dim Last_variable As Integer
        If Data_count <> 0 Then
            For x As Integer = 0 To Data_count - 1
                Call OpenSV2("Qry_Sms_Main_Menu_Group")
                If family_group = 0 Then
                    'previously SMS_Selected_Person = person_ID
                    andX1 = ListItemD4(Global_listbox, 1, x)
                    'Previously find_Surname_id = surname_ID in the datatable
                    andX2 = ListItemD4(Global_listbox, 2, x)
                    'previously Forced_List = Phone number address to show the forced list from
                    forced_list = ListItemD4(Global_listbox, 3, x)
                    'previously Forced_Person =  position of the relevant person in the forced list.
                    forced_person = ListItemD4(Global_listbox, 4, x)
                    ' find_Individual_Phone looks column 2 up as person_ID. A non-zero forced_list
                    ' instead exports the single phone field that code names.
                    If forced_list = 0 Then
                        Call find_Individual_Phone(andX2, SMS_Birthdate_find, SMS_Age_find, Schedule_Send, ScheduleDate, ScheduleTime, Schedule_Display, objWriter)
                    Else
                        Call find_forced_phone(andX1, andX2, objWriter)
                    End If
                Else
                    'Previously SMS_Selected_Person = person_ID in the datatable
                    variable = ListDesc(Global_listbox, x)
                    andX1 = ListItemD4(Global_listbox, 1, x)
                    andX2 = ListItemD4(Global_listbox, 2, x)
                    forced_list = ListItemD4(Global_listbox, 3, x)
                    forced_person = ListItemD4(Global_listbox, 4, x)
                    ' work out if we need to ecea the family tap or not.
                    If andX1 <> Last_variable Then
                        ' Same rule as the email pass: only a change in the column-1 value from
                        ' the previous row produces a new family record.
                        If forced_list = 0 Then
                            Call find_family_Phone(andX1, variable, objWriter)
                        Else
                            Call find_forced_phone(andX1, andX2, objWriter)
                        End If
                    End If
                    Last_variable = andX1

                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Shared writer for every lookup, email or phone. In record mode it fills Com_Send, advances
    ''' File_position and puts the record at that number in file number 1, which the caller must
    ''' have open. In CSV mode it writes one line, substituting the literal 'Family' for an empty
    ''' name so family records still fill the first column.
    ''' </summary>
    Private Sub Email_Add_record(ByVal objWriter As StreamWriter, _
                                 ByVal family_group As Integer, _
                                 ByVal typ_e As String, _
                                 ByVal surn As String, _
                                 ByVal nm As String, _
                                 ByVal em As String)
        If CSV_Active = 0 Then
            Com_Send.E_Name = nm
            Com_Send.E_Surname = surn
            Com_Send.E_Data = em
            Com_Send.E_type = typ_e
            Com_Send.tag = 0
            Com_Send.family_group = family_group
            ' Incremented before FilePut, so after a reset to 0 the first record goes to number 1,
            ' the second to 2, and so on.
            File_position = File_position + 1
            FilePut(1, Com_Send, File_position)
        Else
            If Len(nm) = 0 Then nm = "'Family'"
            Dim tmp As String
            ' Fields are joined with bare commas in the order first name, surname, value, PassB,
            ' matching the header First Name,Surname,Mobile Number,Group.
            tmp = nm & "," & surn & "," & em & "," & PassB
            objWriter.WriteLine(tmp)

        End If
    End Sub
    ''' <summary>
    ''' Exports one email field chosen by forced_list instead of searching the checklist. Code 1
    ''' uses the row for Pos_indvidual, and codes 2 and 3 use the family member whose Position1
    ''' equals forced_person + 1. Any other code leaves the label empty, so nothing is written.
    ''' </summary>
    Public Sub find_forced_email(ByVal Pos_family As Integer, _
                                 ByVal Pos_indvidual As Integer, ByVal objWriter As StreamWriter)
        Try
            Dim email As String = ""
            Dim email_value As String = ""
            email = ""

            If forced_list = 1 Then
                ' Code 1 reads the family email from the person row found by person_ID.
                Dim objRow As Object = LRow2("person_ID=" & Pos_indvidual)
                email_value = Srow(objRow, "Family_email")
                email = "Family Email"
                Dim family_email_description As String = Srow(objRow, "family_email_description")
            End If
            If forced_list = 2 Or forced_list = 3 Then
                ' Codes 2 and 3 read from a family member chosen by position. With Pos_family 12
                ' and forced_person 0, the filter is surname_ID =12 And Position1=1.
                Dim objRow As Object = LRow2("surname_ID =" & Pos_family & " And Position1=" & forced_person + 1)
                If forced_list = 2 Then
                    email_value = Srow(objRow, "Personal_email")
                    email = "Personal Email"
                End If
                If forced_list = 3 Then
                    email_value = Srow(objRow, "Business_email")
                    email = "Business Email"
                End If
            End If
            ' Name and surname always come from the person row, even when the address came from a
            ' positioned family member.
            Dim objROW3 = LRow2("person_ID=" & Pos_indvidual)
            Dim surname As String
            ' Other_Surname is used only in individual mode with the surname checkbox on, when it
            ' is non-empty and either Surname_hidden is 0 or Hidden_Other_surname is -1. In every
            ' other case Surname is used.
            If Global_Email_Surname_Checkbox.Checked = True And family_group = 0 Then
                surname = Mrow(objROW3, "Other_Surname")
                If Len(surname) > 0 Then
                    If Not (Srow(objROW3, "Surname_hidden") = 0 Or Hidden_Other_surname = -1) Then
                        surname = Srow(objROW3, "Surname")
                    End If
                Else
                    surname = Srow(objROW3, "Surname")
                End If
            Else
                surname = Srow(objROW3, "Surname")
            End If
            Dim sur_id As Integer = Srow(objROW3, "Surname_id")
            ' Personal records carry the person's Name; family records get an empty name, which
            ' CSV output turns into 'Family'.
            If family_group = 0 Then
                ' An empty label means no field was chosen, and no record is written.
                If Len(email) = 0 Then
                    If Reveal_None_Data = -1 Then
                        email_value = "No available email address"
                    End If
                Else

                    Call Email_Add_record(objWriter, family_group, email, surname, Srow(objROW3, "Name"), email_value)
                    ' pass2 goes up once for each record written.
                    pass2 = pass2 + 1
                End If
            Else
                If Len(email) = 0 Then
                    If Reveal_None_Data = -1 Then
                        email_value = "No available email address"
                    End If
                Else

                    Call Email_Add_record(objWriter, family_group, email, surname, "", email_value)
                    pass2 = pass2 + 1
                End If
            End If

        Catch ex As Exception
            Dim strValue As String
            strValue = ""
            Call err("Communicator Email export progress find forced email", ex, strValue, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Finds at most one email for a family identified by Surname_ID. Checked entries of
    ''' Global_Checklist are tried in list order: item data 0 is personal, 1 family and 2 business
    ''' email. Within each category, members are scanned in query order, and the first non-empty
    ''' address that is either not hidden or allowed by Global_Email_Hidden_Checkbox wins and stops
    ''' both loops.
    ''' </summary>
    Private Sub find_family_Emails(ByVal pos As Integer, ByVal surn As String, ByVal objWriter As StreamWriter)
        Try
            Dim email As String = ""
            Dim email_value As String = ""

            Dim person_disp As Integer
            Dim andX = Dtset_S_V2.Tables(0).Select("Surname_ID =" & pos)
            Dim andX1 As Integer = 0
            While andX1 < andX.Length
                person_disp = Mrow(andX(andX1), "Person_id")
                Exit While
            End While
            Dim objROW As Object
            Dim find_done As Integer
            ' Checklist order sets priority. With Personal and Business checked and no member
            ' holding a personal address, the first visible business address is exported.
            For c = 0 To Global_Checklist.Items.Count - 1
                If Global_Checklist.GetItemChecked(c) = True Then
                    Dim common_return As Object = ListItemD(Global_Checklist, c)
                    If common_return = 0 Then
                        For Each objROW In LRow2("Surname_ID =" & pos)
                            ' email_value is overwritten on every member scanned, but it is only
                            ' written when email was set, and at that moment it holds the matching
                            ' address.
                            email_value = Mrow(objROW, "Personal_email")
                            If Len(email_value) > 0 Then
                                If Global_Email_Hidden_Checkbox.Checked = True Then
                                    email = "Personal Email"
                                    find_done = -1
                                    Exit For
                                Else
                                    If Mrow(objROW, "Email_Hidden") = 0 Then
                                        email = "Personal Email"
                                        find_done = -1
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    ElseIf common_return = 1 Then
                        For Each objROW In LRow2("Surname_ID =" & pos)
                            email_value = Mrow(objROW, "Family_email")
                            If Len(email_value) > 0 Then
                                If Global_Email_Hidden_Checkbox.Checked = True Then
                                    Dim family_email_description As String = Mrow(objROW, "family_email_description")
                                    email = "Family Email"
                                    find_done = -1
                                    Exit For
                                Else
                                    If Mrow(objROW, "Family_Email_Hidden") = 0 Then
                                        Dim family_email_description As String = Mrow(objROW, "family_email_description")
                                        email = "Family Email"
                                        find_done = -1
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    ElseIf common_return = 2 Then
                        For Each objROW In LRow2("Surname_ID =" & pos)
                            email_value = Mrow(objROW, "Business_email")
                            If Len(email_value) > 0 Then
                                If Global_Email_Hidden_Checkbox.Checked = True Then
                                    email = "Business Email"
                                    find_done = -1
                                    Exit For
                                Else
                                    If Mrow(objROW, "Bussiness_Email_Hidden") = 0 Then
                                        email = "Business Email"
                                        find_done = -1
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' Exit For inside the member loop leaves only that loop, so find_done is
                    ' needed to stop the checklist loop as well.
                    If find_done = -1 Then Exit For
                End If
            Next
            ' When no checked category gave an address, nothing is written for this family.
            If Len(email) = 0 Then
                If Reveal_None_Data = -1 Then
                    email_value = "No available email address"
                End If
            Else

                ' Family records take the name passed in from the list row as surname, with an
                ' empty first name.
                Call Email_Add_record(objWriter, family_group, email, surn, "", email_value)
                pass2 = pass2 + 1
            End If

        Catch ex As Exception
            Dim strValue As String
            strValue = ""
            Call err("Email Communicator export progress find family email", ex, strValue, 0)

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same category search as find_family_Emails, but on the single person row found by
    ''' person_ID. Here Exit For leaves the checklist loop directly, because there is no inner loop.
    ''' </summary>
    Private Sub find_Individual_Emails(ByVal pos As Integer, ByVal objWriter As StreamWriter)
        Try
            Dim objRow As Object = LRow2("person_ID =" & pos)
            Dim email As String = ""
            Dim email_value As String = ""
            Dim surname As String

            Dim find_done As Integer
            For c = 0 To Global_Checklist.Items.Count - 1
                If Global_Checklist.GetItemChecked(c) = True Then
                    Dim common_return As Object = ListItemD(Global_Checklist, c)
                    If common_return = 0 Then
                        email_value = Srow(objRow, "Personal_email")
                        If Len(email_value) > 0 Then
                            If Global_Email_Hidden_Checkbox.Checked = True Then
                                email = "Personal Email"
                                find_done = -1
                                Exit For
                            Else
                                If Srow(objRow, "Email_Hidden") = 0 Then
                                    email = "Personal Email"
                                    find_done = -1
                                    Exit For
                                End If
                            End If
                        End If
                    ElseIf common_return = 1 Then
                        email_value = Srow(objRow, "Family_email")
                        If Len(email_value) > 0 Then
                            If Global_Email_Hidden_Checkbox.Checked = True Then
                                Dim family_email_description As String = Srow(objRow, "family_email_description")
                                email = "Family Email"
                                find_done = -1
                                Exit For
                            Else
                                If Srow(objRow, "Family_Email_Hidden") = 0 Then
                                    Dim family_email_description As String = Srow(objRow, "family_email_description")
                                    email = "Family Email"
                                    find_done = -1
                                    Exit For
                                End If
                            End If
                        End If
                    ElseIf common_return = 2 Then
                        email_value = Srow(objRow, "Business_email")
                        If Len(email_value) > 0 Then
                            If Global_Email_Hidden_Checkbox.Checked = True Then
                                email = "Business Email"
                                find_done = -1
                                Exit For
                            Else
                                If Srow(objRow, "Bussiness_Email_Hidden") = 0 Then
                                    email = "Business Email"
                                    find_done = -1
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                    If find_done = -1 Then Exit For
                End If
            Next
            ' Surname choice follows the same rule as in find_forced_email, but depends only on
            ' the surname checkbox, not on family_group.
            If Global_Email_Surname_Checkbox.Checked = True Then
                surname = Srow(objRow, "Other_Surname")
                If Len(surname) > 0 Then
                    If Not (Srow(objRow, "Surname_hidden") = 0 Or Hidden_Other_surname = -1) Then
                        surname = Srow(objRow, "Surname")
                    End If
                Else
                    surname = Srow(objRow, "Surname")
                End If
            Else
                surname = Srow(objRow, "Surname")
            End If
            Dim sur_id As Integer = Srow(objRow, "Surname_id")
            ' In both branches a record is written exactly when a category matched, using the
            ' person's Name and the chosen surname.
            If pass3 = 3 Then
                If Len(email) = 0 Then
                    email_value = "No available email address"
                Else
                    Call Email_Add_record(objWriter, family_group, email, surname, Srow(objRow, "Name"), email_value)
                    pass2 = pass2 + 1
                End If
            Else
                If Len(email) = 0 Then
                    If Reveal_None_Data = -1 Then
                        email_value = "No available email address"
                    End If
                Else
                    Call Email_Add_record(objWriter, family_group, email, surname, Srow(objRow, "Name"), email_value)
                    pass2 = pass2 + 1
                End If
            End If
        Catch ex As Exception
            Dim strValue As String
            strValue = ""
            Call err("Email Communicator export find individual email", ex, strValue, 0)

        End Try
    End Sub
    ''' <summary>
    ''' Phone counterpart of find_forced_email. Codes 1, 3 and 4 read family mobile, phone and fax
    ''' from the person row, while codes 2, 5 and 6 read mobile, business phone and business fax
    ''' from the member at Position1 = forced_person + 1. Results go through Email_Add_record, so
    ''' phone and email records share one layout.
    ''' </summary>
    Public Sub find_forced_phone(ByVal Pos_family As Integer, _
                                 ByVal Pos_indvidual As Integer, ByVal objWriter As StreamWriter)
        Try
            Dim phone As String = ""
            Dim phone_value As String = ""
            Dim objRow As Object
            phone = ""

            If forced_list = 1 Or forced_list = 3 Or forced_list = 4 Then
                objRow = LRow2("person_ID=" & Pos_indvidual)
                If forced_list = 1 Then
                    phone_value = Srow(objRow, "Family_mobile")
                    phone = "Family Mobile"
                End If
                If forced_list = 3 Then
                    phone_value = Srow(objRow, "Phone")
                    phone = "Family Phone"
                End If
                If forced_list = 4 Then
                    phone_value = Srow(objRow, "Family_fax")
                    phone = "Family Fax"
                End If
            End If
            If forced_list = 2 Or forced_list = 5 Or forced_list = 6 Then
                objRow = LRow2("surname_ID =" & Pos_family & " And Position1=" & forced_person + 1)
                If forced_list = 2 Then
                    phone_value = Srow(objRow, "mobile_phone")
                    phone = "Personal Mobile"
                End If
                If forced_list = 5 Then
                    phone_value = Srow(objRow, "Business_phone")
                    phone = "Business Phone"
                End If
                If forced_list = 6 Then
                    phone_value = Srow(objRow, "Business_fax")
                    phone = "Business Fax"
                End If
            End If

            ' objRow is reloaded by person_ID, so the names come from the person even when the
            ' number came from a positioned member.
            objRow = LRow2("person_ID=" & Pos_indvidual)
            Dim surname As String
            ' Applies the same surname rule as the email lookups, under
            ' Global_Sms_Surname_Checkbox.
            If Global_Sms_Surname_Checkbox.Checked = True And family_group = 0 Then
                surname = Srow(objRow, "Other_Surname")
                If Len(surname) > 0 Then
                    If Not (Srow(objRow, "Surname_hidden") = 0 Or Hidden_Other_surname = -1) Then
                        surname = Srow(objRow, "Surname")
                    End If
                Else
                    surname = Srow(objRow, "Surname")
                End If
            Else
                surname = Srow(objRow, "Surname")
            End If
            Dim sur_id As Integer = Srow(objRow, "Surname_id")
            If family_group = 0 Then
                If Len(phone) = 0 Then
                    If Reveal_None_Data = -1 Then
                        phone_value = "No available phone numbers"
                    End If
                Else
                    Call Email_Add_record(objWriter, family_group, phone, surname, Srow(objRow, "Name"), phone_value)
                    pass2 = pass2 + 1

                End If
            Else
                If Len(phone) = 0 Then
                    If Reveal_None_Data = -1 Then
                        phone_value = "No available phone numbers"
                    End If
                Else
                    Call Email_Add_record(objWriter, family_group, phone, surname, "", phone_value)
                    pass2 = pass2 + 1

                End If

            End If

        Catch ex As Exception
            Dim strValue As String
            strValue = ""
            Call err("Communicator export load progress find forced SMS", ex, strValue, 0)

        End Try

    End Sub
    ''' <summary>
    ''' Finds at most one phone number for the family with this Surname_ID. Checked Global_Checklist
    ''' categories are tried in order: 0 personal mobile, 1 family mobile, 2 family phone, 3 family
    ''' fax, 4 business phone, 5 business fax. The first non-empty value that is visible, or allowed
    ''' by Global_Sms_Hidden_Checkbox, ends both loops.
    ''' </summary>
    Private Sub find_family_Phone(ByVal pos As Integer, ByVal surn As String, ByVal objWriter As StreamWriter)
        Try
            Dim phone As String = ""
            Dim phone_value As String = ""
            Dim objRow As Object

            Dim person_disp As Integer
            ' Returns without writing anything when MaxRowSV is -1.
            If MaxRowSV = -1 Then Exit Sub
            objRow = LRow2("Surname_ID =" & pos)
            person_disp = Srow(objRow, "Person_id")
            Dim find_done As Integer
            For c = 0 To Global_Checklist.Items.Count - 1
                If Global_Checklist.GetItemChecked(c) = True Then
                    Dim common_return As Object = ListItemD(Global_Checklist, c)
                    If common_return = 0 Then
                        For Each objRow In LRow2("Surname_ID =" & pos)
                            phone_value = Mrow(objRow, "Mobile_Phone")
                            If Len(phone_value) > 0 Then
                                If Global_Sms_Hidden_Checkbox.Checked = True Then
                                    phone = "Personal Mobile"
                                    find_done = -1
                                    Exit For
                                Else
                                    If Mrow(objRow, "Mobile_Hidden") = 0 Then
                                        phone = "Personal Mobile"
                                        find_done = -1
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    ElseIf common_return = 1 Then
                        For Each objRow In LRow2("Surname_ID =" & pos)
                            phone_value = Mrow(objRow, "Family_mobile")
                            If Len(phone_value) > 0 Then
                                If Global_Sms_Hidden_Checkbox.Checked = True Then
                                    phone = "Family Mobile"
                                    find_done = -1
                                    Exit For
                                Else
                                    If Mrow(objRow, "Family_mobile_Hidden") = 0 Then
                                        phone = "Family Mobile"
                                        find_done = -1
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    ElseIf common_return = 2 Then
                        For Each objRow In LRow2("Surname_ID =" & pos)
                            phone_value = Mrow(objRow, "Phone")
                            If Len(phone_value) > 0 Then
                                If Global_Sms_Hidden_Checkbox.Checked = True Then
                                    phone = "Family Phone"
                                    find_done = -1
                                    Exit For
                                Else
                                    If Mrow(objRow, "Phone_Hidden") = 0 Then
                                        phone = "Family Phone"
                                        find_done = -1
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    ElseIf common_return = 3 Then
                        For Each objRow In LRow2("Surname_ID =" & pos)
                            phone_value = Mrow(objRow, "Family_Fax")
                            If Len(phone_value) > 0 Then
                                If Global_Sms_Hidden_Checkbox.Checked = True Then
                                    phone = "Family Fax"
                                    find_done = -1
                                    Exit For
                                Else
                                    If Mrow(objRow, "Family_Fax_Hidden") = 0 Then
                                        phone = "Family Fax"
                                        find_done = -1
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    ElseIf common_return = 4 Then
                        For Each objRow In LRow2("Surname_ID =" & pos)
                            phone_value = Mrow(objRow, "Business_Phone")
                            If Len(phone_value) > 0 Then
                                If Global_Sms_Hidden_Checkbox.Checked = True Then
                                    phone = "Business Phone"
                                    find_done = -1
                                    Exit For
                                Else
                                    If Mrow(objRow, "Bussiness_phone_Hidden") = 0 Then
                                        phone = "Business Phone"
                                        find_done = -1
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    ElseIf common_return = 5 Then
                        For Each objRow In LRow2("Surname_ID =" & pos)
                            phone_value = Mrow(objRow, "Business_Fax")
                            If Len(phone_value) > 0 Then
                                If Global_Sms_Hidden_Checkbox.Checked = True Then
                                    phone = "Business Fax"
                                    find_done = -1
                                    Exit For
                                Else
                                    If Mrow(objRow, "Bussiness_fax_Hidden") = 0 Then
                                        phone = "Business Fax"
                                        find_done = -1
                                        Exit For
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' Needed because Exit For in a member loop leaves only that loop.
                    If find_done = -1 Then Exit For
                End If
            Next
            If Len(phone) = 0 Then
                If Reveal_None_Data = -1 Then
                    phone_value = "No available phone numbers"
                End If
            Else
                ' Family records take the list row's text as surname, with an empty first name.
                Call Email_Add_record(objWriter, family_group, phone, surn, "", phone_value)
                pass2 = pass2 + 1

            End If
        Catch ex As Exception
            Dim strValue As String
            strValue = ""
            Call err("Communicator export progress find family phone numbers", ex, strValue, 0)

        End Try
    End Sub
    ''' <summary>
    ''' Searches the single person row for the first checked phone category, using the same codes
    ''' and hidden-flag rules as find_family_Phone. Exit For here leaves the checklist loop at once.
    ''' </summary>
    Private Sub find_Individual_Phone(ByVal pos As Integer, ByVal SMS_Birthdate_find As String, ByVal SMS_Age_find As Integer, _
                                      ByVal Schedule_Send As String, ByVal ScheduleDate As String, ByVal ScheduleTime As String, _
                                      ByVal Schedule_Display As String, ByVal objWriter As StreamWriter)
        Try
            Dim objRow As Object = LRow2("person_ID =" & pos)
            Dim phone As String = ""
            Dim phone_value As String = ""
            Dim surname As String

            Dim find_done As Integer
            For c = 0 To Global_Checklist.Items.Count - 1
                If Global_Checklist.GetItemChecked(c) = True Then
                    Dim common_return As Object = ListItemD(Global_Checklist, c)
                    If common_return = 0 Then
                        phone_value = Srow(objRow, "Mobile_Phone")
                        If Len(phone_value) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                phone = "Personal Mobile"
                                find_done = -1
                                Exit For
                            Else
                                If Srow(objRow, "Mobile_Hidden") = 0 Then
                                    phone = "Personal Mobile"
                                    find_done = -1
                                    Exit For
                                End If
                            End If
                        End If
                    ElseIf common_return = 1 Then
                        phone_value = Srow(objRow, "Family_mobile")
                        If Len(phone_value) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                phone = "Family Mobile"
                                find_done = -1
                                Exit For
                            Else
                                If Srow(objRow, "Family_mobile_Hidden") = 0 Then
                                    phone = "Family Mobile"
                                    find_done = -1
                                    Exit For
                                End If
                            End If
                        End If
                    ElseIf common_return = 2 Then
                        phone_value = Srow(objRow, "Phone")
                        If Len(phone_value) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                phone = "Family Phone"
                                find_done = -1
                                Exit For
                            Else
                                If Srow(objRow, "Phone_Hidden") = 0 Then
                                    phone = "Family Phone"
                                    find_done = -1
                                    Exit For
                                End If
                            End If
                        End If
                    ElseIf common_return = 3 Then
                        phone_value = Srow(objRow, "Family_Fax")
                        If Len(phone_value) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                phone = "Family Fax"
                                find_done = -1
                                Exit For
                            Else
                                If Srow(objRow, "Family_Fax_Hidden") = 0 Then
                                    phone = "Family Fax"
                                    find_done = -1
                                    Exit For
                                End If
                            End If
                        End If
                    ElseIf common_return = 4 Then
                        phone_value = Mrow(objRow, "Business_Phone")
                        If Len(phone_value) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                phone = "Business Phone"
                                find_done = -1
                                Exit For
                            Else
                                If Srow(objRow, "Bussiness_phone_Hidden") = 0 Then
                                    phone = "Business Phone"
                                    find_done = -1
                                    Exit For
                                End If
                            End If
                        End If
                    ElseIf common_return = 5 Then
                        phone_value = Srow(objRow, "Business_Fax")
                        If Len(phone_value) > 0 Then
                            If Global_Sms_Hidden_Checkbox.Checked = True Then
                                phone = "Business Fax"
                                find_done = -1
                                Exit For
                            Else
                                If Srow(objRow, "Bussiness_fax_Hidden") = 0 Then
                                    phone = "Business Fax"
                                    find_done = -1
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' Surname follows the same rule as in the other lookups, under
            ' Global_Sms_Surname_Checkbox.
            If Global_Sms_Surname_Checkbox.Checked = True Then
                surname = Srow(objRow, "Other_Surname")
                If Len(surname) > 0 Then
                    If Not (Srow(objRow, "Surname_hidden") = 0 Or Hidden_Other_surname = -1) Then
                        surname = Srow(objRow, "Surname")
                    End If
                Else
                    surname = Srow(objRow, "Surname")
                End If
            Else
                surname = Srow(objRow, "Surname")
            End If
            Dim sur_id As Integer = Srow(objRow, "Surname_id")
            ' Either branch writes one record with the person's Name when a category matched, and
            ' none otherwise.
            If pass3 = 3 Then
                If Len(phone) = 0 Then
                    If Reveal_None_Data = -1 Then
                        phone_value = "No available phone numbers"
                    End If
                Else
                    Call Email_Add_record(objWriter, family_group, phone, surname, Srow(objRow, "Name"), phone_value)
                    pass2 = pass2 + 1
                End If
            Else
                If Len(phone) = 0 Then
                    If Reveal_None_Data = -1 Then
                        phone_value = "No available phone numbers"
                    End If
                Else
                    Call Email_Add_record(objWriter, family_group, phone, surname, Srow(objRow, "Name"), phone_value)
                    pass2 = pass2 + 1
                End If
            End If

        Catch ex As Exception
            Dim strValue As String
            strValue = ""
            Call err("Communicator Export find individual phone numbers", ex, strValue, 0)

        End Try
    End Sub

    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub
End Class
