' Handles the family editor's toolbar: starting a blank or pre-filled family file, closing, help,
' saving, deleting a whole family, and opening the notes, portrait and library dialogs. Every
' handler except Help first calls Test_Validate, so a failed textbox validation cancels the
' action. The handlers that start a new file or open another area also call Check_For_Saving_File
' with an area code, so pending edits are dealt with before anything else happens. Flags follow a
' -1 for yes and 0 for no convention. Dialogs are fed through shared state (lists filled by
' ListBuild8 or ComboBuild, plus pass1, pass14 and passb) before ShowDialog. Load_Pre_New_Data
' fills the editor from the Editor_Pre_fill form's adult and child lists and marks each person as
' changed.
Imports System.Runtime.InteropServices.Marshal
Imports TXTextControl
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.PowerPacks
Imports MailBee.AntispamEngine
Imports ActiveReports
Imports ActiveReports.Document
Imports System.Data
Imports System.Data.SqlClient
Imports System.Object
Imports System.Drawing.Printing
Imports AForge.Video.DirectShow
Imports AForge.Video
Imports Write_Letter
Imports TXTextControl.DocumentServer
Imports System.IO

Partial Public Class Editor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts an empty family file. The checks run in a fixed order: validation, evaluation lock,
    ''' saving the current file, pushing any cloud update, then the security test. Any of them can
    ''' stop the action, and all of them run before the editor is cleared by
    ''' Setup_New_Family_File(-1).
    ''' </summary>
    Private Sub New_Add_Record_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Add_Record.Click
        Try
            ' A validation failure stops here, before the evaluation message is shown.
            If Test_Validate() = -1 Then Exit Sub
            If evaluation = -1 Then
                MsgBox("Unable to Add a new family file as this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Area code 0 tells Check_For_Saving_File that a new file is being started. A result
            ' of -1 means the user cancelled.
            If Check_For_Saving_File(0) = -1 Then Exit Sub
            Check_Saving_Cloud_File()
            ' Any positive result from Secure_Test blocks the new file.
            If Secure_Test(1) > 0 Then Exit Sub
            Setup_New_Family_File(-1)
        Catch ex As Exception
            err("Editor New Family File", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Takes the same path as New_Add_Record_Click. The only difference is that it passes 0 instead
    ''' of -1 to Setup_New_Family_File, which selects the pre-fill route rather than a blank file.
    ''' </summary>
    Private Sub New_Pre_fill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles New_Pre_fill.Click
        Try
            If Test_Validate() = -1 Then Exit Sub
            If evaluation = -1 Then
                MsgBox("Unable to Add a new family file as this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Check_For_Saving_File(0) = -1 Then Exit Sub
            Check_Saving_Cloud_File()
            If Secure_Test(1) > 0 Then Exit Sub
            Setup_New_Family_File(0)
        Catch ex As Exception
            err("Editor New Family File", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Returns -1 when validation of the control that had focus failed, and 0 otherwise. The flag
    ''' is cleared first. Moving focus to Surname raises the previous control's Leave and Validating
    ''' events synchronously, so only a handler that runs during this focus change can set
    ''' Test_Validating to -1 before it is read.
    ''' </summary>
    Private Function Test_Validate() As Integer
        'Run Validate on Textbox
        Test_Validating = 0
        Surname.Focus()
        ' Puts the caret at the end of the surname so the user can keep typing without the text
        ' being selected.
        Surname.Select(Surname.Text.Length, 0)
        If Test_Validating = -1 Then Return -1
        Return 0
    End Function
    Private Sub ToolStripButton_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Close.Click
        If Test_Validate() = -1 Then Exit Sub
        ' The exit flag must be set before Close(). The form's closing events fire synchronously
        ' inside Close() and can read it there.
        allow_exit_editor = -1
        ' Copies the on-screen fields of the current person back into memory before the form
        ' closes.
        update_current_person_data()
        Me.Close()
    End Sub
    Private Sub Tool_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Help.Click
        ' The form's Tag is passed as the help key, so each form that uses this call supplies its
        ' own help topic.
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Tool_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Save.Click
        Try
            ' When auto-save is on, the explanation dialog is shown on every save until the
            ' Editor_Auto_Save.Dat marker file exists in the local settings folder.
            If Family_Auto_Save = -1 Then
                If File.Exists(local_setting_path & "Editor_Auto_Save.Dat") = False Then Editor_Message_Auto_Save.ShowDialog()
            End If
            If Test_Validate() = -1 Then Exit Sub
            update_current_person_data()
            ' Save_Family_data runs only when Global_Change shows that something has been edited.
            ' Saving an unchanged file does nothing.
            If Global_Change = -1 Then Save_Family_data()
        Catch ex As Exception
            err("Editor Save Family File", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Permanently deletes the open family. In order, it clears library loans, unlocks the file,
    ''' removes each member's care records, notifies the cloud host, removes the portrait and note
    ''' files, and deletes the surname row. Last, it resets the editor to a new file.
    ''' </summary>
    Private Sub Tool_Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Delete.Click
        Try
            If Test_Validate() = -1 Then Exit Sub
            Dim Text As String = ""
            Dim Value As Integer
            Dim Current As Integer
            Dim Zip_Check As Integer
            Dim STP2 As Integer
            Dim MC As Integer
            Dim CPF As Integer
            ' Here a result of 0 stops the delete, which is the reverse of the -1 convention used
            ' by the other checks.
            If Read_only_test() = 0 Then Exit Sub
            update_current_person_data()
            If evaluation = -1 Then
                Value = MsgBox("Unable to delete this file while this program is in 'Evaluation' mode. Purchasing the full program will allow you to use all options within " & Pc, MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Test_Cloud_Ability_To_Save() = 0 Then Exit Sub
            If network_available() = 0 Then Exit Sub
            If Test_Cant_Delete_Person() = -1 Then Exit Sub
            If Zip_Check = 0 Then
                ' Two separate Yes/No confirmations are shown. Each defaults to No through
                ' DefaultButton2, and MsgBox returns 7 (No) when the user declines, which exits.
                Value = MsgBox("This function will permanent remove this families records." & Carriage_R_D & "An alternative option to deleting a family file is to archive it by using the 'Family Condition' option." & Carriage_R_D & "Please confirm that you wish to permanently delete of this family file.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Pc)
                If Value = 7 Then Exit Sub
                Value = MsgBox("Are you certain that you wish to permanently remove this families records?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Pc)
                If Value = 7 Then Exit Sub
            End If
            ' Stops when the care-record check returns -1, before anything is changed.
            If Test_If_CarePlus_Files_Exist(1, Adult_list, Child_list, 0) = -1 Then Exit Sub
            ' Fills Id_Used with the person ids of this family. Every later step (the loan query,
            ' care records, cloud list and per-person files) loops over it.
            Get_People_Personal_Id()
            ' The transfer arrays are sized to one per person plus three spare slots. That covers
            ' up to three family portraits plus one image per person, and two family note files
            ' plus one notes file per person.
            ReDim transfer_notes_memory(UBound(Id_Used) + 3)
            ReDim transfer_images_memory(UBound(Id_Used) + 3)
            ' Builds an OR filter over every member. For ids 12 and 15, the loop gives
            ' "[person_id] = 12 OR [person_id] = 15". STP2 marks that the first term has been
            ' written, so later terms get the " OR " prefix. The result is then wrapped in
            ' brackets.
            For I = 0 To UBound(Id_Used)
                Current = Id_Used(I)
                If STP2 = 0 Then
                    Text = "[person_id] = " & Current
                    STP2 = -1
                Else
                    Text = Text & " OR [person_id] = " & Current
                End If
            Next
            Text = "( " & Text & " )"
            OpenSE("SELECT * FROM [tbl_library_loan] WHERE " & Text & ";")
            ' MaxRowSE holds the last row index of the open result set, so -1 means the family has
            ' nothing on loan.
            If MaxRowSE > -1 Then
                Value = MsgBox("This family has at least one asset on loan from the Library, if you continue to delete the family the loaned assets will be assumed to have been returned, for further information on loaned assets 'Cancel' the operation of deleting this family and enter the library program or view information of loaned assets by pressing the 'Library' button in the toolbar of the family editor." & Carriage_R_D & "Do you wish to continue with deleting this family?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                If Value = 7 Then
                    Exit Sub
                End If
                ' Each loaned asset is opened on the second recordset (SE2), and its status is
                ' edited and saved. This leaves the loan rows open on SE so that DeleteAllRowsSE
                ' can remove them all after the loop.
                For I = 0 To MaxRowSE
                    Current = ViewSE("asset_id", I)
                    OpenSE2("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id] =" & Current & ";")
                    EditSE2("status", 0, 1)
                    SaveSE2()
                Next
                DeleteAllRowsSE()
                SaveSE()
            End If
            ' The family file's lock is released before the records behind it are removed.
            Unlock_Family_File(Me.lock_memory)
            ' Asks the address book to reload, since this family will no longer exist.
            address_book_refresh = -1
            For I = 0 To UBound(Id_Used)
                Current = Id_Used(I)
                CPF = 0
                ' Only positive ids have care records removed. CPF is reset to 0 for each person
                ' before the call.
                If Id_Used(I) > 0 Then Delete_care_plus_records(Id_Used(I), CPF)
            Next

            ' When the cloud link is on, the deleted ids are sent to the cloud host as a comma
            ' list. Ids 12 and 15 produce "12,15,", and the trailing comma is then trimmed to give
            ' "12,15".
            If Cloud_Active = -1 Then
                Cloud_Data = ""
                Cloud_Area = "29"
                For I = 0 To UBound(Id_Used)
                    Cloud_Data = Cloud_Data & Id_Used(I) & ","
                Next
                If Len(Cloud_Data) > 0 Then Cloud_Data = Left1(Cloud_Data, Len(Cloud_Data) - 1)
                Cloud_Stamp = ""
                RemoveFiles(Drop_Box_Guest_Edit_File_Folder, "*.*") 'Ensure previous incoming files are deleted
                Create_Cloud_Data_Family_File(Cloud_Stamp, Cloud_Data)
                ' Update_Cloud_File is raised so that the following Check_Saving_Cloud_File call
                ' pushes the file just created.
                Update_Cloud_File = -1
                Check_Saving_Cloud_File()
            End If
            ' The portrait list holds three family portraits (A, B and C, keyed by Surname_Id)
            ' plus one image per person. With two people, UBound is 1, so indices run from 0 to 4.
            ReDim local_path_file(2 + 1 + UBound(Id_Used))
            ReDim Dest_path_file(2 + 1 + UBound(Id_Used))
            local_path_file(0) = Portrait_Path & "A" & Surname_Id & ".jpg"
            Dest_path_file(0) = Global_Path & "A" & Surname_Id & ".jpg"
            local_path_file(1) = Portrait_Path & "B" & Surname_Id & ".jpg"
            Dest_path_file(1) = Global_Path & "B" & Surname_Id & ".jpg"
            local_path_file(2) = Portrait_Path & "C" & Surname_Id & ".jpg"
            Dest_path_file(2) = Global_Path & "C" & Surname_Id & ".jpg"
            For I = 0 To UBound(Id_Used)
                local_path_file(I + 3) = Portrait_Path & Id_Used(I) & ".jpg"
                Dest_path_file(I + 3) = Global_Path & Id_Used(I) & ".jpg"
            Next
            Current = -1
            For I = 0 To 3 + UBound(Id_Used)
                ' Missing files are skipped, so a family with no portraits passes through this
                ' loop without touching the disk.
                If File.Exists(local_path_file(I)) = True Then
                    If Zip_Check = -1 Then
                        File.Copy(local_path_file(I), Dest_path_file(I))
                        Current = Current + 1
                        transfer_images_memory(Current) = Dest_path_file(I)
                    End If
                    If MC = 0 Then
                        System.IO.File.Delete(local_path_file(I))
                    End If
                End If
            Next
            ' The notes list holds the family's General (G) and Visitation (V) files plus one .fll
            ' file per person, each under Nbpath.
            ReDim local_path_file(1 + 1 + UBound(Id_Used))
            ReDim Dest_path_file(1 + 1 + UBound(Id_Used))
            local_path_file(0) = Nbpath & "G" & Surname_Id & ".fll"
            Dest_path_file(0) = Global_Path & "G" & Surname_Id & ".fll"
            local_path_file(1) = Nbpath & "V" & Surname_Id & ".fll"
            Dest_path_file(1) = Global_Path & "V" & Surname_Id & ".fll"
            For I = 0 To UBound(Id_Used)
                local_path_file(I + 2) = Nbpath & Id_Used(I) & ".fll"
                Dest_path_file(I + 2) = Global_Path & Id_Used(I) & ".fll"
            Next
            Current = -1
            For I = 0 To 2 + UBound(Id_Used)
                If File.Exists(local_path_file(I)) = True Then
                    If Zip_Check = -1 Then
                        File.Copy(local_path_file(I), Dest_path_file(I))
                        Current = Current + 1
                        transfer_notes_memory(Current) = Dest_path_file(I)
                    End If
                    If MC = 0 Then
                        System.IO.File.Delete(local_path_file(I))
                    End If
                End If
            Next
            If MC = -1 Then Exit Sub
            ' Family_File_Mode 1 marks a file that has not yet been stored in tbl_surname
            ' (Load_Pre_New_Data sets it), so there is no surname row to delete. Instead, the id
            ' is cleared and a fresh file is started.
            If Family_File_Mode = 1 Then
                Surname_Id = 0
                If Zip_Check = 0 Then
                    Setup_New_Family_File(-1)

                    Exit Sub
                End If
                Family_File_Mode = 1
                Exit Sub
            End If
            'Step 1 check that its got a surname id  
            If Surname_Id > -1 Then
                OpenSE("SELECT * FROM [tbl_surname] WHERE [Surname_ID]=" & Surname_Id & ";")
                ' If no surname row is found, there is nothing left to delete and the editor is
                ' simply reset.
                If MaxRowSE = -1 Then
                    Setup_New_Family_File(-1)
                    Exit Sub
                End If
                'Step2  used to clean junk records at same time as deleting file
                DeleteAllRowsSE()
                SaveSE()
                Surname_Id = 0
            End If
            ' Reached after the surname row is deleted, or when Surname_Id is below 0. Either way
            ' the editor ends on a blank family file.
            Setup_New_Family_File(-1)
        Catch ex As Exception
            err("Editor Delete Family File", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the list of note targets for Editor_Family_Notes and opens it. The list holds the
    ''' family's General and Visitation entries (both carrying Surname_Id) followed by every adult
    ''' and every child. After the dialog closes, the family's note records are re-checked.
    ''' </summary>
    Private Sub Tool_Notes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Notes.Click
        ' This cloud check runs before validation, so it blocks access even when a field is
        ' currently invalid.
        If Cloud_Active = -1 AndAlso Cloud_Nbook_Active = 0 Then
            MsgBox("Unable to Add/Edit Notes." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have notes enabled within its setup area." & Carriage_R_D & "To enable notes over the Cloud network request the church office to enable this option in the Cloud Host program.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        Try
            If Test_Validate() = -1 Then Exit Sub
            If security_mode = -1 Then
                ' In security mode, access is refused only when none of the three listed security
                ' levels is granted. Any one of them is enough to enter.
                If security_level(24) = 0 And security_level(26) = 0 And security_level(29) = 0 Then
                    Dim Nfa1 As String = "Unable to enter this area as your security level does not allow access." & vbCr & vbCr
                    Dim Nfa2 As String = "Security access has been set-up by your computer administrator to only allow you limited access within Pastoral Care."
                    MsgBox(Nfa1 & Nfa2, MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            End If
            If Adult_list.Items.Count = 0 Then
                Dim value As Integer = MsgBox("Unable to access the 'Note' area until a person has been entered in the family file first.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Area code 1 identifies the notes area to Check_For_Saving_File.
            If Check_For_Saving_File(1) = -1 Then Exit Sub
            Dim type As Integer
            Dim tc1 As Integer
            Dim descripta As String
            Dim descriptb As String
            Dim path_file As String
            type = Surname_Id
            ' pass1 hands the family id to the notes dialog through shared state, since ShowDialog
            ' takes no arguments.
            pass1 = type
            descripta = "General"
            path_file = Nbpath & "G" & Surname_Id & ".fll"
            If File.Exists(path_file) = True Then
                ' The displayed text gets a " (Notes)" suffix when the note file already exists on
                ' disk. The plain description is kept separately alongside it.
                descriptb = descripta & " (Notes)"
            Else
                descriptb = descripta
            End If
            ListBuild8(Editor_Family_Notes.People, descriptb, type, descripta, path_file)
            type = Surname_Id
            descripta = "Visitation"
            path_file = Nbpath & "V" & Surname_Id & ".fll"
            If File.Exists(path_file) = True Then
                descriptb = descripta & " (Notes)"
            Else
                descriptb = descripta
            End If
            ListBuild8(Editor_Family_Notes.People, descriptb, type, descripta, path_file)
            For tc1 = 0 To Adult_list.Items.Count - 1
                type = CType(Adult_list.Items(tc1), Editor_ItemData).Person_id
                descripta = ListDesc(Adult_list, tc1)
                path_file = Nbpath & type & ".fll"
                If File.Exists(path_file) = True Then
                    descriptb = descripta & " (Notes)"
                Else
                    descriptb = descripta
                End If
                ListBuild8(Editor_Family_Notes.People, descriptb, type, descripta, path_file)
            Next
            For tc1 = 0 To Child_list.Items.Count - 1
                type = CType(Child_list.Items(tc1), Editor_ItemData).Person_id
                descripta = ListDesc(Child_list, tc1)
                path_file = Nbpath & type & ".fll"
                If File.Exists(path_file) = True Then
                    descriptb = descripta & " (Notes)"
                Else
                    descriptb = descripta
                End If
                ListBuild8(Editor_Family_Notes.People, descriptb, type, descripta, path_file)
            Next
            passb = Trim(Me.Surname.Text)
            Editor_Family_Notes.ShowDialog()
            ' Run after the modal dialog returns, so it sees any notes added or removed there.
            Check_Notes_Records(Surname_id)
        Catch ex As Exception
            err("Editor Notes", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the portrait list (three family portraits, then each adult and each child) for
    ''' Editor_Portrait and opens it. The family's portrait records are re-checked afterwards.
    ''' </summary>
    Private Sub Tool_Portrait_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_Portrait.Click
        Try
            If Cloud_Active = -1 AndAlso Cloud_Portrait_Active = 0 Then
                MsgBox("Unable to Add / Edit Portraits." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have Images enabled within its setup area." & Carriage_R_D & "To enable Images over the Cloud network request the church office to enable this option in the Cloud Host program.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            If Test_Validate() = -1 Then Exit Sub
            If Adult_list.Items.Count = 0 Then
                Dim value As Integer = MsgBox("Unable to access the 'Portrait' area until a person has been entered in the family file first.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Area code 3 identifies the portrait area to Check_For_Saving_File.
            If Check_For_Saving_File(3) = -1 Then Exit Sub
            Dim type As Integer
            Dim tc1 As Integer
            Dim descripta As String
            Dim descriptb As String
            Dim path_file As String
            type = Surname_Id
            descripta = "Family Portrait 1"
            path_file = Portrait_Path & "A" & Surname_Id & ".jpg"
            ' An entry is marked " (Exists)" when its .jpg file is already present under
            ' Portrait_Path.
            If File.Exists(path_file) = True Then
                descriptb = descripta & " (Exists)"
            Else
                descriptb = descripta
            End If
            ListBuild8(Editor_Portrait.Family_list, descriptb, type, descripta, path_file)

            type = Surname_Id
            ' pass14 carries the family id to the portrait dialog and is cleared to 0 once the
            ' dialog closes.
            pass14 = type
            descripta = "Family Portrait 2"
            path_file = Portrait_Path & "B" & Surname_Id & ".jpg"
            If File.Exists(path_file) = True Then
                descriptb = descripta & " (Exists)"
            Else
                descriptb = descripta
            End If
            ListBuild8(Editor_Portrait.Family_list, descriptb, type, descripta, path_file)

            type = Surname_Id
            descripta = "Family Portrait 3"
            path_file = Portrait_Path & "C" & Surname_Id & ".jpg"
            If File.Exists(path_file) = True Then
                descriptb = descripta & " (Exists)"
            Else
                descriptb = descripta
            End If
            ListBuild8(Editor_Portrait.Family_list, descriptb, type, descripta, path_file)

            For tc1 = 0 To Adult_list.Items.Count - 1
                type = CType(Adult_list.Items(tc1), Editor_ItemData).Person_id
                descripta = ListDesc(Adult_list, tc1)
                path_file = Portrait_Path & type & ".jpg"
                If File.Exists(path_file) = True Then
                    descriptb = descripta & " (Exists)"
                Else
                    descriptb = descripta
                End If
                ListBuild8(Editor_Portrait.Family_list, descriptb, type, descripta, path_file)
            Next
            For tc1 = 0 To Child_list.Items.Count - 1
                type = CType(Child_list.Items(tc1), Editor_ItemData).Person_id
                descripta = ListDesc(Child_list, tc1)
                path_file = Portrait_Path & type & ".jpg"
                If File.Exists(path_file) = True Then
                    descriptb = descripta & " (Exists)"
                Else
                    descriptb = descripta
                End If
                ListBuild8(Editor_Portrait.Family_list, descriptb, type, descripta, path_file)
            Next
            passb = Trim(Me.Surname.Text)

            ' Keeps the text of the portrait currently selected in the editor's own listbox. With
            ' no selection, Portrait_memory keeps whatever value it already had.
            If Portrait_listbox.SelectedIndex > -1 Then
                Portrait_memory = Portrait_listbox.Items(Portrait_listbox.SelectedIndex).ToString
            End If
            Editor_Portrait.ShowDialog()
            pass14 = 0
            Check_Portrait_Records(Surname_Id)
        Catch ex As Exception
            err("Editor Portrait", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the library dialog's People combo and opens the dialog. The first entry is "All The
    ''' Family" with value 0, followed by each adult and then each child, each carrying its person
    ''' id.
    ''' </summary>
    Private Sub Tool_library_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tool_library.Click
        Try
            If Test_Validate() = -1 Then Exit Sub
            If Adult_list.Items.Count = 0 Then
                Dim value As Integer = MsgBox("Unable to access the Library area until a person has been entered in the family file first.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Area code 6 identifies the library area to Check_For_Saving_File.
            If Check_For_Saving_File(6) = -1 Then Exit Sub
            Dim type As Integer
            Dim desc As String
            Dim tc1 As Integer
            ComboBuild(Editor_Library.People, "All The Family", 0)
            For tc1 = 0 To Adult_list.Items.Count - 1
                type = CType(Adult_list.Items(tc1), Editor_ItemData).Person_id
                desc = ListDesc(Adult_list, tc1)
                ComboBuild(Editor_Library.People, desc, type)
            Next
            For tc1 = 0 To Child_list.Items.Count - 1
                type = CType(Child_list.Items(tc1), Editor_ItemData).Person_id
                desc = ListDesc(Child_list, tc1)
                ComboBuild(Editor_Library.People, desc, type)
            Next
            Editor_Library.ShowDialog()
        Catch ex As Exception
            err("Editor Library", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a family from the Editor_Pre_fill form into this editor as a file not yet saved
    ''' (Family_File_Mode 1). Always returns 0.
    ''' </summary>
    Private Function Load_Pre_New_Data() As Integer
        Family_File_Mode = 1
        ' The two grids get their four columns only while they have none, so calling this again
        ' does not add duplicate columns.
        If B_In_Date.ColumnCount = 0 Then
            B_In_Date.Columns.Add("Col1", "Col1")
            B_In_Date.Columns.Add("Col2", "Col2")
            B_In_Date.Columns.Add("Col3", "Col3")
            B_In_Date.Columns.Add("Col4", "Col4")
        End If
        If B_Flexi.ColumnCount = 0 Then
            B_Flexi.Columns.Add("Col1", "Col1")
            B_Flexi.Columns.Add("Col2", "Col2")
            B_Flexi.Columns.Add("Col3", "Col3")
            B_Flexi.Columns.Add("Col4", "Col4")
        End If

        Load_Pre_Family_Data()
        Me.Text = Me.Surname.Text & " Family File"
        ' In security mode, a granted level 31 marks the window caption as read only.
        If security_mode = -1 Then If security_level(31) = -1 Then Me.Text = Me.Text & " (Read Only)"
        Setup_Caption(Me)
        Me.ToolStrip_created_date.Text = "File Created: " & Me.File_created.Text
        Me.ToolStrip_Edit_Date.Text = "File Last Edit: " & Me.File_Last_edit.Text
        ' Starting at -1 means the first person loaded takes change slot 0. With two adults and
        ' one child, the slots used are 0, 1 and 2.
        master_change_position = -1
        For I = 0 To Editor_Pre_fill.Adult_list.Items.Count - 1
            Dim NewItem As Integer = -1
            master_change_position = master_change_position + 1
            ' The change arrays are grown before the new slot is written, so
            ' Detail_change(change_position) is always in range.
            Redim_change_objects()
            change_position = master_change_position
            ' Each pre-filled person is flagged as changed, so their details count as unsaved.
            Detail_change(change_position) = -1
            Reset_B_Objects()
            Temp_Name.Text = Editor_Pre_fill.Adult_list.Items(I).ToString
            Person_id = CType(Editor_Pre_fill.Adult_list.Items(I), Editor_Pre_ItemData).Person_id
            ' The second argument selects the source list: 1 for the pre-fill adult list and 2 for
            ' the child list.
            Load_Pre_Personal_Details(I, 1)
            Add_New_Person(NewItem, Person_id, change_position, Adult_list, Family_Members, Temp_Name, B_Status, B_Group, B_Active, B_Potential, B_Medical, B_Relationship, B_In_Date, B_Flexi, B_Sms, B_email, Detail_Data, Detail_Hidden, User_Family_Members)
        Next
        For I = 0 To Editor_Pre_fill.Child_list.Items.Count - 1
            ' NewItem is 0 for children, while adults above pass -1. This is the only difference
            ' in the call made to Add_New_Person.
            Dim NewItem As Integer = 0
            master_change_position = master_change_position + 1
            Redim_change_objects()
            change_position = master_change_position
            Detail_change(change_position) = -1
            Reset_B_Objects()
            Temp_Name.Text = Editor_Pre_fill.Child_list.Items(I).ToString
            Person_id = CType(Editor_Pre_fill.Child_list.Items(I), Editor_Pre_ItemData).Person_id
            Load_Pre_Personal_Details(I, 2)
            Add_New_Person(NewItem, Person_id, change_position, Child_list, Family_Members, Temp_Name, B_Status, B_Group, B_Active, B_Potential, B_Medical, B_Relationship, B_In_Date, B_Flexi, B_Sms, B_email, Detail_Data, Detail_Hidden, User_Family_Members)
        Next
        memr = -1
        list_type = 1
        ' updating_list is held at -1 while the first adult's data is loaded, then set back to 0
        ' afterwards.
        updating_list = -1
        People_Editor_Buttons(-1)
        List_Box_Memory_Postion = Adult_list.SelectedIndex
        Family_Editor_Load_Individual_Data(Adult_list)
        updating_list = 0
        Dim Dummy2 As New Object
        ' Calls the grid's selection handler directly, with a throwaway sender, to refresh the
        ' master menu as if the user had changed the selection.
        Grid_Master_Menu_SelectionChanged(Dummy2, Dummy)
        Me.Surname.Focus()
        Me.Surname.Select(Me.Surname.Text.Length, 0)
        CursorFree()
        Me.User_Family_Members.Enabled = False
        Turn_master_family_list_enable_on_off(Me.User_Family_Members)
        work_main_menu_Individual_status()
        ' Marks the whole family as changed, so Tool_Save_Click will call Save_Family_data.
        Global_Change = -1
        Return 0
    End Function
End Class
