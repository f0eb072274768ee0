' Exports a family directory as a set of files. It walks a master table of people grouped by
' family id and, for each family, writes one fixed-length family record and one record per member
' into two random-access files in the compile folder. It then copies optional reports, notices,
' menu files and portraits into that folder and zips it, with a password if one is set. All the
' work runs in the form's Shown handler on the UI thread, and Application.DoEvents keeps the
' progress bar painted. At each family boundary the Shown loop calls save_family_file, which first
' calls Save_family_details to write the family record and predict the member record numbers, then
' writes the member records that fill those numbers. Which fields are included follows the owner
' Export form's checklists and each source row's hidden flags.
Imports System.ComponentModel
Imports Xceed.Zip
Imports Xceed.FileSystem
Imports System.IO

Public Class Export_Directory_Progress

#Region "export structures"
    ''' <summary>
    ''' Layout of one record in Family_Details.dat. The VBFixedString widths give each string a
    ''' fixed size, so every record has the same length and FilePut can place records by number.
    ''' </summary>
    Structure family_details_export
        Dim F_Surname_id As Integer
        <VBFixedString(30)> Dim F_Surname As String
        <VBFixedString(30)> Dim F_Name1 As String
        <VBFixedString(30)> Dim F_Name2 As String
        <VBFixedString(20)> Dim F_Phone As String
        <VBFixedString(80)> Dim F_Email As String
        <VBFixedString(20)> Dim F_Mobile As String
        <VBFixedString(20)> Dim F_Fax As String
        <VBFixedString(50)> Dim F_Address1 As String
        <VBFixedString(50)> Dim F_Address2 As String
        <VBFixedString(30)> Dim F_suburb As String
        <VBFixedString(20)> Dim F_postcode As String
        <VBFixedString(10)> Dim F_state As String
        <VBFixedString(30)> Dim F_country As String
        <VBFixedString(3)> Dim F_map As String
        <VBFixedString(3)> Dim F_ref As String

        <VBFixedString(50)> Dim P_Address1 As String
        <VBFixedString(50)> Dim P_Address2 As String
        <VBFixedString(30)> Dim P_suburb As String
        <VBFixedString(20)> Dim P_postcode As String
        <VBFixedString(10)> Dim P_state As String
        <VBFixedString(30)> Dim P_country As String

        ''' <summary>
        ''' P_Position holds, packed from slot 0, the Personal_Details.dat record number of each
        ''' member. P_Person_id holds the member ids slot for slot, with zero where a slot is empty.
        ''' The Load handler sizes both to slots 0..50.
        ''' </summary>
        Dim P_Position() As Integer
        Dim P_Person_id() As Integer
    End Structure
    ''' <summary>
    ''' Layout of one record in Personal_Details.dat. There is one per family member, written in the
    ''' order that the family record's P_Position numbers predict.
    ''' </summary>
    Structure personal_details_export
        <VBFixedString(30)> Dim P_Name As String
        <VBFixedString(10)> Dim P_Gender As String
        <VBFixedString(20)> Dim P_Title As String
        <VBFixedString(30)> Dim P_Middle As String
        <VBFixedString(30)> Dim P_Other_Surname As String
        <VBFixedString(10)> Dim P_Birthdate As String
        <VBFixedString(20)> Dim P_Mobile As String
        <VBFixedString(80)> Dim P_email As String
        <VBFixedString(20)> Dim P_Bus_Phone As String
        <VBFixedString(80)> Dim P_Bus_email As String
        <VBFixedString(20)> Dim P_Bus_Fax As String
        <VBFixedString(30)> Dim P_Occ As String
        ''' <summary>
        ''' Holds the member's position code from the master table; codes 1 and 2 mark the members
        ''' whose names become the family's first and second names.
        ''' </summary>
        Dim P_position As Integer
    End Structure
#End Region

    ''' <summary>
    ''' Working arrays for the current family, filled slot for slot with member id, position code
    ''' and name. The Shown loop resizes them to 51 empty slots at the start of each family.
    ''' </summary>
    Dim Person_id() As Integer
    Dim person_pos() As Integer
    Dim person_name() As String
    ''' <summary>
    ''' Last record number written to Personal_Details.dat. It starts at 0 and is advanced before
    ''' each write, so record numbers start at 1.
    ''' </summary>
    Dim personal_details_position As Integer
    ''' <summary>
    ''' Last record number written to Family_Details.dat, also advanced before each write and
    ''' therefore also 1-based.
    ''' </summary>
    Dim Fm_details_position As Integer
    ''' <summary>
    ''' Fm_Details and Ps_Details are reused for every record, so each field has to be reassigned or
    ''' cleared before every FilePut or it carries the previous record's value.
    ''' </summary>
    Dim Fm_Details As family_details_export
    Dim Ps_Details As personal_details_export


    ''' <summary>
    ''' Receives Xceed progress events while Zip_up_file packs the compile folder.
    ''' </summary>
    Private WithEvents m_zipEvents As New ZipEvents

    Private Sub m_zipEvents_ByteProgression(ByVal sender As Object, ByVal e As ByteProgressionEventArgs) Handles m_zipEvents.ByteProgression
        ' Maps the byte progress of all files to the bar, whose Maximum Zip_up_file sets to 100.
        ' DoEvents lets the window repaint, because zipping runs on the UI thread.
        If ProgressBar.Value < 101 Then
            ProgressBar.Value = CInt(e.AllFilesBytes.Percent)
            ProgressBar.Increment(1)
        End If
        Application.DoEvents()
    End Sub

    Private Sub Tagging_Process_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes
    End Sub

    Private Sub cleanup_old_files()
        ' Errors are ignored here, so a missing folder or a locked file does not stop the export.
        On Error Resume Next
        ' The compile folder must start empty. The later File.Copy calls do not overwrite and
        ' throw if the target exists, and the zip step packs every file found in this folder.
        Common_File.RemoveFiles(Directory_Setup & "compile\", "*.*")

    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer creates the controls and Scale_Mode_Rescale_Set
    ''' runs after, so the pair brackets InitializeComponent.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Directory_Process_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ReDim to 50 gives 51 slots (0..50), which the fixed loops in Save_family_details rely
        ' on. This must happen before Shown starts writing family records.
        ReDim Fm_Details.P_Position(50)
        ReDim Fm_Details.P_Person_id(50)

    End Sub

    Private Sub Directory_Process_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            CursorBusy()
            ' Clearing the folder comes before opening the record files, so files this run creates
            ' are not removed.
            cleanup_old_files()

            Dim Web_timer As Integer

            ' Takes timer(), the seconds since midnight, plus half a second, stored as a whole
            ' number. The wait loop at the end keeps the dialog up until the clock passes this
            ' mark.
            Web_timer = timer()
            Web_timer = Web_timer + 0.5

            '..... open view

            Call OpenSE("tbl_address")
            ' The lookups later read table QRY_1 from four datasets: Dtset_S_E for family rows,
            ' Dtset_S_E2 for person rows, Dtset_S_E3 for suburbs by family and type, and
            ' Dtset_S_E4 for occupations.
            Call OpenSE2("tbl_Personal_details")
            Call OpenSE3("Qry_suburb_load")
            Call OpenSE4("qry_occupation_load")

            Dim Path As String
            Dim Path2 As String
            Path = Directory_Setup & "Compile\" & "Family_Details.dat"
            Path2 = Directory_Setup & "Compile\" & "Personal_Details.dat"


            Fm_details_position = 0


            ' File 1's record length is Len(Fm_Details) plus 420 bytes. FilePut places record n at
            ' (n-1) times this length, so any reader must use the same length. File numbers 1 and
            ' 2 are written by the save methods below, so both files stay open until the loop
            ' ends.
            FileOpen(1, Path, OpenMode.Random, OpenAccess.Write, , Len(Fm_Details) + 420)
            FileOpen(2, Path2, OpenMode.Random, OpenAccess.Write, , Len(Ps_Details))

            Dim Surname_id As Integer
            Dim last_surname_id As Integer
            Dim break_val As Integer
            Dim name1 As String
            Dim name2 As String
            Dim last_surname As String
            Dim address_1 As String
            Dim address_2 As String
            Dim suburb As String
            Dim postcode As String
            Dim state As String
            Dim country As String
            Dim map_ref As String
            Dim res_ref As String
            Dim Family_phone As String
            Dim Family_Email As String
            Dim Family_mobile As String
            Dim Family_fax As String

            Dim pos_address_1 As String
            Dim pos_address_2 As String
            Dim pos_suburb As String
            Dim pos_postcode As String
            Dim pos_state As String
            Dim pos_country As String

            Dim occupation As String

            Dim next_count As Integer


            Surname_id = 0
            last_surname_id = 0
            break_val = 0


            name1 = ""
            name2 = ""
            last_surname = ""
            address_1 = ""
            address_2 = ""
            suburb = ""
            postcode = ""
            state = ""
            country = ""
            map_ref = ""
            res_ref = ""
            Family_phone = ""
            Family_Email = ""
            Family_mobile = ""
            Family_fax = ""

            pos_address_1 = ""
            pos_address_2 = ""
            pos_suburb = ""
            pos_postcode = ""
            pos_state = ""
            pos_country = ""

            occupation = ""

            ReDim Person_id(50) '.... array for id of each member
            ReDim person_pos(50)
            ReDim person_name(50)

            next_count = 0
            personal_details_position = 0

            ' Math.Max keeps Maximum from going negative on an empty table. Each row index X is
            ' then used directly as the bar value.
            ProgressBar.Maximum = Math.Max(0, Master_Table.Rows.Count - 1)

            ' Master_Table columns used: 0 surname, 1 member name, 2 family id, 3 person id, 4
            ' position code. A family is saved whenever the id changes, so one family's rows must
            ' be adjacent; if they are split, the family is written twice. With an empty table the
            ' loop never runs, and the final save sees blank names and writes nothing.
            For X As Integer = 0 To Master_Table.Rows.Count - 1
                Surname_id = CInt(Master_Table.Rows(X).Item(2))

                ProgressBar.Value = X
                ProgressBar.Refresh()
                Application.DoEvents()

                ' break_val makes the first row's id the current family, so the first row does not
                ' trigger a save of an empty family.
                If break_val = 0 Then
                    last_surname_id = Surname_id
                    break_val = -1
                End If


10:

                ' At a boundary the previous family is written, the buffers are reset, and GoTo 10
                ' repeats the test. The ids now match, so the current row falls through and
                ' becomes slot 0 of the new family. Example: ids 5, 5, 7 save family 5 with two
                ' members when row 3 arrives, then store row 3 as family 7's first member.
                If Surname_id <> last_surname_id Then
                    '... save originally family record and start a new one
                    save_family_file(last_surname_id, last_surname, name1, name2, person_name, Person_id, person_pos)

                    last_surname_id = Surname_id

                    ReDim Person_id(50)
                    ReDim person_pos(50)
                    ReDim person_name(50)
                    name1 = ""
                    name2 = ""
                    next_count = 0
                    GoTo 10
                End If


                '....... 2nd name
                Select Case CInt(Master_Table.Rows(X).Item(4))
                    ' Code 1 supplies name1 and code 2 supplies name2. Other codes only reach the
                    ' member arrays, and if two rows share a code the later row's name wins.
                    Case 1 '.............. first name
                        name1 = Master_Table.Rows(X).Item(1)
                    Case 2 '.............. 2nd name
                        name2 = Master_Table.Rows(X).Item(1)

                End Select
                '..... take the first 51 people
                If next_count < 51 Then
                    ' Only slots 0..50 exist, so a family keeps at most 51 members. Any further
                    ' members are left out of both files.
                    Person_id(next_count) = Master_Table.Rows(X).Item(3)
                    person_pos(next_count) = Master_Table.Rows(X).Item(4)
                    person_name(next_count) = Master_Table.Rows(X).Item(1)
                    next_count = next_count + 1
                End If
                ' When the boundary save runs, last_surname holds the surname from the family's
                ' last row.
                last_surname = Master_Table.Rows(X).Item(0)
60:

            Next
            '........... save the last record
            save_family_file(last_surname_id, last_surname, name1, name2, person_name, Person_id, person_pos)

            ' By this point the last family has been saved after the loop, because it has no
            ' following boundary to trigger the save. The bar is forced to full.
            ProgressBar.Value = ProgressBar.Maximum
            ProgressBar.Refresh()
            Application.DoEvents()

            ' Both record files are closed, which flushes them, before any copying or zipping, so
            ' Zip_up_file packs their complete contents.
            FileClose(1)
            FileClose(2)
            '.......... save the location of the address format.
            If address_format = True Then
                ' Format.dat is written only when address_format is set, and it holds a single
                ' fixed line.
                Dim format_file As StreamWriter
                format_file = New StreamWriter(Directory_Setup & "compile\Format.dat")
                format_file.WriteLine("Nz")
                format_file.Close()
                format_file.Dispose()
            End If

            '.............. copy any report or image files over to the directory

            If CType(Owner, Export).Include_Report.Checked = True Then
                ' Each checked saved-report name gets ".rdf" appended and is copied from
                ' Directory_Setup only if the file exists; missing reports are skipped without
                ' notice.
                Dim report_file As String
                For Each C As Object In Export_Add_report.saved_reports.CheckedItems
                    report_file = C & ".rdf"
                    If File.Exists(Directory_Setup & report_file) Then
                        File.Copy(Directory_Setup & report_file, Directory_Setup & "compile\" & report_file)
                    End If
                Next
            End If

            '............. copy password file over
            If CType(Owner, Export).Include_Main_menu_notice.Checked = True Then
                ' Main_Menu.dat is written only when this notice file exists and was copied and
                ' directory_display is also checked.
                If File.Exists(Directory_Setup & "Directory_Main_Menu.dat") Then
                    File.Copy(Directory_Setup & "Directory_Main_Menu.dat", Directory_Setup & "compile\Directory_Main_Menu.dat")
                    If CType(Owner, Export).directory_display.Checked = True Then '........... if included directory save menu file 
                        Dim M_file As String
                        M_file = Directory_Setup & "compile\Main_Menu.dat"
                        ' Deleting first and then writing leaves Main_Menu.dat holding exactly one
                        ' line.
                        If File.Exists(M_file) = True Then
                            File.Delete(M_file)
                        End If

                        Dim Main_file As StreamWriter
                        Main_file = New StreamWriter(M_file) 'OverWrite
                        Main_file.WriteLine("Directory")
                        Main_file.Close()
                        Main_file.Dispose()
                    End If
                End If

            End If

            ' Notice.dat is copied only when its option is checked and the file exists.
            If CType(Owner, Export).Include_notice.Checked = True Then
                If File.Exists(Directory_Setup & "Notice.dat") Then
                    File.Copy(Directory_Setup & "Notice.dat", Directory_Setup & "compile\Notice.dat")
                End If
            End If

            '......... create the dummy file to assist sort out saved data

            Dim Directory_Flag As String
            ' This flag file is written on every export that reaches this point, with a single
            ' "Directory" line, replacing any earlier copy.
            Directory_Flag = Directory_Setup & "compile\" & Pc_Directory_Dummy_File
            If File.Exists(Directory_Flag) = True Then
                File.Delete(Directory_Flag)
            End If

            Dim Main_dummy As StreamWriter
            Main_dummy = New StreamWriter(Directory_Flag) 'OverWrite
            Main_dummy.WriteLine("Directory")
            Main_dummy.Close()
            Main_dummy.Dispose()


            '............ zip_file into a password protected one, if required.
            Zip_up_file()


            '..............  END

            While Web_timer >= timer() AndAlso timer() >= Web_timer - 1
                ' Pumps messages until timer() passes the mark taken at the start. The second test
                ' ends the wait if the clock reads more than a second below the mark, as when
                ' timer() restarts at midnight. If the export ran past the mark, the loop body
                ' never runs.
                Application.DoEvents()
            End While
            CursorFree()

            ' All work runs inside Shown, with DoEvents keeping the window painted. Closing here
            ' closes the dialog once the export ends.
            Close() ' Mono's ShowDialog fails on a form disposed in its Shown event; FormClosing disposes it after

        Catch ex As Exception
            Dim Comment As String = ""
            ' Any exception from the family loop, the record writes or the file copies lands here.
            ' It is passed to err with this context text, and the form still closes, leaving any
            ' remaining steps undone.
            err("Export Family Directory shown window", ex, Comment, 0)
            Close() ' Mono's ShowDialog fails on a form disposed in its Shown event; FormClosing disposes it after

        End Try

    End Sub

    ''' <summary>
    ''' Packs every file in the compile folder, including subfolders, into the archive named by
    ''' PassA. It is called only after both record files are closed.
    ''' </summary>
    Private Sub Zip_up_file()

        ProgressBar.Maximum = 100
        ProgressBar.Value = 0
        Application.DoEvents()
        Text = "Now Compressing Directory File"
        Application.DoEvents()

        Dim test_files As New DiskFile(PassA)
        ' The archive file is created when it does not exist yet, before ZipArchive opens it.
        If test_files.Exists = False Then test_files.Create()
        Dim m_zipFile As New ZipArchive(test_files)

        '........ encrypt file if it is a password one
        With CType(Owner, Export)
            If .directory_password_option.Checked = True Then
                ' The password is trimmed and upper-cased before use, so " abc " becomes "ABC" and
                ' opening the archive needs the upper-case form.
                m_zipFile.DefaultEncryptionPassword = UCase(Trim(.directory_password.Text))
            End If
        End With

        ' With spanning off, the output stays a single archive file.
        m_zipFile.AllowSpanning = False
        Dim test_folders As New DiskFolder(Directory_Setup & "compile")
        Dim o1 = "*.*"
        Dim o2 = True


        Try
            ' Arguments: the event sink that drives the progress bar, user data, the target
            ' archive, recurse into subfolders (o2), replace existing entries, and file mask o1. A
            ' failure shows the error text and sets pass1 to 1 instead of propagating, so Shown
            ' still finishes and closes.
            test_folders.CopyFilesTo(m_zipEvents, "Zipping", m_zipFile, o2, True, o1)
        Catch ex As Exception
            MsgBox("The program was unable to make the zip file" & Carriage_R_D & "The following is the error message received" & Carriage_R_D & ex.Message, vbInformation + vbOKOnly, Pc)
            pass1 = 1
        End Try


    End Sub

    ''' <summary>
    ''' Writes nothing for a family with neither a code-1 nor a code-2 name. Otherwise
    ''' Save_family_details writes the family record first, numbering members from
    ''' personal_details_position before this method advances it. The loop then writes one record
    ''' per id in slot order, so the numbers match. Example: if personal_details_position is 7 and
    ''' slots 0..2 hold ids, the family lists 8, 9, 10 and records 8, 9, 10 are written here.
    ''' </summary>
    Sub save_family_file(ByVal sur_id As Integer, ByVal surname As String, ByVal nm1 As String, ByVal nm2 As String, ByVal person_name() As String, ByVal Person_id() As Integer, ByVal person_pos() As Integer)

        Dim Title As String
        Dim Gender As String
        Dim Middle_name As String
        Dim other_surname As String
        Dim B_Date As String
        Dim mobile As String
        Dim email As String
        Dim bus_phone As String
        Dim bus_email As String
        Dim bus_fax As String
        Dim occupation As String

        Dim Person_name1 As String
        Dim Person_position As Integer

        Dim ppid As Integer

        If Len(nm1) > 0 Or Len(nm2) > 0 Then

            Save_family_details(sur_id, surname, nm1, nm2, Person_id, person_pos)

            ' The fields are reset once per family, not per member; each checklist key reassigns
            ' its own field for every member found.
            Title = ""
            Gender = ""
            Middle_name = ""
            other_surname = ""
            B_Date = ""
            mobile = ""
            email = ""
            bus_phone = ""
            bus_email = ""
            bus_fax = ""
            occupation = ""


            ' UBound is 50, because the arrays passed in always have 51 slots.
            For inc_persn_id As Integer = 0 To UBound(Person_id)
                '............. each person

                Dim location As Object
                Dim occu_loc As Object
                Dim I As Integer

                ppid = Person_id(inc_persn_id)


                ' The loop stops at the first id that is not above 0, or after the last of the 51 slots.
                ' Ids are filled from index 0 with no gaps, so this marks the end of the family.
                If ppid > 0 Then
                    ' Looks up the member's row by id. A member with no row still gets a record
                    ' holding only the name and position, so the record count still matches the
                    ' numbers already stored in the family record.
                    location = Dtset_S_E2.Tables("QRY_1").Select("person_id=" + CStr(ppid))
                    Dim Position As Integer

                    Position = person_pos(inc_persn_id)
                    If location.length > 0 Then
                        '............ lookup the family member in the auxiliary table
                        For X As Integer = 0 To CType(Owner, Export).Family_Directory_export.Items.Count - 1

                            Select Case ListItemD(CType(Owner, Export).Family_Directory_export, X)
                                Case 1

                                    If Val(location(0).Item("Title_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        Title = Vrow(location(0).Item("Title"))
                                    Else
                                        Title = ""
                                    End If

                                Case 2
                                    If CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        Dim gen As Integer
                                        ' Gender code 1 becomes Male, 2 becomes Female, and 0 is
                                        ' left blank.
                                        gen = Val(Vrow(location(0).Item("gender")))
                                        If gen = 0 Then
                                            Gender = ""
                                        End If
                                        If gen = 1 Then
                                            Gender = "Male"
                                        End If
                                        If gen = 2 Then
                                            Gender = "Female"
                                        End If
                                    Else
                                        Gender = ""
                                    End If

                                Case 3
                                    If Val(location(0).Item("Middle_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        Middle_name = Vrow(location(0).Item("Middle_name"))
                                    Else
                                        Middle_name = ""
                                    End If

                                Case 4
                                    If Val(location(0).Item("Surname_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        other_surname = Vrow(location(0).Item("Other_surname"))
                                    Else
                                        other_surname = ""
                                    End If
                                Case 5
                                    If Val(location(0).Item("Birthdate_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        B_Date = Vrow(location(0).Item("Birthdate"))
                                        ' Example: "12/05/1800" becomes "12/05/XXXX". The test
                                        ' finds 1800 anywhere in the text, but always replaces the
                                        ' last four characters.
                                        If InStr(1, B_Date, "1800") > 0 Then
                                            B_Date = Left1(B_Date, Len(B_Date) - 4) & "XXXX"
                                        End If

                                    Else
                                        B_Date = ""
                                    End If
                                Case 13
                                    If Val(location(0).Item("Mobile_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        mobile = Vrow(location(0).Item("Mobile_phone"))
                                    Else
                                        mobile = ""
                                    End If
                                Case 14
                                    If Val(location(0).Item("Email_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        email = Vrow(location(0).Item("Personal_email"))
                                    Else
                                        email = ""
                                    End If
                                Case 15
                                    If Val(location(0).Item("Bussiness_phone_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        bus_phone = Vrow(location(0).Item("Business_phone"))
                                    Else
                                        bus_phone = ""
                                    End If
                                Case 16
                                    If Val(location(0).Item("Bussiness_email_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        bus_email = Vrow(location(0).Item("Business_email"))
                                    Else
                                        bus_email = ""
                                    End If
                                Case 17

                                    If Val(location(0).Item("Bussiness_fax_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        bus_fax = Vrow(location(0).Item("Business_fax"))
                                    Else
                                        bus_fax = ""
                                    End If

                                Case 18
                                    If Val(location(0).Item("Bussiness_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                                        ' Occupation is gated by the person row's Bussiness_hidden
                                        ' flag, but its value is read from Dtset_S_E4 by person
                                        ' id. If there is no matching row, the occupation is
                                        ' blank.
                                        occu_loc = Dtset_S_E4.Tables("QRY_1").Select("person_id = " + CStr(ppid))
                                        If occu_loc.length > 0 Then
                                            occupation = Vrow(occu_loc(0).Item("occupation"))
                                        Else
                                            occupation = ""
                                        End If
                                    Else
                                        occupation = ""
                                    End If

                            End Select
                        Next
                    Else
                        '........... person does not exist in the aux table, set all fields to be empty.
                        Title = ""
                        Gender = ""
                        Middle_name = ""
                        other_surname = ""
                        B_Date = ""
                        mobile = ""
                        email = ""
                        bus_phone = ""
                        bus_email = ""
                        bus_fax = ""
                        occupation = ""

                    End If

                    Person_name1 = person_name(inc_persn_id)
                    Person_position = person_pos(inc_persn_id)


                    '......... save personal record here
                    Ps_Details.P_Name = Person_name1
                    Ps_Details.P_Gender = Gender
                    Ps_Details.P_Title = Title
                    Ps_Details.P_Middle = Middle_name
                    Ps_Details.P_Other_Surname = other_surname
                    Ps_Details.P_Birthdate = B_Date
                    Ps_Details.P_Mobile = mobile
                    Ps_Details.P_email = email
                    Ps_Details.P_Bus_Phone = bus_phone
                    Ps_Details.P_Bus_email = bus_email
                    Ps_Details.P_Bus_Fax = bus_fax
                    Ps_Details.P_Occ = occupation
                    Ps_Details.P_position = Person_position

                    ' The record number is advanced before the write, so the export's first member
                    ' lands in record 1. FilePut writes each string at its fixed width.
                    personal_details_position = personal_details_position + 1
                    FilePut(2, Ps_Details, personal_details_position)

                Else
                    Exit For
                End If
            Next
            '............. end each person

        End If

    End Sub

    ''' <summary>
    ''' Builds and writes one family record. Contact and street fields come from the family's row in
    ''' Dtset_S_E, and suburb and postcode come from Dtset_S_E3 rows of type 1 (residential) or type
    ''' 2 (postal). It also copies portraits and fills the member arrays. A family with no row is
    ''' still written, with its id, surname and names but blank contact fields.
    ''' </summary>
    Sub Save_family_details(ByVal sur_id As Integer, ByVal surname As String, ByVal nm1 As String, ByVal nm2 As String, ByVal Person_id() As Integer, ByVal person_pos() As Integer)


        Dim address_1 As String
        Dim address_2 As String
        Dim suburb As String
        Dim postcode As String
        Dim state As String
        Dim country As String
        Dim map_ref As String
        Dim res_ref As String
        Dim Family_phone As String
        Dim Family_Email As String
        Dim Family_mobile As String
        Dim Family_fax As String

        Dim pos_address_1 As String
        Dim pos_address_2 As String
        Dim pos_suburb As String
        Dim pos_postcode As String
        Dim pos_state As String
        Dim pos_country As String

        address_1 = ""
        address_2 = ""
        suburb = ""
        postcode = ""
        state = ""
        country = ""
        map_ref = ""
        res_ref = ""
        Family_phone = ""
        Family_Email = ""
        Family_mobile = ""
        Family_fax = ""

        pos_address_1 = ""
        pos_address_2 = ""
        pos_suburb = ""
        pos_postcode = ""
        pos_state = ""
        pos_country = ""


        Dim location As Object
        ' Only the first matching family row is used for every field below.
        location = Dtset_S_E.Tables("QRY_1").Select("surname_id = " + CStr(sur_id))


        If location.length > 0 Then

            Dim key As Integer
            Dim address_ar As Object
            Dim pos_address_ar As Object

            '.............. lookup the address

            For X As Integer = 0 To CType(Owner, Export).Family_Directory_export.Items.Count - 1
                ' Keys 6 to 11 are the family-level fields; this method ignores any other key in
                ' the checklist.
                key = ListItemD(CType(Owner, Export).Family_Directory_export, X)
                Select Case key

                    Case 8  '.................... Phone 
                        If Val(location(0).Item("phone_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                            Family_phone = Vrow(location(0).Item("phone"))
                        Else
                            Family_phone = ""
                        End If
                    Case 9
                        If Val(location(0).Item("family_email_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                            Family_Email = Vrow(location(0).Item("family_email"))
                        Else
                            Family_Email = ""
                        End If
                    Case 10
                        If Val(location(0).Item("family_mobile_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                            Family_mobile = Vrow(location(0).Item("family_mobile"))
                        Else
                            Family_mobile = ""
                        End If
                    Case 11
                        If Val(location(0).Item("family_fax_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                            Family_fax = Vrow(location(0).Item("family_fax"))
                        Else
                            Family_fax = ""
                        End If
                    Case 6 '.................... Family_Address
                        If Val(location(0).Item("res_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                            address_1 = Vrow(location(0).Item("res_street"))
                            address_2 = Vrow(location(0).Item("res_street2"))
                            ' Suburb and postcode come from the first type-1 row for this family;
                            ' if there is none, both stay blank.
                            address_ar = Dtset_S_E3.Tables("QRY_1").Select("surname_id = " + CStr(sur_id) + " AND type = 1")
                            If address_ar.length > 0 Then
                                suburb = Vrow(address_ar(0).Item("suburb"))
                                postcode = Vrow(address_ar(0).Item("postcode_var"))
                            Else
                                suburb = ""
                                postcode = ""
                            End If

                            state = Vrow(location(0).Item("res_state"))
                            country = Vrow(location(0).Item("res_country"))
                            map_ref = Vrow(location(0).Item("res_map"))
                            res_ref = Vrow(location(0).Item("res_ref"))


                        Else
                            address_1 = ""
                            address_2 = ""
                            suburb = ""
                            postcode = ""
                            state = ""
                            country = ""
                            map_ref = ""
                            res_ref = ""

                        End If

                    Case 7 '.................... Postal_Address
                        If Val(location(0).Item("post_hidden").ToString) = 0 And CType(Owner, Export).Family_Directory_export.GetItemChecked(X) Then
                            pos_address_1 = Vrow(location(0).Item("post_street"))
                            pos_address_2 = Vrow(location(0).Item("post_street2"))
                            ' The postal suburb and postcode use the first type-2 row in the same
                            ' way.
                            pos_address_ar = Dtset_S_E3.Tables("QRY_1").Select("surname_id = " + CStr(sur_id) + " AND type = 2")
                            If pos_address_ar.length > 0 Then
                                pos_suburb = Vrow(pos_address_ar(0).Item("suburb"))
                                pos_postcode = Vrow(pos_address_ar(0).Item("postcode_var"))
                            Else
                                pos_suburb = ""
                                pos_postcode = ""
                            End If
                        Else
                            pos_address_1 = ""
                            pos_address_2 = ""
                            pos_suburb = ""
                            pos_postcode = ""
                            pos_state = ""
                            pos_country = ""

                        End If

                        '............. These cannot be hidden.
                        pos_state = Vrow(location(0).Item("post_state"))
                        ' State and country are assigned whenever the checklist contains key 7,
                        ' whether or not that entry is checked or hidden.
                        pos_country = Vrow(location(0).Item("post_country"))

                End Select
            Next


        End If


        ' Every family field is reassigned here, because Fm_Details still holds the previous
        ' family's values.
        Fm_Details.F_Surname_id = sur_id
        Fm_Details.F_Surname = surname
        Fm_Details.F_Name1 = nm1
        Fm_Details.F_Name2 = nm2
        Fm_Details.F_Phone = Family_phone
        Fm_Details.F_Email = Family_Email
        Fm_Details.F_Mobile = Family_mobile
        Fm_Details.F_Fax = Family_fax
        Fm_Details.F_Address1 = address_1
        Fm_Details.F_Address2 = address_2
        Fm_Details.F_suburb = suburb
        Fm_Details.F_postcode = postcode
        Fm_Details.F_state = state
        Fm_Details.F_country = country
        Fm_Details.F_map = map_ref
        Fm_Details.F_ref = res_ref

        Fm_Details.P_Address1 = pos_address_1
        Fm_Details.P_Address2 = pos_address_2
        Fm_Details.P_suburb = pos_suburb
        Fm_Details.P_postcode = pos_postcode
        Fm_Details.P_state = pos_state
        Fm_Details.P_country = pos_country

        '................. copy portraits to directory - three cases, A,B,C
        If CType(Owner, Export).include_portraits.Checked = True Then
            ' Items 0 to 2 of the portraits list copy the A, B or C portrait, named by prefix and
            ' family id, from Portrait_Path into Compile. Example: family 42 copies A42.jpg.
            If CType(Owner, Export).portraits.GetItemChecked(0) Then
                'A family
                If File.Exists(Portrait_Path & "A" & CInt(sur_id) & ".jpg") Then
                    File.Copy(Portrait_Path & "A" & CInt(sur_id) & ".jpg", Directory_Setup & "Compile\" & "A" & CInt(sur_id) & ".jpg")
                End If
            End If

            If CType(Owner, Export).portraits.GetItemChecked(1) Then
                'B family
                If File.Exists(Portrait_Path & "B" & CInt(sur_id) & ".jpg") Then
                    File.Copy(Portrait_Path & "B" & CInt(sur_id) & ".jpg", Directory_Setup & "Compile\" & "B" & CInt(sur_id) & ".jpg")
                End If
            End If

            If CType(Owner, Export).portraits.GetItemChecked(2) Then
                'C family
                If File.Exists(Portrait_Path & "C" & CInt(sur_id) & ".jpg") Then
                    File.Copy(Portrait_Path & "C" & CInt(sur_id) & ".jpg", Directory_Setup & "Compile\" & "C" & CInt(sur_id) & ".jpg")
                End If
            End If

        End If

        '................ zero all person ids
        For X As Integer = 0 To 50
            ' P_Position is filled only for occupied slots, so without this clearing the previous
            ' family's numbers would remain past this family's member count.
            Fm_Details.P_Position(X) = 0
            Fm_Details.P_Person_id(X) = 0
        Next

        Dim ptr As Integer '........... save the actual seq no
        Dim XX As Integer
        Dim seq_no As Integer
        ' seq_no predicts the member record numbers, starting from the current
        ' personal_details_position. Example: position 7 and ids 15, 22, 0... give P_Person_id 15,
        ' 22, 0... and P_Position 8, 9, 0...
        seq_no = personal_details_position
        XX = 0
        For X As Integer = 0 To 50
            Fm_Details.P_Person_id(X) = Person_id(X)

            If Person_id(X) > 0 Then
                seq_no = seq_no + 1

                Fm_Details.P_Position(XX) = seq_no

                XX = XX + 1
                '................ store the portait of each person - D.jpg where D is the id
                If CType(Owner, Export).include_portraits.Checked = True Then
                    ' Item 3 of the portraits list copies each member's portrait, named by person
                    ' id; for example, member 15 copies 15.jpg.
                    If CType(Owner, Export).portraits.GetItemChecked(3) Then
                        'Person id family
                        If File.Exists(Portrait_Path & Person_id(X) & ".jpg") Then
                            File.Copy(Portrait_Path & Person_id(X) & ".jpg", Directory_Setup & "Compile\" & Person_id(X) & ".jpg")
                        End If
                    End If
                End If

            End If
        Next
        '................. and save the family record
        Fm_details_position = Fm_details_position + 1
        ' Family records are numbered from 1 in the order families are saved.
        FilePut(1, Fm_Details, Fm_details_position)


    End Sub

    Private Sub ProgressBar_Click(sender As Object, e As EventArgs) Handles ProgressBar.Click

    End Sub
End Class
