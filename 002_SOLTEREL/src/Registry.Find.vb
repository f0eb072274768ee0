' Lets the user search the commitment, marriage and funeral registers on three tabs and choose one
' record to open. Each tab has its own filter lists, date or year limit, sort order and search
' text. A find-again routine per tab opens a query through OpenSV, keeps each row that passes
' Registry_Row_Fits (and, for commitments, Commitment_Text_Search) and writes it into that tab's
' grid. Changing a filter only enables the tab's find-again button, so the grid keeps its old rows
' until that button is clicked. Opening a record checks the network lock table, hands the tab
' number and record id out through pass2 and pass3, and closes the form; ticked rows enable the
' email and sms buttons through per-tab tag counters.
Imports Microsoft.VisualBasic
Imports System.IO 'Reading and Writing TextFiles
Imports System.Data.SqlClient

Partial Public Class Registry_Find
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 0 of each grid holds the tag check box read by the tag and email handlers; the record
    ''' id sits in column 5 of the commitment and funeral grids and in column 6 of the marriage
    ''' grid.
    ''' </summary>
    Public WithEvents Commitment_find As System.Windows.Forms.DataGridView
    Public WithEvents Marriage_Find As System.Windows.Forms.DataGridView
    Public WithEvents Funeral_Find As System.Windows.Forms.DataGridView


    ''' <summary>
    ''' Returns -1 when row x should be kept and 0 when it should be dropped, so a caller treats 0
    ''' as a miss. It reads the row through DB_Family_View_Single.ViewSV and relies on text_search
    ''' and fnd_search, which load_Commitment_Records sets just before its loop. Each listed column
    ''' is upper-cased and searched for the text, and the first hit returns at once.
    ''' </summary>
    Public Function Commitment_Text_Search(ByVal x As Integer) As Integer

        ' A fnd_search of 0 means the search box was empty, so every row passes without any column
        ' being tested.
        If fnd_search = 0 Then
            Return -1
        End If

        'Commitment Certificate
        If InStr(UCase(DB_Family_View_Single.ViewSV("Surname", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Given", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Certificate_Number", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Preffered_Name", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Middle_Name", x)), text_search) > 0 Then Return -1
        ' Dates are matched as the text Date_Short_Time produces rather than upper-cased, so a
        ' date search hits only when typed the way that function writes the date.
        If InStr(Date_Short_Time(DB_Family_View_Single.ViewSV("BirthDate", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Place_Of_Birth", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Street1", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Street2", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("State", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Phone", x)), text_search) > 0 Then Return -1

        If InStr(UCase(DB_Family_View_Single.ViewSV("Mobile", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Email", x)), text_search) > 0 Then Return -1

        'Commitment Table
        If InStr(Date_Short_Time(DB_Family_View_Single.ViewSV("Commitment_Date", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Sponsor1", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Sponsor2", x)), text_search) > 0 Then Return -1
        If InStr(UCase(DB_Family_View_Single.ViewSV("Notes", x)), text_search) > 0 Then Return -1

        ' Reached only when none of the columns above contains the search text.
        Return 0

    End Function

    ''' <summary>
    ''' Opens the current row of the visible tab by placing the tab number in pass2 and the record
    ''' id in pass3, then closing the form. Each tab repeats the same steps: refuse an empty grid or
    ''' no current row, skip the lock check for the record already on screen, refuse a record with a
    ''' lock row, then set pass2 and pass3.
    ''' </summary>
    Private Sub btn_address_open_Click(sender As Object, e As EventArgs) Handles btn_address_open.Click
        Try

            Dim x As Integer

            ' The tab index picks the grid: 0 commitment, 1 marriage, 2 funeral, and the same
            ' number is later stored in pass2.
            Select Case Find_Tab.SelectedIndex

                Case 0 'Commitment

                    If Commitment_find.Rows.Count > 0 Then

                        ' A negative index means no row is current, so there is nothing to open.
                        If Commitment_find.CurrentRow.Index < 0 Then
                            MsgBox("Please select which record that you wish to open first", MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If

                        ' Column 5 holds the Commitment_Record_id written by
                        ' load_Commitment_Records; CInt throws on an empty or non-numeric cell,
                        ' and the Catch below hands that to err.
                        x = CInt(Commitment_find.Item(5, Commitment_find.CurrentRow.Index).Value)

                        'Test if it is the record on screen to stop lock file occuring
                        If x = Registry_Commitment_memory Then
                            ' Registry_return_existing_record of -1 marks that the record already
                            ' shown should simply stay, and pass2 and pass3 are left as they were
                            ' on this path.
                            Registry_return_existing_record = -1
                            Me.Close()
                            Exit Sub
                        End If

                        ' The lock table is consulted only when Network is -1; otherwise the
                        ' record opens with no lock check.
                        If Network = -1 Then
                            ' x is an Integer, so the text joined into this query holds only
                            ' digits.
                            OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Lock] WHERE [Commitment_id] = " & x & ";")
                            ' MaxRowSE is the index of the last row returned, so -1 means no lock
                            ' row; anything higher means the record is locked and the form stays
                            ' open.
                            If MaxRowSE > -1 Then
                                MsgBox("Unable to open this record as another user is currently editing this record on the network" & Carriage_R_D & _
                                       "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                                Exit Sub
                            End If
                        End If

                        ' 0 marks a commitment; pass3 takes the cell value itself, the same value
                        ' x was converted from.
                        pass2 = 0

                        pass3 = Commitment_find.Rows(Commitment_find.CurrentRow.Index).Cells(5).Value

                        Me.Close()

                    Else

                        ' Reached when the commitment grid has no rows, for example after a search
                        ' that matched nothing.
                        MsgBox("No records available for loading", MsgBoxStyle.Information, Pc)

                    End If

                Case 1 'Marriage

                    If Marriage_Find.Rows.Count > 0 Then

                        If Marriage_Find.CurrentRow.Index < 0 Then
                            MsgBox("Please select which record that you wish to open first", MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If

                        ' The marriage grid keeps its id in column 6 because columns 2 to 5 hold
                        ' both the groom's and the bride's names.
                        x = CInt(Marriage_Find.Item(6, Marriage_Find.CurrentRow.Index).Value)

                        'Test if it is the record on screen to stop lock file occuring
                        If x = Registry_Marriage_memory Then
                            Registry_return_existing_record = -1
                            Me.Close()
                            Exit Sub
                        End If

                        If Network = -1 Then
                            OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Lock] WHERE [Marriage_id] = " & x & ";")
                            If MaxRowSE > -1 Then
                                MsgBox("Unable to open this record as another user is currently editing this record on the network" & Carriage_R_D & _
                                       "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                                Exit Sub
                            End If
                        End If
                        ' 1 marks a marriage record for whatever reads pass2.
                        pass2 = 1

                        pass3 = Marriage_Find.Rows(Marriage_Find.CurrentRow.Index).Cells(6).Value

                        Me.Close()

                    Else

                        MsgBox("No records available for loading", MsgBoxStyle.Information, Pc)

                    End If

                Case 2 'Funeral

                    If Funeral_Find.Rows.Count > 0 Then

                        If Funeral_Find.CurrentRow.Index < 0 Then
                            MsgBox("Please select which record that you wish to open first", MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If

                        ' Column 5 holds the Funeral_Record_id written by load_funeral_Records.
                        x = CInt(Funeral_Find.Item(5, Funeral_Find.CurrentRow.Index).Value)

                        'Test if it is the record on screen to stop lock file occuring
                        If x = Registry_Funeral_memory Then
                            Registry_return_existing_record = -1
                            Me.Close()
                            Exit Sub
                        End If

                        If Network = -1 Then
                            OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Lock] WHERE [Funeral_id] = " & x & ";")
                            If MaxRowSE > -1 Then
                                MsgBox("Unable to open this record as another user is currently editing this record on the network" & Carriage_R_D & _
                                       "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc)
                                Exit Sub
                            End If
                        End If
                        ' 2 marks a funeral record for whatever reads pass2.
                        pass2 = 2

                        pass3 = Funeral_Find.Rows(Funeral_Find.CurrentRow.Index).Cells(5).Value

                        Me.Close()

                    Else

                        MsgBox("No records available for loading", MsgBoxStyle.Information, Pc)

                    End If
            End Select

        Catch ex As Exception
            ' The exception goes to err with a label naming this action, and the form stays open
            ' since Me.Close was not reached.
            Dim st As String = ""
            Call err("Registry Find Open Records address", ex, st, 0)
        End Try

    End Sub

    ''' <summary>
    ''' The form's Tag is what tells LoadHelpButton which help to show.
    ''' </summary>
    Private Sub Btn_help_Click(sender As System.Object, e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' The form is disposed as it closes, so the grid rows, ticks and filter choices of this
    ''' instance do not outlive it.
    ''' </summary>
    Private Sub Registry_Find_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Registry_Find_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
#Region "Searcvh Filters"

    ''' <summary>
    ''' Choosing the blank first entry (index 0) resets the list to -1; that raises this event again
    ''' with -1, which the outer test ignores. Registry_Row_Fits tests SelectedIndex &gt; 0, so both
    ''' -1 and 0 mean no filter. Either way the find-again button is enabled so the change can be
    ''' applied.
    ''' </summary>
    Private Sub Comittment_Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commitment_Type.SelectedIndexChanged
        If Commitment_Type.SelectedIndex <> -1 Then
            If Commitment_Type.SelectedIndex = 0 Then Commitment_Type.SelectedIndex = -1
            btn_Commitment_findagain.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Re-runs the commitment search, which disables this button again once the grid is filled.
    ''' </summary>
    Private Sub btn_Commitment_research_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Commitment_findagain.Click
        load_Commitment_Records()
    End Sub

    ''' <summary>
    ''' A double click on any grid does the same as the open button, with its checks and lock test.
    ''' </summary>
    Private Sub Commitment_find_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commitment_find.DoubleClick
        btn_address_open.PerformClick()
    End Sub

    Private Sub Marriage_Find_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Marriage_Find.DoubleClick
        btn_address_open.PerformClick()
    End Sub

    Private Sub Funeral_Find_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Funeral_Find.DoubleClick
        btn_address_open.PerformClick()
    End Sub

    ''' <summary>
    ''' Same blank-entry rule as the type list, for the commitment location filter.
    ''' </summary>
    Private Sub Commitment_Location_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commitment_Location.SelectedIndexChanged
        If Commitment_Location.SelectedIndex <> -1 Then
            If Commitment_Location.SelectedIndex = 0 Then Commitment_Location.SelectedIndex = -1
            btn_Commitment_findagain.Enabled = True
        End If
    End Sub

    Private Sub Comittment_Officiating_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comittment_Officiating.SelectedIndexChanged
        If Comittment_Officiating.SelectedIndex <> -1 Then
            If Comittment_Officiating.SelectedIndex = 0 Then Comittment_Officiating.SelectedIndex = -1
            btn_Commitment_findagain.Enabled = True
        End If
    End Sub

    Private Sub Sponsor_list_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sponsor_list.SelectedIndexChanged
        If Sponsor_list.SelectedIndex <> -1 Then
            If Sponsor_list.SelectedIndex = 0 Then Sponsor_list.SelectedIndex = -1
            btn_Commitment_findagain.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The pickers only enable find-again; the grid keeps its old rows until that button is
    ''' clicked.
    ''' </summary>
    Private Sub Commitment_Date_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commitment_Date_From.ValueChanged
        btn_Commitment_findagain.Enabled = True
    End Sub

    Private Sub Commitment_Date_to_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commitment_Date_to.ValueChanged
        btn_Commitment_findagain.Enabled = True
    End Sub

    ''' <summary>
    ''' Re-runs the marriage search with the marriage tab's current filters.
    ''' </summary>
    Private Sub Marriage_Find_Again_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Marriage_Find_Again.Click
        load_Marriage_Records()
    End Sub

    ''' <summary>
    ''' Re-runs the funeral search with the funeral tab's current filters.
    ''' </summary>
    Private Sub Btn_Funeral_Find_Again_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Funeral_Find_Again.Click
        load_funeral_Records()
    End Sub


    ''' <summary>
    ''' The sort order comes from which query load_Commitment_Records opens, so a change needs a
    ''' re-run to take effect.
    ''' </summary>
    Private Sub Commitment_Order_Surname_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commitment_Order_Surname.CheckedChanged
        btn_Commitment_findagain.Enabled = True
    End Sub

    Private Sub Commitment_Order_Date_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Commitment_Order_Date.CheckedChanged
        btn_Commitment_findagain.Enabled = True
    End Sub

    ''' <summary>
    ''' The marriage and funeral lists keep the same blank-entry rule, each enabling its own tab's
    ''' find-again button.
    ''' </summary>
    Private Sub Marriage_Location_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Marriage_Location.SelectedIndexChanged
        If Marriage_Location.SelectedIndex <> -1 Then
            If Marriage_Location.SelectedIndex = 0 Then Marriage_Location.SelectedIndex = -1
            Btn_Marriage_Find_Again.Enabled = True
        End If
    End Sub

    Private Sub Marriage_Officiating_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Marriage_Officiating.SelectedIndexChanged
        If Marriage_Officiating.SelectedIndex <> -1 Then
            If Marriage_Officiating.SelectedIndex = 0 Then Marriage_Officiating.SelectedIndex = -1
            Btn_Marriage_Find_Again.Enabled = True
        End If
    End Sub

    Private Sub Marriage_Date_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Marriage_Date_From.ValueChanged
        Btn_Marriage_Find_Again.Enabled = True
    End Sub

    Private Sub Marriage_Date_to_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Marriage_Date_to.ValueChanged
        Btn_Marriage_Find_Again.Enabled = True
    End Sub

    Private Sub Marriage_Order_Surname_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Marriage_Order_Surname.CheckedChanged
        Btn_Marriage_Find_Again.Enabled = True
    End Sub

    Private Sub Marriage_Order_Date_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Marriage_Order_Date.CheckedChanged
        Btn_Marriage_Find_Again.Enabled = True
    End Sub

    Private Sub Funeral_Location_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Funeral_Location.SelectedIndexChanged
        If Funeral_Location.SelectedIndex <> -1 Then
            If Funeral_Location.SelectedIndex = 0 Then Funeral_Location.SelectedIndex = -1
            Btn_Funeral_Find_Again.Enabled = True
        End If
    End Sub

    Private Sub Funeral_Officiating_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Funeral_Officiating.SelectedIndexChanged
        If Funeral_Officiating.SelectedIndex <> -1 Then
            If Funeral_Officiating.SelectedIndex = 0 Then Funeral_Officiating.SelectedIndex = -1
            Btn_Funeral_Find_Again.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The director list also supplies the names written into column 4 of the funeral grid.
    ''' </summary>
    Private Sub Directors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Directors.SelectedIndexChanged
        If Directors.SelectedIndex <> -1 Then
            If Directors.SelectedIndex = 0 Then Directors.SelectedIndex = -1
            Btn_Funeral_Find_Again.Enabled = True
        End If
    End Sub

    Private Sub Funeral_Interment_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Funeral_Interment.SelectedIndexChanged
        If Funeral_Interment.SelectedIndex <> -1 Then
            If Funeral_Interment.SelectedIndex = 0 Then Funeral_Interment.SelectedIndex = -1
            Btn_Funeral_Find_Again.Enabled = True
        End If
    End Sub

    Private Sub Funeral_Date_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Funeral_Date_From.ValueChanged
        Btn_Funeral_Find_Again.Enabled = True
    End Sub

    Private Sub Funeral_Date_to_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Funeral_Date_to.ValueChanged
        Btn_Funeral_Find_Again.Enabled = True
    End Sub

    Private Sub Funeral_Order_Surname_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Funeral_Order_Surname.CheckedChanged
        Btn_Funeral_Find_Again.Enabled = True
    End Sub

    Private Sub Funeral_Order_Date_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Funeral_Order_Date.CheckedChanged
        Btn_Funeral_Find_Again.Enabled = True
    End Sub
#End Region

    Private Sub btn_untag_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Shows C_Flexible_Email_Control only when at least one row of the current tab's grid is
    ''' ticked. Email_Mode is set to 1, 2 or 3 by tab before that test, so it changes even when
    ''' nothing is tagged and the dialog is not shown.
    ''' </summary>
    Private Sub btn_address_email_Click(sender As System.Object, e As System.EventArgs) Handles btn_address_email.Click
        ' i becomes -1 at the first ticked row; one tick is enough, so each loop stops there.
        Dim i As Integer = 0

        Select Case Find_Tab.SelectedIndex

            Case 0

                For Z1 As Integer = 0 To Commitment_find.Rows.Count - 1
                    ' A box that was never set holds Nothing, which does not compare equal to
                    ' True, so such rows count as unticked.
                    If Commitment_find(0, Z1).Value = True Then
                        i = -1
                        Exit For
                    End If
                Next

                Email_Mode = 1

            Case 1

                For Z1 As Integer = 0 To Marriage_Find.Rows.Count - 1
                    If Marriage_Find(0, Z1).Value = True Then
                        i = -1
                        Exit For
                    End If
                Next

                Email_Mode = 2


            Case 2

                For Z1 As Integer = 0 To Funeral_Find.Rows.Count - 1
                    If Funeral_Find(0, Z1).Value = True Then
                        i = -1
                        Exit For
                    End If
                Next

                Email_Mode = 3


        End Select

        If i = 0 Then
            MsgBox("No body has been tagged yet for sending a email to", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If


        ' Shown modally with this form as owner, so this form waits until the dialog closes.
        C_Flexible_Email_Control.ShowDialog(Me)

    End Sub

#Region "Look for tagged items"

    ''' <summary>
    ''' The handler flips the box itself and moves Commitment_tag by one, and that count decides
    ''' whether the sms and email buttons can be used. The count matches the ticked rows only while
    ''' every tick goes through this handler.
    ''' </summary>
    Private Sub Commitment_find_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Commitment_find.CellContentClick
        ' Clicks in any column other than the check box column leave both the box and the counter
        ' alone.
        If Commitment_find.CurrentCell.ColumnIndex = 0 Then     ' Look for a check box being clicked, its ColumnIndex

            If Commitment_find.CurrentRow.Index > -1 Then
                If Commitment_find(0, Commitment_find.CurrentRow.Index).Value = False Then
                    Commitment_find(0, Commitment_find.CurrentRow.Index).Value = True
                    Commitment_tag = Commitment_tag + 1
                Else
                    Commitment_find(0, Commitment_find.CurrentRow.Index).Value = False
                    Commitment_tag = Commitment_tag - 1
                End If

            End If

            ' For example, ticking two rows and then unticking one leaves Commitment_tag at 1, so
            ' both buttons stay enabled.
            If Commitment_tag > 0 Then
                btn_address_sms.Enabled = True
                btn_address_email.Enabled = True
            Else
                btn_address_sms.Enabled = False
                btn_address_email.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same toggle and count as the commitment grid, kept in Funeral_tag so each tab's ticks are
    ''' counted apart.
    ''' </summary>
    Private Sub Funeral_Find_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Funeral_Find.CellContentClick

        If Funeral_Find.CurrentCell.ColumnIndex = 0 Then     ' Look for a check box being clicked, its ColumnIndex

            If Funeral_Find.CurrentRow.Index > -1 Then
                If Funeral_Find(0, Funeral_Find.CurrentRow.Index).Value = False Then
                    Funeral_Find(0, Funeral_Find.CurrentRow.Index).Value = True
                    Funeral_tag = Funeral_tag + 1
                Else
                    Funeral_Find(0, Funeral_Find.CurrentRow.Index).Value = False
                    Funeral_tag = Funeral_tag - 1
                End If
            End If

            If Funeral_tag > 0 Then
                btn_address_sms.Enabled = True
                btn_address_email.Enabled = True
            Else
                btn_address_sms.Enabled = False
                btn_address_email.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same toggle and count, kept in Marriage_tag; Find_Tab_SelectedIndexChanged uses these
    ''' counters to restore the buttons when the tab changes.
    ''' </summary>
    Private Sub Marriage_Find_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Marriage_Find.CellContentClick
        If Marriage_Find.CurrentCell.ColumnIndex = 0 Then     ' Look for a check box being clicked, its ColumnIndex

            If Marriage_Find.CurrentRow.Index > -1 Then
                If Marriage_Find(0, Marriage_Find.CurrentRow.Index).Value = False Then
                    Marriage_Find(0, Marriage_Find.CurrentRow.Index).Value = True
                    Marriage_tag = Marriage_tag + 1
                Else
                    Marriage_Find(0, Marriage_Find.CurrentRow.Index).Value = False
                    Marriage_tag = Marriage_tag - 1
                End If
            End If

            If Marriage_tag > 0 Then
                btn_address_sms.Enabled = True
                btn_address_email.Enabled = True
            Else
                btn_address_sms.Enabled = False
                btn_address_email.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Sets the shared buttons for the tab now shown: sms and email follow that tab's tag count,
    ''' and open follows whether its grid has any rows. The load routines also call it directly
    ''' after filling a grid.
    ''' </summary>
    Private Sub Find_Tab_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Find_Tab.SelectedIndexChanged
        Select Case Find_Tab.SelectedIndex

            Case 0

                If Commitment_tag > 0 Then
                    btn_address_sms.Enabled = True
                    btn_address_email.Enabled = True
                Else
                    btn_address_sms.Enabled = False
                    btn_address_email.Enabled = False
                End If
                If Commitment_find.Rows.Count = 0 Then
                    btn_address_open.Enabled = False
                Else
                    btn_address_open.Enabled = True
                End If

            Case 1

                If Marriage_tag > 0 Then
                    btn_address_sms.Enabled = True
                    btn_address_email.Enabled = True
                Else
                    btn_address_sms.Enabled = False
                    btn_address_email.Enabled = False
                End If
                If Marriage_Find.Rows.Count = 0 Then
                    btn_address_open.Enabled = False
                Else
                    btn_address_open.Enabled = True
                End If

            Case 2

                If Funeral_tag > 0 Then
                    btn_address_sms.Enabled = True
                    btn_address_email.Enabled = True
                Else
                    btn_address_sms.Enabled = False
                    btn_address_email.Enabled = False
                End If
                If Funeral_Find.Rows.Count = 0 Then
                    btn_address_open.Enabled = False
                Else
                    btn_address_open.Enabled = True
                End If

        End Select
    End Sub
#End Region

#Region "Display the Radio Button Buttons"

    ''' <summary>
    ''' Date-range and year modes exclude each other: this one enables the pickers and Label4 and
    ''' disables the year list. load_Commitment_Records passes C_Date.Checked to Registry_Row_Fits
    ''' to pick the mode.
    ''' </summary>
    Private Sub C_Date_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles C_Date.CheckedChanged
        If C_Date.Checked = True Then
            Commitment_Date_From.Enabled = True
            Commitment_Date_to.Enabled = True
            Label4.Enabled = True
            c_Year_record.Enabled = False
            btn_Commitment_findagain.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' In year mode the pickers are ignored and only the year list limits the rows.
    ''' </summary>
    Private Sub C_Year_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles C_Year.CheckedChanged
        If C_Year.Checked = True Then
            Commitment_Date_From.Enabled = False
            Commitment_Date_to.Enabled = False
            Label4.Enabled = False
            c_Year_record.Enabled = True
            btn_Commitment_findagain.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Unlike the commitment handlers, the funeral and marriage ones enable find-again on both the
    ''' check and the uncheck, since that line sits outside the If.
    ''' </summary>
    Private Sub F_Date_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles F_Date.CheckedChanged
        If F_Date.Checked = True Then
            F_Year_record.Enabled = False
            Funeral_Date_From.Enabled = True
            Funeral_Date_to.Enabled = True
            Label6.Enabled = True
        End If
        Btn_Funeral_Find_Again.Enabled = True
    End Sub

    Private Sub F_Year_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles F_Year.CheckedChanged
        If F_Year.Checked = True Then
            F_Year_record.Enabled = True
            Funeral_Date_From.Enabled = False
            Funeral_Date_to.Enabled = False
            Label6.Enabled = False
        End If
        Btn_Funeral_Find_Again.Enabled = True
    End Sub

    Private Sub M_Date_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles M_Date.CheckedChanged
        If M_Date.Checked = True Then
            M_Year_record.Enabled = False
            Marriage_Date_From.Enabled = True
            Marriage_Date_to.Enabled = True
            Label5.Enabled = True
        End If
        Btn_Marriage_Find_Again.Enabled = True
    End Sub

    Private Sub M_Year_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles M_Year.CheckedChanged
        If M_Year.Checked = True Then
            M_Year_record.Enabled = True
            Marriage_Date_From.Enabled = False
            Marriage_Date_to.Enabled = False
            Label5.Enabled = False
        End If
        Btn_Marriage_Find_Again.Enabled = True
    End Sub

    ''' <summary>
    ''' Choosing a year only enables find-again; it takes effect on the next search.
    ''' </summary>
    Private Sub c_Year_record_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c_Year_record.SelectedIndexChanged
        btn_Commitment_findagain.Enabled = True
    End Sub

    Private Sub M_Year_record_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles M_Year_record.SelectedIndexChanged
        Btn_Marriage_Find_Again.Enabled = True
    End Sub

    Private Sub F_Year_record_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F_Year_record.SelectedIndexChanged
        Btn_Funeral_Find_Again.Enabled = True
    End Sub
#End Region

    ' ---------------------------------------------------------------------------------------
    ' Filter lists and the three searches. Each list starts with a blank entry: choosing it
    ' clears that filter (see the SelectedIndexChanged handlers above).
    ' ---------------------------------------------------------------------------------------
    Private Sub Load_Filter_List(query As String, id_col As String, text_col As String, ParamArray lists() As ComboBox)
        ' One query fills every list passed in, so the location and officiating lists of all three
        ' tabs get the same entries and ids.
        OpenSV(query)
        For Each c As ComboBox In lists
            ' Clearing and then adding the blank entry with id 0 puts the real entries at index 1
            ' and up, which the SelectedIndex > 0 test and the name lookups in the load routines
            ' rely on.
            c.Items.Clear()
            ComboBuild(c, "", 0)
            ' When the query returns nothing and MaxRowSV is below 0, the loop is skipped and only
            ' the blank entry remains.
            For i As Integer = 0 To MaxRowSV
                ComboBuild(c, ViewSV(text_col, i), ViewSV(id_col, i))
            Next
        Next
    End Sub
    ''' <summary>
    ''' Each Load_ routine pairs a list query with its id column and its display column.
    ''' </summary>
    Sub Load_Commitment()
        Load_Filter_List("Qry_Registry_Comittment_list", "Commitment_id", "Commitment", Commitment_Type)
    End Sub
    Sub Load_Location()
        ' Location and officiating are shared by all three tabs, so one call fills three lists.
        Load_Filter_List("Qry_Registry_Location_List", "Location_id", "Location", Commitment_Location, Marriage_Location, Funeral_Location)
    End Sub
    Sub Load_Officiating()
        Load_Filter_List("Qry_Registry_Officiating_list", "Officiating_id", "Officiating", Comittment_Officiating, Marriage_Officiating, Funeral_Officiating)
    End Sub
    Sub Load_Sponsor()
        Load_Filter_List("Qry_Registry_Sponsor_list", "Sponsor_id", "Sponsor", Sponsor_list)
    End Sub
    Sub Load_Director()
        Load_Filter_List("Qry_Registry_Director_list", "Director_id", "Director", Directors)
    End Sub
    Sub Load_Interment()
        Load_Filter_List("Qry_Registry_Interment_List", "Interment_id", "Interment", Funeral_Interment)
    End Sub

    ''' <summary>
    ''' True when row x passes a tab's filters: each chosen list entry must equal its column
    ''' (filters holds list, column pairs), the date must lie in the range (by date) or in the
    ''' chosen year (by year, "All Years" passes), and the search text must be in one of the
    ''' search columns.
    ''' </summary>
    Private Function Registry_Row_Fits(x As Integer, date_col As String, by_date As Boolean, d_from As Date, d_to As Date, year_list As ComboBox,
                                       search As String, search_cols() As String, ParamArray filters() As Object) As Boolean
        ' filters holds pairs, so the loop steps by 2 and stops at Length - 2: with four items f
        ' takes 0 and 2, and an odd trailing item is never read.
        For f As Integer = 0 To filters.Length - 2 Step 2
            Dim c As ComboBox = filters(f)
            ' Index 0 (the blank entry) and -1 (nothing chosen) put no limit on the row.
            If c.SelectedIndex > 0 Then
                Dim id As Integer = ComboItemD(c, -1)
                ' A column spec may name several columns split on "|": with
                ' "Sponsor1_id|Sponsor2_id" and a chosen id of 7, a row passes when either column
                ' is 7.
                Dim cols() As String = Split(filters(f + 1), "|")
                ' Appending "" turns a null into empty text, and Val of that is 0, so a missing id
                ' reads as 0.
                If Array.FindIndex(cols, Function(col) Val(ViewSV(col, x) & "") = id) = -1 Then Return False
            End If
        Next
        ' The date is read once and serves both the range test and the year test.
        Dim d As Object = ViewSV(date_col, x)
        If by_date Then
            ' In date-range mode a row with no valid date is dropped.
            If Not IsDate(d) Then Return False
            ' .Date drops the time and both ends are inclusive: with 1 Mar to 31 Mar, a record on
            ' 31 Mar at 18:30 passes and one on 1 Apr at 00:00 fails.
            If CDate(d).Date < d_from.Date Or CDate(d).Date > d_to.Date Then Return False
        ElseIf year_list.SelectedIndex > 0 Then
            ' Val reads the year from the list text, so "2019" gives 2019, which must equal the
            ' row's year.
            If Not IsDate(d) OrElse CDate(d).Year <> Val(year_list.Text) Then Return False
        End If
        ' The caller upper-cases search, as the column values are below; an empty search lets the
        ' row through.
        If search = "" Then Return True
        For Each col As String In search_cols
            ' Null columns become empty text and so never hold a non-empty search.
            If InStr(UCase(ViewSV(col, x) & ""), search) > 0 Then Return True
        Next
        ' Also reached when search_cols is empty but search is not; the commitment search passes
        ' "" and so never gets here.
        Return False
    End Function

    ''' <summary>
    ''' Rebuilds the commitment grid from scratch in the order the chosen query returns its rows.
    ''' </summary>
    Sub load_Commitment_Records()
        Try
            Commitment_find.Rows.Clear()
            ' text_search and fnd_search are shared with Commitment_Text_Search and must be set
            ' before the loop; fnd_search is -1 whenever any text was typed.
            text_search = UCase(Trim(Comm_Search.Text))
            fnd_search = IIf(text_search = "", 0, -1)
            ' Rows are added in query order, so the sort choice only changes which query is
            ' opened.
            OpenSV(IIf(Commitment_Order_Surname.Checked, "Qry_Registry_Find_Commitment_Order_Surname1", "Qry_Registry_Find_Commitment_Order_Date1"))
            For I As Integer = 0 To MaxRowSV
                ' The search is passed as "" with no columns, so Registry_Row_Fits skips text
                ' matching and Commitment_Text_Search does it instead; the sponsor filter matches
                ' either sponsor slot.
                If Not Registry_Row_Fits(I, "Commitment_Date", C_Date.Checked, Commitment_Date_From.Value, Commitment_Date_to.Value, c_Year_record, "", {},
                                         Commitment_Type, "Commitment_Type", Commitment_Location, "Location_id", Comittment_Officiating, "Officating_id",
                                         Sponsor_list, "Sponsor1_id|Sponsor2_id") Then Continue For
                ' A result of 0 means no searched column held the text.
                If Commitment_Text_Search(I) = 0 Then Continue For
                Dim vRow As Integer = Commitment_find.Rows.Add
                Commitment_find.Rows(vRow).Cells(1).Value = Date_Short_Time(ViewSV("Commitment_Date", I))
                ' The type name is found by matching ids against list entries from index 1; if
                ' none matches, cell 2 stays empty. For example, if the row's type id equals entry
                ' 3's id, cell 2 gets entry 3's text.
                For p As Integer = 1 To Commitment_Type.Items.Count - 1
                    If ComboItemD(Commitment_Type, p) = ViewSV("Commitment_Type", I) Then Commitment_find.Rows(vRow).Cells(2).Value = Commitment_Type.Items(p).ToString : Exit For
                Next
                Commitment_find.Rows(vRow).Cells(3).Value = ViewSV("Surname", I)
                Commitment_find.Rows(vRow).Cells(4).Value = ViewSV("Given", I)
                ' This id in column 5 is what the open button reads.
                Commitment_find.Rows(vRow).Cells(5).Value = ViewSV("Commitment_Record_id", I)
            Next
            ' The button stays off until some commitment filter changes again.
            btn_Commitment_findagain.Enabled = False
            Find_Tab_SelectedIndexChanged(Find_Tab, EventArgs.Empty) ' Open follows the rows found, as a change of tab sets it
        Catch ex As Exception
            err("Registry Find load Commitment", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Marriages have no type or sponsor filter; the typed text is matched against the groom,
    ''' bride, certificate and witness columns inside Registry_Row_Fits.
    ''' </summary>
    Sub load_Marriage_Records()
        Try
            Marriage_Find.Rows.Clear()
            OpenSV(IIf(Marriage_Order_Surname.Checked, "Qry_Registry_Find_Marriage_Order_Surname1", "Qry_Registry_Find_Marriage_Order_Date1"))
            For I As Integer = 0 To MaxRowSV
                If Not Registry_Row_Fits(I, "Marriage_Date", M_Date.Checked, Marriage_Date_From.Value, Marriage_Date_to.Value, M_Year_record, UCase(Trim(Marriage_Search.Text)),
                                         {"Groom_Surname", "Groom_Given", "Bride_Surname", "Bride_Given", "Certificate_Number", "Witness1", "Witness2"},
                                         Marriage_Location, "Location_id", Marriage_Officiating, "Officating_id") Then Continue For
                Dim vRow As Integer = Marriage_Find.Rows.Add
                Marriage_Find.Rows(vRow).Cells(1).Value = Date_Short_Time(ViewSV("Marriage_Date", I))
                Marriage_Find.Rows(vRow).Cells(2).Value = ViewSV("Groom_Surname", I)
                Marriage_Find.Rows(vRow).Cells(3).Value = ViewSV("Groom_Given", I)
                Marriage_Find.Rows(vRow).Cells(4).Value = ViewSV("Bride_Surname", I)
                Marriage_Find.Rows(vRow).Cells(5).Value = ViewSV("Bride_Given", I)
                ' Column 6 holds the id that the open button reads for marriages.
                Marriage_Find.Rows(vRow).Cells(6).Value = ViewSV("Marriage_Record_id", I)
            Next
            Btn_Marriage_Find_Again.Enabled = False
            Find_Tab_SelectedIndexChanged(Find_Tab, EventArgs.Empty) ' Open follows the rows found, as a change of tab sets it
        Catch ex As Exception
            err("Registry Find load Wedding", ex, "", 0)
        End Try
    End Sub

    ''' <summary>
    ''' Funerals filter on location, officiating, director and interment, and the typed text is
    ''' matched against the deceased's and relative's names and the certificate number.
    ''' </summary>
    Sub load_funeral_Records()
        Try
            Funeral_Find.Rows.Clear()
            OpenSV(IIf(Funeral_Order_Surname.Checked, "Qry_Registry_Find_funeral_Order_Surname1", "Qry_Registry_Find_funeral_Order_Date1"))
            For I As Integer = 0 To MaxRowSV
                If Not Registry_Row_Fits(I, "Funeral_Date", F_Date.Checked, Funeral_Date_From.Value, Funeral_Date_to.Value, F_Year_record, UCase(Trim(Funeral_Search.Text)),
                                         {"Surname", "Given", "Preffered_Name", "Certificate_Number", "Rel_Surname", "Rel_Given"},
                                         Funeral_Location, "Location_id", Funeral_Officiating, "Officating_id", Directors, "Funeral_Directors_Id", Funeral_Interment, "Interment_id") Then Continue For
                Dim vRow As Integer = Funeral_Find.Rows.Add
                Funeral_Find.Rows(vRow).Cells(1).Value = Date_Short_Time(ViewSV("Funeral_Date", I))
                Funeral_Find.Rows(vRow).Cells(2).Value = ViewSV("Surname", I)
                Funeral_Find.Rows(vRow).Cells(3).Value = ViewSV("Given", I)
                For p As Integer = 1 To Directors.Items.Count - 1
                    ' The director's name is looked up like the commitment type above, leaving
                    ' cell 4 empty when no list entry has the row's id.
                    If ComboItemD(Directors, p) = ViewSV("Funeral_Directors_Id", I) Then Funeral_Find.Rows(vRow).Cells(4).Value = Directors.Items(p).ToString : Exit For
                Next
                ' Column 5 holds the id that the open button reads for funerals.
                Funeral_Find.Rows(vRow).Cells(5).Value = ViewSV("Funeral_Record_id", I)
            Next
            Btn_Funeral_Find_Again.Enabled = False
            Find_Tab_SelectedIndexChanged(Find_Tab, EventArgs.Empty) ' Open follows the rows found, as a change of tab sets it
        Catch ex As Exception
            err("Registry Find load Funerals", ex, "", 0)
        End Try
    End Sub

End Class
