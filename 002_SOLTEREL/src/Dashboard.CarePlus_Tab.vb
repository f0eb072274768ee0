' Handles the CarePlus compliance tab and the funeral grids of the registry tab on the Dashboard
' form. Picking a project in CarePlus_Project stores its id in Current_Compliance.
' Setup_compliance then rebuilds six grids as rows of name, blank count and id, and Load_CarePlus
' fills in the counts, so both must run in that order after the id is set. Double-clicking a row
' whose count is not zero passes its details through the shared pass1, pass2, pass3, PassA and
' PassB variables to a modal dialog. The registry grids then queue open_registry_record, which may
' move to program area 24 and close this form. The F_Year and M_Date radio buttons switch between
' a year filter and a date range.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Compliance id of the project chosen in CarePlus_Project; it goes into every CarePlus query
    ''' and is handed on as pass3 when a CarePlus row is double-clicked.
    ''' </summary>
    Dim Current_Compliance As Integer
    Dim tab2_first_time, tab3_first_time, tab4_first_time, tab5_first_time, tab6_first_time, tab7_first_time, tab8_first_time, tab9_first_time, tab10_first_time, tab12_first_time As Integer
    Dim Careplus_Password_Active As Integer
    ''' <summary>Non-zero while the library combo is filled or set, so that it does not reload the loans.</summary>
    Dim library_dont_load As Integer
    Dim finance_startup As Integer
    ''' <summary>
    ''' When -1, changing the CarePlus project also reapplies Setup_Registry_Highlight to the six
    ''' CarePlus grids.
    ''' </summary>
    Dim tab11_first_time As Integer

    Private Sub Registry_Funeral_Officiating_DoubleClick(sender As Object, e As EventArgs) Handles Registry_Funeral_Officiating.DoubleClick
        ' AndAlso makes sure CurrentRow is only read when the grid has rows.
        If Registry_Funeral_Officiating.Rows.Count > 0 AndAlso Registry_Funeral_Officiating.CurrentRow.Index > -1 Then
            ' Column 1 holds the count; Val turns a blank or non-numeric cell into 0, so such rows
            ' also show the message instead of opening the dialog.
            If Val(Registry_Funeral_Officiating.Rows(Registry_Funeral_Officiating.CurrentRow.Index).Cells(1).Value) = 0 Then
                MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' pass1 of 3 with pass2 of 2 marks funeral officiating, while the directors grid uses
            ' pass2 of 3; pass3 carries the row's id from column 2.
            pass1 = 3
            pass2 = 2
            pass3 = Registry_Funeral_Officiating.Rows(Registry_Funeral_Officiating.CurrentRow.Index).Cells(2).Value
            PassA = "Funeral Officiating (" & Registry_Funeral_Officiating.Rows(Registry_Funeral_Officiating.CurrentRow.Index).Cells(0).Value & ")"
            Dashboard_Registry_Records.ShowDialog()
            ' BeginInvoke posts the call to the message queue, so open_registry_record runs only
            ' after this handler has returned, using pass2, pass3 and pass4 as the dialog left
            ' them.
            BeginInvoke(New MethodInvoker(AddressOf open_registry_record))
        End If
    End Sub
    ''' <summary>
    ''' Passes each of the seven other registry grids listed here to Registry_focus when this grid
    ''' gains focus.
    ''' </summary>
    Private Sub Registry_Funeral_Officiating_GotFocus(sender As Object, e As EventArgs) Handles Registry_Funeral_Officiating.GotFocus
        Registry_focus(Registry_Commitment_locations)
        Registry_focus(Registry_Commitment_officiating)
        Registry_focus(Registry_Commitment_type)
        Registry_focus(Registry_Marriage_Location)
        Registry_focus(Registry_Marriage_Officiating)
        Registry_focus(Registry_Funeral_Location)
        Registry_focus(Registry_Funeral_Directors)
    End Sub

    Private Sub Registry_Funeral_Directors_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Registry_Funeral_Directors.CellContentClick

    End Sub
    ''' <summary>
    ''' Same flow as the officiating grid, except that pass2 is 3 and the title names funeral
    ''' directors.
    ''' </summary>
    Private Sub Registry_Funeral_Directors_DoubleClick(sender As Object, e As EventArgs) Handles Registry_Funeral_Directors.DoubleClick
        If Registry_Funeral_Directors.Rows.Count > 0 AndAlso Registry_Funeral_Directors.CurrentRow.Index > -1 Then
            If Val(Registry_Funeral_Directors.Rows(Registry_Funeral_Directors.CurrentRow.Index).Cells(1).Value) = 0 Then
                MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            pass1 = 3
            pass2 = 3
            pass3 = Registry_Funeral_Directors.Rows(Registry_Funeral_Directors.CurrentRow.Index).Cells(2).Value
            PassA = "Funeral Directors (" & Registry_Funeral_Directors.Rows(Registry_Funeral_Directors.CurrentRow.Index).Cells(0).Value & ")"
            Dashboard_Registry_Records.ShowDialog()
            BeginInvoke(New MethodInvoker(AddressOf open_registry_record))
        End If
    End Sub
    ''' <summary>
    ''' Passes each listed registry grid to Registry_focus, this grid included as the last call.
    ''' </summary>
    Private Sub Registry_Funeral_Directors_GotFocus(sender As Object, e As EventArgs) Handles Registry_Funeral_Directors.GotFocus
        Registry_focus(Registry_Commitment_locations)
        Registry_focus(Registry_Commitment_officiating)
        Registry_focus(Registry_Commitment_type)
        Registry_focus(Registry_Marriage_Location)
        Registry_focus(Registry_Marriage_Officiating)
        Registry_focus(Registry_Funeral_Location)
        Registry_focus(Registry_Funeral_Officiating)
        Registry_focus(Registry_Funeral_Directors)
    End Sub
    ''' <summary>
    ''' Runs after the records dialog has closed, once the grid's DoubleClick is over (it closes the Dashboard, and Mono's
    ''' grid goes on after its handler). It jumps to program area 24 with pass2 as the jump
    ''' type and pass3 as the id. Cases 0, 1 and 2 all take the same path.
    ''' </summary>
    Public Sub open_registry_record()
        ' Starts at 0; the value it holds after Program_area_change decides the outcome, with -1
        ' meaning the form stays open.
        Dim location As Integer
        ' Tested before pass2, so a pass4 of 100 skips every jump case.
        If pass4 = 100 Then '100=close everything
            Exit Sub
        End If
        ' Only pass2 values 0, 1 and 2 do anything; any other value, such as the 3 set by the
        ' funeral directors grid, leaves the form as it is.
        Select Case pass2
            Case 0 'finanical
                ' The jump flag, type and id are all set before Program_area_change is called, so
                ' they are already in place whatever it does.
                Registry_File_jump = -1
                Registry_File_Jump_Type = pass2
                Registry_File_Jump_id = pass3
                Program_area_change(24, location)
                If location = -1 Then
                    Exit Sub
                End If
                ' Naviagate_Active is -1 only for the length of this Close call and goes back to 0
                ' straight after.
                Naviagate_Active = -1
                Me.Close()
                Naviagate_Active = 0
            Case 1 'business
                Registry_File_jump = -1
                Registry_File_Jump_Type = pass2
                Registry_File_Jump_id = pass3
                Program_area_change(24, location)
                If location = -1 Then
                    Exit Sub
                End If
                Naviagate_Active = -1
                Me.Close()
                Naviagate_Active = 0
            Case 2
                Registry_File_jump = -1
                Registry_File_Jump_Type = pass2
                Registry_File_Jump_id = pass3
                Program_area_change(24, location)
                If location <> -1 Then
                    Naviagate_Active = -1
                    Me.Close()
                    Naviagate_Active = 0
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Only the button that becomes checked does any work, because the one being cleared fails the
    ''' Checked test.
    ''' </summary>
    Private Sub F_Year_CheckedChanged(sender As Object, e As EventArgs) Handles F_Year.CheckedChanged
        If F_Year.Checked = True Then
            M_Year_record.Enabled = True
            Registry_Date_From.Enabled = False
            Registry_Date_to.Enabled = False
            Label5.Enabled = False
            ' Reloads only when form_active is -1, so setting the button before then changes which
            ' controls are enabled without running load_Registry.
            If form_active = -1 Then
                load_Registry()
            End If
        End If
    End Sub

    Private Sub M_Date_CheckedChanged(sender As Object, e As EventArgs) Handles M_Date.CheckedChanged
        If M_Date.Checked = True Then
            M_Year_record.Enabled = False
            Registry_Date_From.Enabled = True
            Registry_Date_to.Enabled = True
            Label5.Enabled = True
            If form_active = -1 Then
                load_Registry()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Fills the project combo from qry_careplus_load_compliance, one item per row from 0 to
    ''' MaxRowSV.
    ''' </summary>
    Public Sub setup_CarePlus()
        OpenSV("qry_careplus_load_compliance")
        For i = 0 To MaxRowSV
            ' Each item carries the compliance text and its compliance_id; the change handler
            ' reads an id back with ComboItemD.
            ComboBuild(CarePlus_Project, ViewSV("compliance", i), ViewSV("compliance_id", i))
        Next
        ' Selecting the first item raises CarePlus_Project_SelectedIndexChanged when the index
        ' actually changes, which loads that project into the grids.
        If CarePlus_Project.Items.Count > 0 Then
            CarePlus_Project.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the six CarePlus grids for Current_Compliance, adding rows of name, empty count and
    ''' id; Load_CarePlus fills the counts afterwards.
    ''' </summary>
    Public Sub Setup_compliance()
        Dim save_compliance As Integer
        Try
            ' With no project selected the grids keep their previous rows.
            If CarePlus_Project.SelectedIndex = -1 Then Exit Sub
            ' Each grid is prepared and then emptied, so earlier rows do not pile up when the
            ' project changes.
            Setup_CarePlus_Grid(CarePlus_Risk)
            Setup_CarePlus_Grid(CarePlus_Status)
            Setup_CarePlus_Grid(CarePlus_Review)
            Setup_CarePlus_Grid(CarePlus_Procedure)
            Setup_CarePlus_Grid(CarePlus_Event)
            Setup_CarePlus_Grid(CarePlus_Comment)
            CarePlus_Risk.Rows.Clear()
            CarePlus_Status.Rows.Clear()
            CarePlus_Review.Rows.Clear()
            CarePlus_Procedure.Rows.Clear()
            CarePlus_Event.Rows.Clear()
            CarePlus_Comment.Rows.Clear()
            ' Every query below uses this one copy of the compliance id.
            save_compliance = Current_Compliance
            OpenSV("SELECT * FROM [qry_careplus_load_risk] WHERE [compliance_id]=" & save_compliance & ";")
            For i = 0 To MaxRowSV
                ' Column 1 stays blank here; Load_CarePlus writes the count there and reads the id
                ' from column 2.
                CarePlus_Risk.Rows.Add(
                        ViewSV("risk", i),
                        "",
                        ViewSV("risk_id", i))
            Next
            OpenSV("SELECT * FROM [qry_careplus_load_status] WHERE [compliance_id]=" & save_compliance & ";")
            For i = 0 To MaxRowSV
                CarePlus_Status.Rows.Add(
                        ViewSV("status", i),
                        "",
                        ViewSV("status_id", i))
            Next
            OpenSV("SELECT * FROM [qry_careplus_load_reviews] WHERE [compliance_id]=" & save_compliance & ";")
            For i = 0 To MaxRowSV
                CarePlus_Review.Rows.Add(
                        ViewSV("reviews", i),
                        "",
                        ViewSV("reviews_id", i))
            Next
            OpenSV("SELECT * FROM [qry_careplus_load_procedure] WHERE [compliance_id]=" & save_compliance & ";")
            For i = 0 To MaxRowSV
                CarePlus_Procedure.Rows.Add(
                        ViewSV("procedure1", i),
                        "",
                        ViewSV("procedure_id", i))
            Next
            OpenSV("SELECT * FROM [qry_careplus_load_event] WHERE [compliance_id]=" & save_compliance & ";")
            For i = 0 To MaxRowSV
                CarePlus_Event.Rows.Add(
                        ViewSV("event", i),
                        "",
                        ViewSV("event_id", i))
            Next
            OpenSV("SELECT * FROM [qry_careplus_load_comment] WHERE [compliance_id]=" & save_compliance & ";")
            For i = 0 To MaxRowSV
                CarePlus_Comment.Rows.Add(
                        ViewSV("comment", i),
                        "",
                        ViewSV("comment_id", i))
            Next
        Catch ex As Exception
            ' On failure the error is reported through err as the setup step, and rows added
            ' before the failure stay in the grids.
            Dim ss As String
            ss = ""
            err("Dashboard Child Safe setup", ex, ss, 0)
        End Try
    End Sub

    Private Sub CarePlus_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CarePlus_Project.SelectedIndexChanged
        If CarePlus_Project.SelectedIndex > -1 Then
            ' Current_Compliance has to be set first because Setup_compliance and Load_CarePlus
            ' both read it.
            Current_Compliance = ComboItemD(CarePlus_Project, CarePlus_Project.SelectedIndex)
            Setup_compliance()
            If tab11_first_time = -1 Then
                Setup_Registry_Highlight(CarePlus_Risk)
                Setup_Registry_Highlight(CarePlus_Status)
                Setup_Registry_Highlight(CarePlus_Review)
                Setup_Registry_Highlight(CarePlus_Procedure)
                Setup_Registry_Highlight(CarePlus_Event)
                Setup_Registry_Highlight(CarePlus_Comment)
            End If
            ' Runs after Setup_compliance because it only walks rows that already exist and takes
            ' each row's id from column 2.
            Load_CarePlus()
        End If
    End Sub
    ''' <summary>
    ''' Fills column 1 of each grid with a count of the stored person links for that row's id,
    ''' counting a person only when LRow2 returns a non-empty result for their person_id. For
    ''' example, a risk row with id 7 and stored rows for persons 4, 5 and 9, where LRow2 finds only
    ''' 4 and 9, ends with a count of 2.
    ''' </summary>
    Public Sub Load_CarePlus()
        Dim ss As String
        Try
            Dim value As System.Data.DataRow()
            Dim row As System.Data.DataRow
            ' The busy cursor is released on both the normal path and the error path.
            CursorBusy()
            ' Loads the people query with condition 0 or 1 and either active or privacy set to 1;
            ' the person checks below go through LRow2 with each person_id.
            OpenSV2("SELECT * FROM [Qry_filter1_All] WHERE ([condition]=0 or [Condition]=1) And ([active]= 1 or [privacy]=1) ;")
            OpenSV("SELECT * FROM [tbl_careplus_store_risk] WHERE [compliance_id]=" & Current_Compliance & ";")
            ' The risk links for the current compliance are picked out with Select on
            ' Dtset_S_V.Tables(0), which is read right after the OpenSV call.
            For i = 0 To CarePlus_Risk.Rows.Count - 1
                ' Reset to "0" before counting, so reloading the same project does not add to the
                ' old total.
                CarePlus_Risk.Item(1, i).Value = "0"
                ' if this number returns an array it already exists
                value = Dtset_S_V.Tables(0).Select("risk_id=" & Val(CarePlus_Risk.Item(2, i).Value))
                For Each row In value
                    ' Each matching stored row adds one, so duplicate links for the same person
                    ' are each counted.
                    If LRow2("person_id=" & Mrow(row, "person_id")).length > 0 Then
                        CarePlus_Risk.Item(1, i).Value = Val(CarePlus_Risk.Item(1, i).Value) + 1
                    End If
                Next
            Next
            ' Repeats the risk counting for status links, matched on status_id.
            OpenSV("SELECT * FROM [tbl_careplus_store_status] WHERE [compliance_id]=" & Current_Compliance & ";")
            For i = 0 To CarePlus_Status.Rows.Count - 1
                CarePlus_Status.Item(1, i).Value = "0"
                ' if this number returns an array it already exists
                value = Dtset_S_V.Tables(0).Select("status_id=" & Val(CarePlus_Status.Item(2, i).Value))
                For Each row In value
                    If LRow2("person_id=" & Mrow(row, "person_id")).length > 0 Then
                        CarePlus_Status.Item(1, i).Value = Val(CarePlus_Status.Item(1, i).Value) + 1
                    End If
                Next
            Next
            ' Same counting for reviews, matched on reviews_id.
            OpenSV("SELECT * FROM [tbl_careplus_store_reviews] WHERE [compliance_id]=" & Current_Compliance & ";")
            For i = 0 To CarePlus_Review.Rows.Count - 1
                CarePlus_Review.Item(1, i).Value = "0"
                ' if this number returns an array it already exists
                value = Dtset_S_V.Tables(0).Select("reviews_id=" & Val(CarePlus_Review.Item(2, i).Value))
                For Each row In value
                    If LRow2("person_id=" & Mrow(row, "person_id")).length > 0 Then
                        CarePlus_Review.Item(1, i).Value = Val(CarePlus_Review.Item(1, i).Value) + 1
                    End If
                Next
            Next
            ' Same counting for procedures, matched on procedure_id.
            OpenSV("SELECT * FROM [tbl_careplus_store_procedure] WHERE [compliance_id]=" & Current_Compliance & ";")
            For i = 0 To CarePlus_Procedure.Rows.Count - 1
                CarePlus_Procedure.Item(1, i).Value = "0"
                ' if this number returns an array it already exists
                value = Dtset_S_V.Tables(0).Select("procedure_id=" & Val(CarePlus_Procedure.Item(2, i).Value))
                For Each row In value
                    If LRow2("person_id=" & Mrow(row, "person_id")).length > 0 Then
                        CarePlus_Procedure.Item(1, i).Value = Val(CarePlus_Procedure.Item(1, i).Value) + 1
                    End If
                Next
            Next
            ' Same counting for events, matched on event_id.
            OpenSV("SELECT * FROM [tbl_careplus_store_event] WHERE [compliance_id]=" & Current_Compliance & ";")
            For i = 0 To CarePlus_Event.Rows.Count - 1
                CarePlus_Event.Item(1, i).Value = "0"
                ' if this number returns an array it already exists
                value = Dtset_S_V.Tables(0).Select("event_id=" & Val(CarePlus_Event.Item(2, i).Value))
                For Each row In value
                    If LRow2("person_id=" & Mrow(row, "person_id")).length > 0 Then
                        CarePlus_Event.Item(1, i).Value = Val(CarePlus_Event.Item(1, i).Value) + 1
                    End If
                Next
            Next
            ' Last of the six passes, for comments matched on comment_id.
            OpenSV("SELECT * FROM [tbl_careplus_store_comment] WHERE [compliance_id]=" & Current_Compliance & ";")
            For i = 0 To CarePlus_Comment.Rows.Count - 1
                CarePlus_Comment.Item(1, i).Value = "0"
                ' if this number returns an array it already exists
                value = Dtset_S_V.Tables(0).Select("comment_id=" & Val(CarePlus_Comment.Item(2, i).Value))
                For Each row In value
                    If LRow2("person_id=" & Mrow(row, "person_id")).length > 0 Then
                        CarePlus_Comment.Item(1, i).Value = Val(CarePlus_Comment.Item(1, i).Value) + 1
                    End If
                Next
            Next
            CursorFree()
        Catch ex As Exception
            ss = ""
            ' Frees the cursor before reporting, so the error message is not shown with the busy
            ' cursor.
            CursorFree()
            err("Dashboard Child Safe load", ex, ss, 0)
        End Try
    End Sub

    Private Sub CarePlus_Risk_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_Risk.CellContentClick

    End Sub
    ''' <summary>
    ''' Opens Dashboard_People for the chosen risk row; rows with a zero count show a message
    ''' instead.
    ''' </summary>
    Private Sub CarePlus_Risk_DoubleClick(sender As Object, e As EventArgs) Handles CarePlus_Risk.DoubleClick
        If CarePlus_Risk.Rows.Count > 0 AndAlso CarePlus_Risk.CurrentRow.Index > -1 Then
            If Val(CarePlus_Risk.Rows(CarePlus_Risk.CurrentRow.Index).Cells(1).Value) = 0 Then
                MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            ' pass1 of -1, -2 and -3 mark the risk, status and review grids; pass2 is the row's
            ' item id and pass3 the current compliance id.
            pass1 = -1
            PassA = "Child Safe Risk Rating - " & CarePlus_Risk.Rows(CarePlus_Risk.CurrentRow.Index).Cells(0).Value
            ' PassB reuses the count that Load_CarePlus wrote into column 1.
            PassB = "Total = " & CarePlus_Risk.Rows(CarePlus_Risk.CurrentRow.Index).Cells(1).Value
            pass2 = CarePlus_Risk.Rows(CarePlus_Risk.CurrentRow.Index).Cells(2).Value
            pass3 = Current_Compliance
            Dashboard_People.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Passes each of the other five CarePlus grids to Registry_focus when this grid gains focus.
    ''' </summary>
    Private Sub CarePlus_Risk_GotFocus(sender As Object, e As EventArgs) Handles CarePlus_Risk.GotFocus
        Registry_focus(CarePlus_Status)
        Registry_focus(CarePlus_Review)
        Registry_focus(CarePlus_Procedure)
        Registry_focus(CarePlus_Event)
        Registry_focus(CarePlus_Comment)
    End Sub

    Private Sub CarePlus_Status_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_Status.CellContentClick

    End Sub
    ''' <summary>
    ''' Same flow as the risk grid, with pass1 of -2 and a status title.
    ''' </summary>
    Private Sub CarePlus_Status_DoubleClick(sender As Object, e As EventArgs) Handles CarePlus_Status.DoubleClick
        If CarePlus_Status.Rows.Count > 0 AndAlso CarePlus_Status.CurrentRow.Index > -1 Then
            If Val(CarePlus_Status.Rows(CarePlus_Status.CurrentRow.Index).Cells(1).Value) = 0 Then
                MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            pass1 = -2
            PassA = "Child Safe Status - " & CarePlus_Status.Rows(CarePlus_Status.CurrentRow.Index).Cells(0).Value
            PassB = "Total = " & CarePlus_Status.Rows(CarePlus_Status.CurrentRow.Index).Cells(1).Value
            pass2 = CarePlus_Status.Rows(CarePlus_Status.CurrentRow.Index).Cells(2).Value
            pass3 = Current_Compliance
            Dashboard_People.ShowDialog()
        End If
    End Sub
    Private Sub CarePlus_Status_GotFocus(sender As Object, e As EventArgs) Handles CarePlus_Status.GotFocus
        Registry_focus(CarePlus_Risk)
        Registry_focus(CarePlus_Review)
        Registry_focus(CarePlus_Procedure)
        Registry_focus(CarePlus_Event)
        Registry_focus(CarePlus_Comment)
    End Sub
    Private Sub CarePlus_Review_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_Review.CellContentClick

    End Sub
    ''' <summary>
    ''' Same flow as the risk grid, with pass1 of -3 and a review title.
    ''' </summary>
    Private Sub CarePlus_Review_DoubleClick(sender As Object, e As EventArgs) Handles CarePlus_Review.DoubleClick
        If CarePlus_Review.Rows.Count > 0 AndAlso CarePlus_Review.CurrentRow.Index > -1 Then
            If Val(CarePlus_Review.Rows(CarePlus_Review.CurrentRow.Index).Cells(1).Value) = 0 Then
                MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            pass1 = -3
            PassA = "Child Safe Review - " & CarePlus_Review.Rows(CarePlus_Review.CurrentRow.Index).Cells(0).Value
            PassB = "Total = " & CarePlus_Review.Rows(CarePlus_Review.CurrentRow.Index).Cells(1).Value
            pass2 = CarePlus_Review.Rows(CarePlus_Review.CurrentRow.Index).Cells(2).Value
            pass3 = Current_Compliance
            Dashboard_People.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Passes each of the other five CarePlus grids to Registry_focus when the review grid gains
    ''' focus.
    ''' </summary>
    Private Sub CarePlus_Review_GotFocus(sender As Object, e As EventArgs) Handles CarePlus_Review.GotFocus
        Registry_focus(CarePlus_Risk)
        Registry_focus(CarePlus_Status)
        Registry_focus(CarePlus_Procedure)
        Registry_focus(CarePlus_Event)
        Registry_focus(CarePlus_Comment)
    End Sub

    Private Sub CarePlus_Procedure_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles CarePlus_Procedure.CellContentClick

    End Sub

End Class
