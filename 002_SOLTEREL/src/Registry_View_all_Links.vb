''' <summary>
''' Lists registry entries (commitments, weddings and funerals) that are linked to family members in
''' a grid, and lets the user pick one to hand back to the caller. On Shown, load_records fills
''' Link_People from Qry_Registry_Family_Link. Once the loaded flag is set, later changes to the
''' scope and type radio buttons rebuild the grid. The chosen row is returned through the shared
''' pass2 and pass3 values just before the form closes: pass2 of 0, 1 or 2 selects the registry kind
''' and 3 selects the family file, while pass3 holds the record or surname id. The double-click
''' behaviour is read from tbl_registry_options on Load and written back on closing.
''' </summary>
Public Class Registry_View_all_Links
    ''' <summary>
    ''' Stores the double-click choice as 0 for opening the registry record and 1 for opening the
    ''' family file, matching how Load turns the saved value back into a radio selection.
    ''' </summary>
    Private Sub Registry_View_all_Links_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If open_reg.Checked = True Then
            Registry_Double_Click = 0
        Else
            Registry_Double_Click = 1
        End If
        DB_Family_Edit_Single.OpenSE("tbl_registry_options")
        ' Writes row 0 of the options table, which is the same row that Load reads.
        DB_Family_Edit_Single.EditSE("Registry_Double_Click", 0, Registry_Double_Click)
        DB_Family_Edit_Single.SaveSE()
        Dispose()
    End Sub

    Private Sub Registry_View_all_Links_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. Each query row can add up to three grid rows, one each for a
    ''' commitment, marriage or funeral person id above zero. The columns are 0 date, 1 type label,
    ''' 2 name from the registry table, 3 family details, 4 kind code (1 commitment, 2 marriage, 3
    ''' funeral), 5 registry record id and 6 surname id. The button handlers read columns 4 to 6.
    ''' </summary>
    Sub load_records()
        Try
            Dim surname_id As Integer
            Dim commitment_person_id As Integer
            Dim marriage_person_id As Integer
            Dim marriageSE_pos As Integer
            Dim marriage_id As Integer
            Dim funeral_person_id As Integer
            Dim commitment_id As Integer
            Dim commitment_group_id As Integer
            Dim funeral_id As Integer
            Dim record_date As String
            Dim DataG As Integer
            Dim result
            CursorBusy()
            Link_People.Rows.Clear()
            ' With Rd_Specific checked, only links for the surname id held in pass1 are listed;
            ' otherwise every link is listed.
            If Rd_Specific.Checked = True Then
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Qry_Registry_Family_Link] WHERE [surname_id] = " & pass1)
            Else
                DB_Family_Edit_Single.OpenSE("[Qry_Registry_Family_Link]")
            End If
            DB_Family_View_Single.OpenSV("[tbl_Registry_Commitment_setup]")
            ' Loops over query rows 0 to MaxRowSE of the query opened above.
            For person = 0 To MaxRowSE
                surname_id = DB_Family_Edit_Single.ViewSE("Surname_id", person)


                ' first_time is a form field, so the family title is set from the first row only
                ' once for the form's lifetime, not on every reload.
                If first_time = 0 Then
                    first_time = -1
                    Family_File.Text = "(" & Find_Family_Details(surname_id, commitment_person_id, 2) & " - Family File)"
                End If


                commitment_person_id = DB_Family_Edit_Single.ViewSE("Commitment_Person_id", person)
                marriage_person_id = DB_Family_Edit_Single.ViewSE("Marriage_Person_id", person)
                marriageSE_pos = DB_Family_Edit_Single.ViewSE("Marriage_pos", person)
                marriage_id = DB_Family_Edit_Single.ViewSE("Marriage_id", person)
                funeral_person_id = DB_Family_Edit_Single.ViewSE("Funeral_Person_id", person)


                commitment_id = DB_Family_Edit_Single.ViewSE("Commitment_id", person)
                commitment_group_id = DB_Family_Edit_Single.ViewSE("Commitment_group_id", person)
                funeral_id = DB_Family_Edit_Single.ViewSE("Funeral_id", person)


                record_date = Date_Short_Time(DB_Family_Edit_Single.ViewSE("Record_Date", person))

                ' The type filters work by zeroing the other kinds' person ids so the checks below
                ' skip them. For example, with All_Marriage checked, a row with commitment person
                ' 5 and marriage person 8 yields only the wedding row. When no filter is checked,
                ' all three kinds are shown.
                If All_Commitment.Checked = True Then
                    marriage_person_id = 0
                    marriageSE_pos = 0
                    funeral_person_id = 0
                End If
                If All_Marriage.Checked = True Then
                    commitment_person_id = 0
                    funeral_person_id = 0
                End If
                If All_Funeral.Checked = True Then
                    commitment_person_id = 0
                    marriage_person_id = 0
                    marriageSE_pos = 0
                End If
                If commitment_person_id > 0 Then
                    DataG = Link_People.Rows.Add()
                    Link_People.Rows(DataG).Cells(0).Value = record_date
                    ' Looks up the commitment label by its group id; the type cell stays empty
                    ' when no match comes back.
                    result = LRow("Commitment_id = " & commitment_group_id)
                    If result.length > 0 Then
                        Link_People.Rows(DataG).Cells(1).Value = Vrow(result(0)("Commitment"))
                    End If

                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Registry_Commitment_Table] WHERE [commitment_Record_id] = " & commitment_id & ";")
                    ' Only the first row of the registry table result supplies the name.
                    Link_People.Rows(DataG).Cells(2).Value = DB_Family_View_Single2.ViewSV2("Surname", 0) & " " & DB_Family_View_Single2.ViewSV2("Given", 0)
                    Link_People.Rows(DataG).Cells(3).Value = Find_Family_Details(surname_id, commitment_person_id, 1)
                    Link_People.Rows(DataG).Cells(4).Value = 1
                    Link_People.Rows(DataG).Cells(5).Value = commitment_id
                    Link_People.Rows(DataG).Cells(6).Value = surname_id
                End If
                If marriage_person_id > 0 Then
                    DataG = Link_People.Rows.Add()
                    Link_People.Rows(DataG).Cells(0).Value = record_date
                    ' Marriage_pos picks the side of the wedding: 1 reads the groom's name fields
                    ' and 2 reads the bride's.
                    If marriageSE_pos = 1 Then
                        Link_People.Rows(DataG).Cells(1).Value = "Wedding (Groom)"
                        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Registry_Marriage_Table] WHERE [marriage_Record_id] = " & marriage_id & ";")
                        Link_People.Rows(DataG).Cells(2).Value = DB_Family_View_Single2.ViewSV2("Groom_Surname", 0) & " " & DB_Family_View_Single2.ViewSV2("Groom_Given", 0)
                        Link_People.Rows(DataG).Cells(3).Value = Find_Family_Details(surname_id, marriage_person_id, 1)
                        Link_People.Rows(DataG).Cells(4).Value = 2
                        Link_People.Rows(DataG).Cells(5).Value = marriage_id
                        Link_People.Rows(DataG).Cells(6).Value = surname_id
                    End If
                    If marriageSE_pos = 2 Then
                        Link_People.Rows(DataG).Cells(1).Value = "Wedding (Bride)"
                        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Registry_Marriage_Table] WHERE [marriage_Record_id] = " & marriage_id & ";")
                        Link_People.Rows(DataG).Cells(2).Value = DB_Family_View_Single2.ViewSV2("Bride_Surname", 0) & " " & DB_Family_View_Single2.ViewSV2("Bride_Given", 0)
                        Link_People.Rows(DataG).Cells(3).Value = Find_Family_Details(surname_id, marriage_person_id, 1)
                        Link_People.Rows(DataG).Cells(4).Value = 2
                        Link_People.Rows(DataG).Cells(5).Value = marriage_id
                        Link_People.Rows(DataG).Cells(6).Value = surname_id
                    End If
                End If
                If funeral_person_id > 0 Then
                    DataG = Link_People.Rows.Add()
                    Link_People.Rows(DataG).Cells(0).Value = record_date
                    Link_People.Rows(DataG).Cells(1).Value = "Funerals"
                    DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Registry_Funeral_Table] WHERE [Funeral_Record_id] = " & funeral_id & ";")
                    Link_People.Rows(DataG).Cells(2).Value = DB_Family_View_Single2.ViewSV2("Surname", 0) & " " & DB_Family_View_Single2.ViewSV2("Given", 0)
                    Link_People.Rows(DataG).Cells(3).Value = Find_Family_Details(surname_id, funeral_person_id, 1)
                    Link_People.Rows(DataG).Cells(4).Value = 3
                    Link_People.Rows(DataG).Cells(5).Value = funeral_id
                    Link_People.Rows(DataG).Cells(6).Value = surname_id
                End If
            Next
            ' Both open buttons read the current row, so they are enabled only when at least one
            ' row is listed.
            If Link_People.Rows.Count = 0 Then
                btn_Registry.Enabled = False
                btn_family.Enabled = False
            Else
                btn_Registry.Enabled = True
                btn_family.Enabled = True
            End If
            CursorFree()
        Catch ex As Exception
            err("Registry Link load", ex, "", 0)
        End Try
    End Sub

    Private Sub Registry_View_all_Links_Load(sender As Object, e As EventArgs) Handles Me.Load
        Change_To_Arial_10_Font(Link_People)
        DB_Family_View_Single.OpenSV("tbl_registry_options")
        Dim intLoop As Integer
        ' Only row 0 is read, since intLoop is never assigned and stays 0. With no option rows,
        ' the shared Registry_Double_Click keeps whatever value it already had.
        If MaxRowSV > -1 Then
            Registry_Double_Click = DB_Family_View_Single.ViewSV("Registry_Double_Click", intLoop)
        End If
        ' A value of 0 selects opening the registry record on double-click; any other value
        ' selects the family file.
        If Registry_Double_Click = 0 Then
            open_reg.Checked = True
        Else
            Open_Family.Checked = True
        End If

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub Link_People_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles Link_People.CellContentClick

    End Sub

    ''' <summary>
    ''' Reloads only after the first Shown load has set loaded to -1, so changes made while the form
    ''' is being set up don't query the database.
    ''' </summary>
    Private Sub Rd_Specific_CheckedChanged(sender As Object, e As EventArgs) Handles Rd_Specific.CheckedChanged
        If loaded = -1 Then
            load_records()
        End If
    End Sub

    Private Sub Rd_all_CheckedChanged(sender As Object, e As EventArgs) Handles Rd_all.CheckedChanged
        If loaded = -1 Then
            load_records()
        End If
    End Sub

    Private Sub Registry_View_all_Links_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        load_records()
        ' Set after the first load so that the radio handlers start reloading from this point on.
        loaded = -1
    End Sub

    ''' <summary>
    ''' -1 once the form has been shown; this guards the filter handlers.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' 0 until the family title has been set from the first loaded row, then -1.
    ''' </summary>
    Dim first_time As Integer
    Private Sub All_Commitment_CheckedChanged(sender As Object, e As EventArgs) Handles All_Commitment.CheckedChanged
        If loaded = -1 Then
            load_records()
        End If
    End Sub

    Private Sub All_Marriage_CheckedChanged(sender As Object, e As EventArgs) Handles All_Marriage.CheckedChanged
        If loaded = -1 Then
            load_records()
        End If
    End Sub

    Private Sub All_Funeral_CheckedChanged(sender As Object, e As EventArgs) Handles All_Funeral.CheckedChanged
        If loaded = -1 Then
            load_records()
        End If
    End Sub

    ''' <summary>
    ''' Hands the selected registry entry back to the caller through pass2 (0 commitment, 1
    ''' marriage, 2 funeral) and pass3 (record id), then closes the form.
    ''' </summary>
    Private Sub btn_Registry_Click(sender As Object, e As EventArgs) Handles btn_Registry.Click
        Try
            Dim selection As Object
            Dim record_selected As Integer
            If Link_People.CurrentRow.Index < 0 Then
                MsgBox("Please select which Registry record that you wish to open first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' Cell 4 holds the kind code written by load_records; a value other than 1, 2 or 3
            ' matches no branch and the form stays open.
            selection = Link_People.Rows(Link_People.CurrentRow.Index).Cells(4).Value
            If selection = 1 Then
                record_selected = Link_People.Rows(Link_People.CurrentRow.Index).Cells(5).Value
                ' When the row is the record the caller already holds in memory, the form closes
                ' with Registry_return_existing_record set to -1 and skips the lock check. In that
                ' case pass3 is left unchanged.
                If record_selected = Registry_Commitment_memory Then
                    Registry_return_existing_record = -1
                    pass2 = 0
                    Close()
                    Exit Sub
                End If
                ' On a network install, any row in the lock table for this id means another user
                ' is editing it, so the form stays open and nothing is returned.
                If Network = -1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Lock] WHERE [Commitment_id] = " & record_selected & ";")
                    If MaxRowSE > -1 Then
                        MsgBox("Unable to open this record as another user is currently editing this record on the network" & Carriage_R_D & "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If
                pass2 = 0
                pass3 = record_selected
                Close()
            ElseIf selection = 2 Then
                ' Same steps as the commitment case, using the marriage memory value and lock
                ' table, with pass2 set to 1.
                record_selected = Link_People.Rows(Link_People.CurrentRow.Index).Cells(5).Value
                If record_selected = Registry_Marriage_memory Then
                    Registry_return_existing_record = -1
                    pass2 = 1
                    Close()
                    Exit Sub
                End If
                If Network = -1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Lock] WHERE [Marriage_id] = " & record_selected & ";")
                    If MaxRowSE > -1 Then
                        MsgBox("Unable to open this record as another user is currently editing this record on the network" & Carriage_R_D & "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If
                pass2 = 1
                pass3 = record_selected
                Close()
            ElseIf selection = 3 Then
                ' Same steps again for funerals, with pass2 set to 2.
                record_selected = Link_People.Rows(Link_People.CurrentRow.Index).Cells(5).Value
                If record_selected = Registry_Funeral_memory Then
                    Registry_return_existing_record = -1
                    pass2 = 2
                    Close()
                    Exit Sub
                End If
                If Network = -1 Then
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Lock] WHERE [Funeral_id] = " & record_selected & ";")
                    If MaxRowSE > -1 Then
                        MsgBox("Unable to open this record as another user is currently editing this record on the network" & Carriage_R_D & "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                        Exit Sub
                    End If
                End If
                pass2 = 2
                pass3 = record_selected
                Close()
            End If
        Catch ex As Exception
            err("Registry Link Open Registry", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the family file rather than a registry record: pass2 is 3 and pass3 carries the
    ''' surname id from cell 6.
    ''' </summary>
    Private Sub btn_family_Click(sender As Object, e As EventArgs) Handles btn_family.Click
        If Link_People.CurrentRow.Index > -1 Then
            pass2 = 3
            pass3 = Link_People.Rows(Link_People.CurrentRow.Index).Cells(6).Value
            Close()
        Else
            MsgBox("Please choose a record to open first", MsgBoxStyle.Information, Pc)
        End If
    End Sub

    ''' <summary>
    ''' Double-click follows the saved preference and reuses the button handlers, so their checks
    ''' and return values still apply.
    ''' </summary>
    Private Sub Link_People_DoubleClick(sender As Object, e As EventArgs) Handles Link_People.DoubleClick
        If Link_People.Rows.Count > 0 Then
            If Link_People.CurrentRow.Index > -1 Then

                If open_reg.Checked = True Then
                    btn_Registry.PerformClick()
                Else
                    btn_family.PerformClick()
                End If
            End If
        End If
    End Sub
End Class
