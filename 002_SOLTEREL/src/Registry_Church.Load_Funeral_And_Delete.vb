' Loads a funeral record into the church registry form, deletes the record open on the selected
' registry tab, releases network edit locks and steps forward through an ordered record list. In
' network mode an open record is guarded by a row in a lock table for its type. Loading a funeral
' writes the lock for the new record and removes the one for the record held before. Deleting
' removes the record's lock with it, and Unlock_All_Network_Locks drops the locks for every record
' the form still refers to. Current_Funeral_Record, Current_Marriage_Record and
' Current_Commitment_Record carry the open records between these methods, with changes made
' through DB_Family_Edit_Single and reads through DB_Family_View_Single. Moving forward saves
' first, then passes the chosen id to the load method for the selected tab.
Partial Public Class Registry_Church
    Inherits System.Windows.Forms.Form

    'Funeral


    Public Sub Load_funeral_Record(id As Integer)

        ' Fills the funeral controls from the row whose Funeral_Record_id equals id, after
        ' claiming that row's network lock and releasing the lock on the previously open funeral
        ' record. Any exception goes to err with the label "Registry Load Funeral" instead of
        ' reaching the caller.
        Try
            ' Test_Validate returning -1 stops the load before any lock or control is touched.
            If Test_Validate() = -1 Then Exit Sub

            'make sure nobody else is editing this record
            If Startup_Shutdown.Network = -1 Then
                ' Network = -1 is the shared-database mode. Any lock row already stored for id,
                ' whoever wrote it, blocks the load.
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Lock] WHERE [Funeral_id] = " & id & ";")
                ' MaxRowSE is treated as the last row index of the latest OpenSE result, so -1
                ' means no rows. A higher value ends the method here, leaving the form and the
                ' current record as they were.
                If Startup_Shutdown.MaxRowSE > -1 Then
                    MsgBox("Unable to open this record as another user is currently editing this record on the network" & Startup_Shutdown.Carriage_R_D & "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                    Exit Sub
                End If
                ' With no lock row, a new one holding only Funeral_id is added and saved, so other
                ' sessions find this record taken.
                If Startup_Shutdown.MaxRowSE = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Funeral_id", id)
                    DB_Family_Edit_Single.UpdateRowSE()
                    DB_Family_Edit_Single.SaveSE()
                End If
                'remove lock on previous record
                If Current_Funeral_Record > 0 Then
                    ' Current_Funeral_Record still holds the previously open record here, because
                    ' it is only reassigned after the reset below. That record's lock is released
                    ' only after the new lock has been saved; a value of 0 means no record was
                    ' open.
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Lock] WHERE [Funeral_id] = " & Current_Funeral_Record & ";")
                    If Startup_Shutdown.MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                End If
            End If

            ' Loc is reused for every stored id and code read below; CC_Temp_SUB holds the
            ' formatted birth date text.
            Dim Loc As Integer
            Dim CC_Temp_SUB As String

            'Funeral
            Reset_Funeral()
            ' The id is recorded after the form reset, and both the family link query below and
            ' later lock releases read it from here.
            Current_Funeral_Record = id
            ' Only row 0 of the result is read. With no row, the record is treated as removed by
            ' another user.
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Registry_Funeral_Table] WHERE [Funeral_Record_id] = " & id & ";")
            If Startup_Shutdown.MaxRowSV > -1 Then
                Funeral_Surname.Text = DB_Family_View_Single.ViewSV("Surname", 0)
                funeral_Given.Text = DB_Family_View_Single.ViewSV("Given", 0)
                ' Each list is matched by scanning its items for the first whose ComboItemD value
                ' equals the stored id. An id of 0, or one not present in the list, leaves the
                ' selection as the reset left it.
                Loc = DB_Family_View_Single.ViewSV("Location_id", 0)
                If Loc > 0 Then
                    For I As Integer = 0 To Funeral_Location.Items.Count - 1
                        If Common_Combobox.ComboItemD(Funeral_Location, I) = Loc Then
                            Funeral_Location.SelectedIndex = I
                            Exit For
                        End If
                    Next
                End If
                Loc = DB_Family_View_Single.ViewSV("Officating_id", 0)
                If Loc > 0 Then
                    For I As Integer = 0 To Funeral_Officiating.Items.Count - 1
                        If Common_Combobox.ComboItemD(Funeral_Officiating, I) = Loc Then
                            Funeral_Officiating.SelectedIndex = I
                            Exit For
                        End If
                    Next
                End If
                Loc = DB_Family_View_Single.ViewSV("Funeral_Directors_Id", 0)
                If Loc > 0 Then
                    For I As Integer = 0 To Directors.Items.Count - 1
                        If Common_Combobox.ComboItemD(Directors, I) = Loc Then
                            Directors.SelectedIndex = I
                            Exit For
                        End If
                    Next
                End If
                Loc = DB_Family_View_Single.ViewSV("Suburb_id", 0)
                If Loc > 0 Then
                    For I As Integer = 0 To Funeral_relationship_suburb.Items.Count - 1
                        ' The suburb list is matched the same way, but through ComboItemD10 with
                        ' an extra argument of 1.
                        If Common_Combobox.ComboItemD10(Funeral_relationship_suburb, 1, I) = Loc Then
                            Funeral_relationship_suburb.SelectedIndex = I
                            Exit For
                        End If
                    Next
                End If
                Funeral_Cetificate.Text = DB_Family_View_Single.ViewSV("Certificate_Number", 0)
                Funeral_Preffered_Given.Text = DB_Family_View_Single.ViewSV("Preffered_Name", 0)
                Funeral_Other.Text = DB_Family_View_Single.ViewSV("Middle_Name", 0)
                Funeral_Title.Text = DB_Family_View_Single.ViewSV("Title", 0)

                ' When the formatted birth date contains "1800" anywhere, its last four characters
                ' are replaced, so "12/05/1800" is shown as "12/05/XXXX".
                CC_Temp_SUB = Date_Short_Time(DB_Family_View_Single.ViewSV("BirthDate", 0))
                If InStr(1, CC_Temp_SUB, "1800") > 0 Then CC_Temp_SUB = Left1(CC_Temp_SUB, Len(CC_Temp_SUB) - 4) & "XXXX"
                Funeral_Birthdate.Text = CC_Temp_SUB

                Funeral_PasseAway_date.Text = Date_Short_Time(DB_Family_View_Single.ViewSV("Passed_Away", 0))
                Funeral_Date.Text = Date_Short_Time(DB_Family_View_Single.ViewSV("Funeral_Date", 0))
                ' A Burial_Cremated value of 1 checks Radio_Burial and 2 checks Radio_Cremated.
                ' Any other value leaves both radios as the reset set them.
                Loc = DB_Family_View_Single.ViewSV("Burial_Cremated", 0)
                If Loc = 1 Then Radio_Burial.Checked = True
                If Loc = 2 Then Radio_Cremated.Checked = True
                Loc = DB_Family_View_Single.ViewSV("Interment_id", 0)
                If Loc > 0 Then
                    For I As Integer = 0 To Funeral_Interment.Items.Count - 1
                        If Common_Combobox.ComboItemD(Funeral_Interment, I) = Loc Then
                            Funeral_Interment.SelectedIndex = I
                            Exit For
                        End If
                    Next
                End If
                Funeral_Relationship.Text = DB_Family_View_Single.ViewSV("Relationship", 0)
                Funeral_Relationship_Surname.Text = DB_Family_View_Single.ViewSV("Rel_Surname", 0)
                Funeral_Relationship_Given.Text = DB_Family_View_Single.ViewSV("Rel_Given", 0)
                Relative_Title.Text = DB_Family_View_Single.ViewSV("Rel_Title", 0)
                Funeral_Relationship_Street1.Text = DB_Family_View_Single.ViewSV("Street1", 0)
                Funeral_Relationship_Street2.Text = DB_Family_View_Single.ViewSV("Street2", 0)
                Funeral_Relationship_Postcode.Text = DB_Family_View_Single.ViewSV("Post_Code", 0)
                Funeral_Relationship_State.Text = DB_Family_View_Single.ViewSV("State", 0)
                Funeral_Relationship_Phone.Text = DB_Family_View_Single.ViewSV("Phone", 0)
                Funeral_Relationship_Mobile.Text = DB_Family_View_Single.ViewSV("Mobile", 0)
                funeral_Relationship_Email.Text = DB_Family_View_Single.ViewSV("Email", 0)
                Funeral_Notes.Text = DB_Family_View_Single.ViewSV("Notes", 0)

            Else
                ' Reached when no funeral row has this id. The lock just saved for id is removed
                ' again, and the previous record's lock was already released above. The form
                ' therefore ends holding no funeral lock, with Current_Funeral_Record back at 0.
                MsgBox("This Funeral record no longer exists and has been removed by another user", MsgBoxStyle.Information, Startup_Shutdown.Pc)
                If Startup_Shutdown.Network = -1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Lock] WHERE [Funeral_id] = " & id & ";")
                    If Startup_Shutdown.MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                End If
                Funeral_Change = 0
                Current_Funeral_Record = 0
                Exit Sub
            End If

            ' Only the first Tbl_Registry_Family_Link row for this funeral is used. Its surname
            ' and person ids feed Find_Family_Details, and the resulting text is also kept in
            ' Funeral_Connect_Surname.
            DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [Funeral_id] = " & Current_Funeral_Record & ";")
            If Startup_Shutdown.MaxRowSV > -1 Then
                Funeral_Connect_Surname_id = DB_Family_View_Single.ViewSV("Surname_id", 0)
                Funeral_Connect_Person_id = DB_Family_View_Single.ViewSV("Funeral_Person_id", 0)
                funeral_Family_Link.Text = Registry_Common.Find_Family_Details(Funeral_Connect_Surname_id, Funeral_Connect_Person_id, -1)
                ' The break and view-links buttons are enabled only in this branch, when a link
                ' row exists.
                Btn_Funeral_Break_Link.Enabled = True
                btn_Funeral_View_all_Links.Enabled = True

                Funeral_Connect_Surname = funeral_Family_Link.Text
            Else
                ' With no link row, both connection ids are zeroed so later code sees no family
                ' connection.
                Funeral_Connect_Surname_id = 0
                Funeral_Connect_Person_id = 0
            End If

            ' Funeral_Change is cleared after every control assignment, so the values just loaded
            ' count as unchanged.
            Tool_Delete.Enabled = True
            Funeral_Change = 0
        Catch ex As Exception
            Dim ErrorString As String = ""
            ' The method then returns normally; controls assigned before the exception keep their
            ' new values.
            err("Registry Load Funeral", ex, ErrorString, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Permanently deletes the record open on the selected registry tab: 0 is commitment, 1
    ''' wedding, 2 funeral. Each case runs the same steps in order: confirm, delete the record row,
    ''' delete its family link rows, delete its lock, queue the cloud delete when Cloud_Active = -1,
    ''' reset that tab and report. Any other tab index deletes nothing but still disables
    ''' Tool_Delete.
    ''' </summary>
    Private Sub Tool_Delete_Click(sender As Object, e As EventArgs) Handles Tool_Delete.Click
        Try
            If Test_Validate() = -1 Then Exit Sub


            Select Case Registry_Main_Tab.SelectedIndex
                Case 0
                    ' Answering No leaves the record, its links and its lock untouched.
                    If MsgBox("Please Confirm that you wish to permanently remove this Commitment Record", vbCritical + vbQuestion + vbYesNo, Startup_Shutdown.Pc) = vbNo Then Exit Sub
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Table] WHERE [commitment_Record_id] = " & Current_Commitment_Record & ";")
                    If Startup_Shutdown.MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                    ' Family link rows that reference the commitment are removed too, so no link
                    ' keeps pointing at the deleted record.
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [Commitment_id] = " & Current_Commitment_Record & ";")
                    If Startup_Shutdown.MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If

                    'remove lock record
                    If Startup_Shutdown.Network = -1 Then
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Lock] WHERE [Commitment_id] = " & Current_Commitment_Record & ";")
                        If Startup_Shutdown.MaxRowSE > -1 Then
                            DB_Family_Edit_Single.DeleteAllRowsSE()
                            DB_Family_Edit_Single.SaveSE()
                        End If
                    End If

                    'cloud
                    If Cloud_Active = -1 Then Create_Cloud_Registry_Commitment_Delete(Current_Commitment_Record)

                    ' Reset_Commitment runs only after every step that reads
                    ' Current_Commitment_Record, including the cloud call.
                    Reset_Commitment()
                    MsgBox("The Commitment record has now been deleted", vbInformation, Startup_Shutdown.Pc)
                Case 1
                    ' The wedding case repeats the commitment steps, keyed on
                    ' Current_Marriage_Record against the marriage tables.
                    If MsgBox("Please Confirm that you wish to permanently remove this Wedding Record", vbCritical + vbQuestion + vbYesNo, Startup_Shutdown.Pc) = vbNo Then Exit Sub
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Table] WHERE [Marriage_Record_id] = " & Current_Marriage_Record & ";")
                    If Startup_Shutdown.MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [Marriage_id] = " & Current_Marriage_Record & ";")
                    If Startup_Shutdown.MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If

                    'remove lock record
                    If Startup_Shutdown.Network = -1 Then
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Lock] WHERE [Marriage_id] = " & Current_Marriage_Record & ";")
                        If Startup_Shutdown.MaxRowSE > -1 Then
                            DB_Family_Edit_Single.DeleteAllRowsSE()
                            DB_Family_Edit_Single.SaveSE()
                        End If
                    End If

                    'cloud
                    If Cloud_Active = -1 Then Create_Cloud_Registry_Marriage_Delete(Current_Marriage_Record)

                    Reset_Marriage()
                    MsgBox("The Wedding record has now been deleted", vbInformation, Startup_Shutdown.Pc)
                Case 2
                    ' The funeral case repeats the same steps keyed on Current_Funeral_Record,
                    ' removing the lock that Load_funeral_Record wrote.
                    If MsgBox("Please Confirm that you wish to permanently remove this Funeral Record", vbCritical + vbQuestion + vbYesNo, Startup_Shutdown.Pc) = vbNo Then Exit Sub
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Table] WHERE [Funeral_Record_id] = " & Current_Funeral_Record & ";")
                    If Startup_Shutdown.MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [Funeral_id] = " & Current_Funeral_Record & ";")
                    If Startup_Shutdown.MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If

                    'remove lock record
                    If Startup_Shutdown.Network = -1 Then
                        DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Lock] WHERE [Funeral_id] = " & Current_Funeral_Record & ";")
                        If Startup_Shutdown.MaxRowSE > -1 Then
                            DB_Family_Edit_Single.DeleteAllRowsSE()
                            DB_Family_Edit_Single.SaveSE()
                        End If
                    End If

                    'cloud
                    If Cloud_Active = -1 Then Create_Cloud_Registry_Funeral_Delete(Current_Funeral_Record)

                    Reset_Funeral()
                    MsgBox("The Funeral record has now been deleted", vbInformation, Startup_Shutdown.Pc)
            End Select

            ' Tool_Delete stays disabled until a load enables it again, as Load_funeral_Record
            ' does on success.
            Tool_Delete.Enabled = False
        Catch ex As Exception
            Dim ErrorString As String = ""
            err("Registry Delete", ex, ErrorString, 0)
        End Try
    End Sub

    ''' <summary>
    ''' In network mode only, releases the lock row for each open commitment, marriage and funeral
    ''' record, skipping any whose current id is 0 or less. The current ids themselves are left
    ''' unchanged, so the form still refers to those records afterwards.
    ''' </summary>
    Public Sub Unlock_All_Network_Locks()
        Try
            If Network = -1 Then
                'remove lock record
                If Current_Commitment_Record > 0 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Lock] WHERE [Commitment_id] = " & Current_Commitment_Record & ";")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                End If
                If Current_Marriage_Record > 0 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_marriage_Lock] WHERE [Marriage_id] = " & Current_Marriage_Record & ";")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                End If
                If Current_Funeral_Record > 0 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_funeral_Lock] WHERE [Funeral_id] = " & Current_Funeral_Record & ";")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        DB_Family_Edit_Single.SaveSE()
                    End If
                End If
            End If
        Catch ex As Exception
            Dim ErrorString As String = ""
            err("Registry Unlock Network files", ex, ErrorString, 0)
        End Try

    End Sub
    ''' <summary>
    ''' Saves the open record, then loads the record that follows it in the ordered list for the
    ''' selected tab.
    ''' </summary>
    Public Sub Move_forward_Record()
        Try
            If Test_Validate() = -1 Then Exit Sub


            ' A result of 0 from Save_Registry_Data stops the move, so navigation only proceeds
            ' after the save call reports a non-zero result.
            If Save_Registry_Data(2) = 0 Then Exit Sub

            Dim Loc As Integer
            Dim W As Integer

            Dim I, id As Integer
            Select Case Registry_Main_Tab.SelectedIndex
                Case 0
                    ' A search setting of 0 picks the plain ordering query and any other value
                    ' picks the _Date query. Either way the rows are read from table QRY_1 of
                    ' Dtset_S_V.
                    If Startup_Shutdown.Registry_Commitment_Search = 0 Then
                        DB_Family_View_Single.OpenSV("Qry_Registry_Commitment_move_up_down")
                    Else
                        DB_Family_View_Single.OpenSV("Qry_Registry_Commitment_move_up_down_Date")
                    End If
                    ' MaxRowSV below 0 means the query returned no rows, so there is nothing to
                    ' move to.
                    If Startup_Shutdown.MaxRowSV < 0 Then
                        MsgBox("Unable to move as no further Commitment records exist")
                        Exit Sub
                    End If
                    ' Loc acts as a found flag and becomes -1 once the current id is located. With
                    ' ids 5, 9, 12 in order: a current 9 loads 12, a current 12 stops at the
                    ' last-record message, and a current id not in the list, such as 0, loads 5.
                    Loc = 0
                    For I = 0 To Startup_Shutdown.MaxRowSV
                        W = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(I)("Commitment_Record_id")
                        If Current_Commitment_Record = W Then
                            If I = Startup_Shutdown.MaxRowSV Then
                                MsgBox("Unable to Move Forward as this is the last Commitment Record", vbInformation, Startup_Shutdown.Pc)
                                Exit Sub
                            End If
                            Loc = -1
                            id = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(I + 1)("Commitment_Record_id")
                            Exit For
                        End If
                    Next
                    If Loc = 0 Then
                        id = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(0)("Commitment_Record_id")
                    End If
                    ' The chosen id is passed to Load_Commitment_Record.
                    Load_Commitment_Record(id)

                Case 1
                    If Startup_Shutdown.Registry_Marriage_Search = 0 Then
                        DB_Family_View_Single.OpenSV("Qry_Registry_Marriage_move_up_down")
                    Else
                        DB_Family_View_Single.OpenSV("Qry_Registry_Marriage_move_up_down_Date")
                    End If
                    If Startup_Shutdown.MaxRowSV < 0 Then
                        MsgBox("Unable to move as no further Wedding records exist", vbInformation, Startup_Shutdown.Pc)
                        Exit Sub
                    End If
                    Loc = 0
                    For I = 0 To Startup_Shutdown.MaxRowSV
                        W = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(I)("Marriage_Record_id")
                        If Current_Marriage_Record = W Then
                            If I = Startup_Shutdown.MaxRowSV Then
                                MsgBox("Unable to Move Forward as this is the last Wedding Record", vbInformation, Startup_Shutdown.Pc)
                                Exit Sub
                            End If
                            Loc = -1
                            id = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(I + 1)("Marriage_Record_id")
                            Exit For
                        End If
                    Next
                    If Loc = 0 Then
                        id = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(0)("Marriage_Record_id")
                    End If
                    ' The wedding case mirrors the commitment case using Marriage_Record_id.
                    Load_Marriage_Record(id)

                Case 2
                    If Startup_Shutdown.Registry_Funeral_Search = 0 Then
                        DB_Family_View_Single.OpenSV("Qry_Registry_Funeral_move_up_down")
                    Else
                        DB_Family_View_Single.OpenSV("Qry_Registry_Funeral_move_up_down_Date")
                    End If
                    If Startup_Shutdown.MaxRowSV < 0 Then
                        MsgBox("Unable to move as no further Funeral records exist", vbInformation, Startup_Shutdown.Pc)
                        Exit Sub
                    End If
                    Loc = 0
                    For I = 0 To Startup_Shutdown.MaxRowSV
                        W = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(I)("Funeral_Record_id")
                        If Current_Funeral_Record = W Then
                            If I = Startup_Shutdown.MaxRowSV Then
                                MsgBox("Unable to Move Forward as this is the last Funeral Record", vbInformation, Startup_Shutdown.Pc)
                                Exit Sub
                            End If
                            Loc = -1
                            id = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(I + 1)("Funeral_Record_id")
                            Exit For
                        End If
                    Next
                    If Loc = 0 Then
                        id = Startup_Shutdown.Dtset_S_V.Tables("QRY_1").Rows(0)("Funeral_Record_id")
                    End If
                    ' Load_funeral_Record hands the network lock over to the next record. If
                    ' another session holds that record's lock, the load refuses and the form
                    ' stays on the current record, which has already been saved.
                    Load_funeral_Record(id)
            End Select

        Catch ex As Exception
            Dim ErrorString As String = ""
            ' Exceptions go to err with the label "Registry Move Forward" and do not reach the
            ' caller.
            err("Registry Move Forward", ex, ErrorString, 0)
        End Try
    End Sub


End Class
