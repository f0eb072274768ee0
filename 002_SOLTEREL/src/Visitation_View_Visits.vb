' Shows, edits and saves the completed visitation records of one family group in a grid, and
' mirrors the selected row's pre-visit and post-visit notes in two text boxes. The load handler
' fills the grid from tbl_visitation for the family id passed in pass1. Grid edits, note edits,
' moves and deletions then set the shared change flag and enable the Save button. save_records
' replaces every stored row for that family with the grid's rows, and in cloud mode it also writes
' a comma-separated cloud file of the same rows. Code that changes the grid or the notes must
' raise dont_update_visitation_change or loading_visitation first, so those changes are not
' counted as user edits.
Imports System.ComponentModel
Imports System.IO

Public Class Visitation_View_Visits

    ''' <summary>
    ''' Family group id that keys every query, lock check and save in this form. The load handler
    ''' copies it from pass1.
    ''' </summary>
    Dim Surname_Id As Integer
    ''' <summary>
    ''' Raised while code adds or moves rows, so SelectionChanged does not copy notes from a grid
    ''' that is still being built or shifted.
    ''' </summary>
    Dim loading_visitation As Integer
    ''' <summary>
    ''' Update_record and Final_date work as a pair. CellValidating sets them when a typed date
    ''' passes date_Test, and CellValidated uses them once to write that text back into the date
    ''' cell.
    ''' </summary>
    Dim Update_record As Integer
    Dim Final_date As String
    ''' <summary>
    ''' Set by every edit path. The close handler checks it to decide whether to offer a save, and
    ''' save_records clears it.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' While raised, CellValueChanged and both note TextChanged handlers do not record a change.
    ''' Code raises it around its own fills of the grid and notes.
    ''' </summary>
    Dim dont_update_visitation_change As Integer
    ''' <summary>
    ''' Checked alongside dont_update_visitation_change by the change-tracking handlers, so raising
    ''' it also stops edits from being recorded.
    ''' </summary>
    Dim Updating_Records_Dont_Change_Anything As Integer

    ''' <summary>
    ''' Only ever turns the button on. save_records is the place that turns it off again.
    ''' </summary>
    Public Sub save_button()

        If btn_Save.Enabled <> True Then
            btn_Save.Enabled = True
        End If

    End Sub

    Private Sub Visitation_View_Visits_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        ' ** exit form **

        If change = true_value Then
            ' The prompt appears only when change is set. Answering No loses the edits, because
            ' the form is disposed below.
            If MsgBox("Changes have been made to the visitation records" & Carriage_R_D & "Do you want to save the changes?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = vbYes Then
                save_records()
            End If
        End If

        ' **  finally update cloud with any changes **

        If (Cloud_Active = true_value) AndAlso (CountFiles(Drop_Box_Guest_Edit_File_Folder, "*.*")) > 0 Then
            ' The cloud routine is called only when the guest edit folder holds at least one file.
            ' The family id and save mode 0 are placed in shared state before
            ' Check_Saving_Cloud_File runs.
            Cloud_Family_ID = Surname_Id
            Cloud_File_Save_Mode = 0
            Update_Cloud_File = true_value
            Check_Saving_Cloud_File()
        End If

        ' Disposing the form releases it, so showing the records again needs a new instance.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set runs after
    ''' it, so the designer's controls are created between the two scaling calls.
    ''' </summary>
    Public Sub New()

        ' Set this first time called as it sets the scalable section of that form.

        Call Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' To reposition back to true size on current computer.
        ' Add any initialization after the InitializeComponent() call.

        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Visitation_View_Visits_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            ' **  load visitation **

            If (Cloud_Active = true_value) Then
                ' Empties the guest edit folder on opening, so the file count checked on closing
                ' starts from an empty folder.
                Call RemoveFiles(Drop_Box_Guest_Edit_File_Folder, "*.*")
            End If

            ' Doubles each ampersand so the label shows it literally instead of treating it as a
            ' mnemonic marker. For example, "Smith & Jones" is displayed unchanged.
            PassA = Replace(PassA, "&", "&&")
            Surname_Id = pass1
            ' Stays raised for the whole load, so filling the grid and note boxes is not taken as
            ' an edit.
            dont_update_visitation_change = true_value

            Call Change_To_Arial_10_Font(visitation_list)

            Family_label.Text = "Completed Visitations for " & PassA

            Surname_Id = pass1

            ' Loads every visitation row of this family. The id is an Integer, so it is
            ' concatenated straight into the SQL.
            OpenSV("SELECT * FROM [tbl_visitation] WHERE [Surname_ID]=" & Surname_Id & ";")

            loading_visitation = true_value

            Dim row As Integer
            row = 0

            ' The loop runs from 0 to MaxRowSV inclusive, so MaxRowSV is the last row index. Three
            ' stored rows give MaxRowSV 2 and indexes 0 to 2, while -1 adds no rows.
            For idx = 0 To MaxRowSV

                Dim i1 As Integer = visitation_list.Rows.Add()

                ' Grid columns are 0 date, 1 requested by, 2 visitor, 3 and 4 note flags, 5
                ' pre-visit note and 6 post-visit note.
                visitation_list.Rows(i1).Cells(0).Value = Date_Short_Time(ViewSV("Date1", idx))
                visitation_list.Rows(i1).Cells(1).Value = ViewSV("Requested_by", idx)
                visitation_list.Rows(i1).Cells(2).Value = ViewSV("visitor", idx)
                visitation_list.Rows(i1).Cells(5).Value = ViewSV("Pre_comments", idx)
                visitation_list.Rows(i1).Cells(6).Value = ViewSV("Comments", idx)

                ' Columns 3 and 4 are not stored in the table. They show "Yes" whenever the
                ' matching note column is non-empty and stay blank otherwise.
                If Len(visitation_list.Rows(i1).Cells(5).Value) > 0 Then
                    visitation_list.Rows(i1).Cells(3).Value = "Yes"
                End If

                If Len(visitation_list.Rows(i1).Cells(6).Value) > 0 Then
                    visitation_list.Rows(i1).Cells(4).Value = "Yes"
                End If

                ' row is a first-row flag, so after loading the note boxes show the notes of the
                ' first record.
                If row = 0 Then
                    row = true_value
                    Post_Visit_Note.Text = visitation_list.Rows(i1).Cells(6).Value
                    Pre_Visit_Note.Text = visitation_list.Rows(i1).Cells(5).Value
                End If

            Next

            loading_visitation = false_value

            ' With no rows loaded, the notes and the grid stay disabled until the New button adds
            ' a row.
            If visitation_list.Rows.Count > 0 Then
                visitation_label.Enabled = True
                Pre_Visit_Note.Enabled = True
                Post_Visit_Note.Enabled = True
                Label72.Enabled = True
                Label53.Enabled = True
                visitation_list.Enabled = True
            Else
                visitation_label.Enabled = False
                Pre_Visit_Note.Enabled = False
                Post_Visit_Note.Enabled = False
                Label72.Enabled = False
                Label53.Enabled = False
                visitation_list.Enabled = False
            End If

            visit_label.Text = "Visitation Records = " & CStr(visitation_list.Rows.Count)

            ' pass1 is cleared once it has been read. save_records later sets it to true_value.
            pass1 = 0
            ' Clears any change that may have been recorded during the fill, so closing straight
            ' away gives no save prompt.
            change = 0

            Btn_Close.Focus()

            dont_update_visitation_change = false_value

        Catch ex As Exception

            Dim EM As String = ""

            ' Errors are passed to err with a label naming this event and an empty extra message.
            err("visitation view visits load event", ex, EM, 0)

        End Try

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Adds a blank row and opens its date cell for editing, so the user can type a date at once.
    ''' The row is saved only after something is entered in it.
    ''' </summary>
    Private Sub btn_visitation_new_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_visitation_new.Click

        Try

            Dim index As Integer = visitation_list.Rows.Add

            visitation_list.CurrentCell = visitation_list(0, index)
            visitation_list.BeginEdit(True)
            visitation_list.Enabled = True
            visitation_label.Enabled = True
            Pre_Visit_Note.Enabled = True
            Post_Visit_Note.Enabled = True
            Label72.Enabled = True
            Label53.Enabled = True

            ' The boxes are cleared under the suppression flag, so blanking them for the new row
            ' does not mark a change.
            dont_update_visitation_change = true_value

            Post_Visit_Note.Text = ""
            Pre_Visit_Note.Text = ""

            dont_update_visitation_change = false_value

            visit_label.Text = "Visitation Records = " & CStr(visitation_list.Rows.Count)

        Catch ex As Exception

            Dim EM As String = ""

            err("visitation view visits new button", ex, EM, 0)

        End Try

    End Sub

    Private Sub btn_visitation_up_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_visitation_up.Click

        ' ** MOVE UP **

        Try

            ' Raised so SelectionChanged does not reload the notes while the row is moving between
            ' positions.
            loading_visitation = true_value

            Dim i1 As Integer = GridMoveRowUp(visitation_list)

            ' A change is recorded only when GridMoveRowUp returns true_value. A move that does
            ' not happen, such as on the top row, leaves the change flag alone.
            If i1 = true_value Then
                change = true_value
                save_button()
            End If

            loading_visitation = false_value

        Catch ex As Exception

            Dim EM As String = ""

            err("visitation view visits move up", ex, EM, 0)

        End Try

    End Sub

    Private Sub btn_visitation_down_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_visitation_down.Click

        ' ** MOVE DOWN **

        Try

            ' Same flow as moving up, using GridMoveRowDown.
            loading_visitation = true_value

            Dim i1 As Integer = GridMoveRowDown(visitation_list)

            If i1 = true_value Then
                change = true_value
                save_button()
            End If

            loading_visitation = false_value

        Catch ex As Exception

            Dim EM As String = ""

            err("visitation view visits up button", ex, EM, 0)

        End Try

    End Sub

    Private Sub btn_visitation_delete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_visitation_delete.Click

        ' ** DELETE **

        Try

            ' A current cell alone is not enough. The whole current row must be selected before it
            ' can be deleted.
            If (visitation_list.Rows(visitation_list.CurrentRow.Index).Selected = false_value) Then
                MsgBox("Please select a row for deleting first", MsgBoxStyle.Information, Pc)
                Exit Sub
            Else
                If MsgBox("Do you wish to remove the current selected record?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
                    ' Removing a row changes the grid only. The table keeps the row until
                    ' save_records rewrites the family's rows.
                    visitation_list.Rows.RemoveAt(visitation_list.CurrentRow.Index)
                    change = true_value
                    save_button()
                    visit_label.Text = "Visitation Records = " & CStr(visitation_list.Rows.Count)
                End If
            End If

            ' ** if no rows left set cursor back to main screen **

            Turn_visitation_off()

        Catch ex As Exception

            Dim EM As String = ""

            err("visitation view visits delete button", ex, EM, 0)

        End Try

    End Sub

    ''' <summary>
    ''' Acts only when the grid is empty. In that case it disables the row buttons and notes until
    ''' CellEnter turns them back on.
    ''' </summary>
    Public Sub Turn_visitation_off()

        If visitation_list.Rows.Count = 0 Then
            visitation_label.Enabled = False
            btn_visitation_up.Enabled = False
            btn_visitation_down.Enabled = False
            btn_visitation_delete.Enabled = False
            Pre_Visit_Note.Enabled = False
            Post_Visit_Note.Enabled = False
            Label72.Enabled = False
            Label53.Enabled = False
        End If

    End Sub

    Private Sub visitation_list_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles visitation_list.CellContentClick

    End Sub

    ''' <summary>
    ''' Entering any cell of a non-empty grid re-enables the row buttons and note boxes that
    ''' Turn_visitation_off disabled.
    ''' </summary>
    Private Sub visitation_list_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles visitation_list.CellEnter

        If visitation_list.Rows.Count > 0 Then

            btn_visitation_up.Enabled = True
            btn_visitation_down.Enabled = True
            btn_visitation_delete.Enabled = True
            visitation_label.Enabled = True
            Pre_Visit_Note.Enabled = True
            Post_Visit_Note.Enabled = True
            Label72.Enabled = True
            Label53.Enabled = True
        Else

            btn_visitation_up.Enabled = False
            btn_visitation_down.Enabled = False
            btn_visitation_delete.Enabled = False
            visitation_label.Enabled = False
            Pre_Visit_Note.Enabled = False
            Post_Visit_Note.Enabled = False
            Label72.Enabled = False
            Label53.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the accepted date text into column 0 of the validated row, then clears the flag so
    ''' each accepted date is applied once.
    ''' </summary>
    Private Sub visitation_list_CellValidated(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles visitation_list.CellValidated

        If Update_record = true_value Then
            visitation_list.Rows(e.RowIndex).Cells(0).Value = Final_date
            Update_record = false_value
        End If

    End Sub

    ''' <summary>
    ''' Only the date column is checked, and only while it is being edited. If date_Test rejects the
    ''' text, e.Cancel keeps the editor open in that cell until a valid date is entered.
    ''' </summary>
    Private Sub visitation_list_CellValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs) Handles visitation_list.CellValidating

        If visitation_list.CurrentCell.IsInEditMode AndAlso e.ColumnIndex = 0 Then

            Dim TextD = visitation_list.EditingControl.Text

            If date_Test(TextD, 0) = false_value Then
                e.Cancel = True
            Else
                Update_record = true_value
                Final_date = TextD
            End If

        End If

    End Sub

    ''' <summary>
    ''' Any cell value change made outside a code-driven fill marks the records as changed.
    ''' </summary>
    Private Sub visitation_list_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles visitation_list.CellValueChanged

        ' ** ONLY SAVE IF CHANGES ARE MADE **

        If dont_update_visitation_change <> true_value AndAlso (Updating_Records_Dont_Change_Anything <> true_value) Then
            change = true_value
            save_button()
        End If

    End Sub

    ''' <summary>
    ''' The grid reuses its editing TextBox for each cell. The KeyPress handler is therefore removed
    ''' every time and added back only for column 0, which stops duplicate handlers and keeps the
    ''' date filter out of other columns.
    ''' </summary>
    Private Sub visitation_list_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles visitation_list.EditingControlShowing

        Dim tcol As Integer
        Dim tb As TextBox

        tb = CType(e.Control, TextBox)
        RemoveHandler tb.KeyPress, AddressOf Visitation_date_Filter_KeyPress
        tcol = visitation_list.CurrentCell.ColumnIndex

        If (tcol = 0) And (Not e.Control Is Nothing) Then
            AddHandler tb.KeyPress, AddressOf Visitation_date_Filter_KeyPress
        End If

    End Sub

    ''' <summary>
    ''' Serves both the grid's date editor and the Visitation_date_Filter box. Date_Only may set
    ''' e.Handled to drop a key, and every key press in the date column marks the records as
    ''' changed.
    ''' </summary>
    Private Sub Visitation_date_Filter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Visitation_date_Filter.KeyPress

        ' segregates dates keypresses at the filter level

        If visitation_list.CurrentCell.ColumnIndex > 0 Then Exit Sub

        Call Date_Only(0, e)

        change = true_value
        save_button()

        If e.Handled = True Then Exit Sub

    End Sub

    Private Sub Visitation_date_Filter_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Visitation_date_Filter.TextChanged

    End Sub

    ''' <summary>
    ''' Keeps focus in the filter box until its text passes date_Test.
    ''' </summary>
    Private Sub Visitation_date_Filter_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Visitation_date_Filter.Validating

        With Visitation_date_Filter

            If date_Test(.Text, 0) = false_value Then
                e.Cancel = True
            End If

        End With

    End Sub

    ''' <summary>
    ''' Copies the current row's notes into the two boxes. This is skipped during loads and moves
    ''' and when no whole row is selected.
    ''' </summary>
    Private Sub visitation_list_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles visitation_list.SelectionChanged

        ' ** UPDATE NOTES **

        If loading_visitation = true_value OrElse visitation_list.SelectedRows.Count <= 0 Then Exit Sub

        ' Raised so that filling the boxes does not record a change or rewrite the current row's
        ' flags.
        dont_update_visitation_change = true_value

        Post_Visit_Note.Text = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(6).Value
        Pre_Visit_Note.Text = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value

        dont_update_visitation_change = false_value

    End Sub

    ''' <summary>
    ''' Updates the column 3 flag of the current row as the user types. Text of only spaces counts
    ''' as empty because of Trim. The note text is copied into column 5 only when the box is
    ''' validated.
    ''' </summary>
    Private Sub Pre_Visit_Note_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Pre_Visit_Note.TextChanged

        If dont_update_visitation_change <> true_value AndAlso (Updating_Records_Dont_Change_Anything <> true_value) Then

            If visitation_list.Rows.Count > 0 Then

                If Len(Trim(Pre_Visit_Note.Text)) > 0 Then
                    visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(3).Value = "Yes"
                Else
                    visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(3).Value = ""
                End If

                change = true_value
                save_button()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Same as the pre-visit note, but sets the column 4 flag. The text reaches column 6 when the
    ''' box is validated.
    ''' </summary>
    Private Sub Post_Visit_Note_TextChanged(sender As Object, e As EventArgs) Handles Post_Visit_Note.TextChanged

        If dont_update_visitation_change <> true_value AndAlso (Updating_Records_Dont_Change_Anything <> true_value) Then
            If visitation_list.Rows.Count > 0 Then

                If Len(Trim(Post_Visit_Note.Text)) > 0 Then
                    visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(4).Value = "Yes"
                Else
                    visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(4).Value = ""
                End If

                change = true_value
                save_button()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the trimmed post-visit text in column 6 of the current row when focus leaves the box.
    ''' This needs a current cell.
    ''' </summary>
    Private Sub Post_Visit_Note_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Post_Visit_Note.Validating

        If visitation_list.Rows.Count > 0 AndAlso visitation_list.CurrentCell.RowIndex > -1 Then
            visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(6).Value = Trim(Post_Visit_Note.Text)
        End If

    End Sub

    ''' <summary>
    ''' Stores the trimmed pre-visit text in column 5 of the current row in the same way.
    ''' </summary>
    Private Sub Pre_Visit_Note_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Pre_Visit_Note.Validating

        If visitation_list.Rows.Count > 0 AndAlso visitation_list.CurrentCell.RowIndex > -1 Then
            visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value = Trim(Pre_Visit_Note.Text)
        End If

    End Sub

    Private Sub btn_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Save.Click

        ' ** save **

        save_records()

    End Sub

    ''' <summary>
    ''' Saving stops if either check returns true_value. Otherwise the family's rows are replaced
    ''' from the grid, the cloud file is written when cloud mode is active, and the form is reset to
    ''' unchanged.
    ''' </summary>
    Public Sub save_records()

        Try

            If confirm_file_not_locked_visitation(Surname_Id) = true_value Then Exit Sub
            If confirm_file_has_not_been_deleted(Surname_Id) = true_value Then Exit Sub

            ' All of the family's existing rows are deleted before the grid is written back. The
            ' save is a full replacement, so the grid order becomes the stored order and deleted
            ' grid rows disappear.
            OpenSE("SELECT * FROM [tbl_visitation] WHERE [Surname_ID]=" & Surname_Id & ";")
            DeleteAllRowsSE()

            For index = 0 To visitation_list.Rows.Count - 1

                ' A row is skipped only when columns 0, 1, 2, 5 and 6 are all empty. A blank row
                ' added by New and never filled is therefore dropped.
                If Len(visitation_list.Rows(index).Cells(0).Value) > 0 Or Len(visitation_list.Rows(index).Cells(1).Value) > 0 Or Len(visitation_list.Rows(index).Cells(2).Value) > 0 Or Len(visitation_list.Rows(index).Cells(5).Value) > 0 Or Len(visitation_list.Rows(index).Cells(6).Value) > 0 Then

                    AddRowSE()
                    RowDataSE("surname_id", Surname_Id)
                    RowDataSE("Date1", visitation_list.Rows(index).Cells(0).Value)
                    RowDataSE("Requested_by", visitation_list.Rows(index).Cells(1).Value)
                    RowDataSE("visitor", visitation_list.Rows(index).Cells(2).Value)
                    RowDataSE("pre_comments", visitation_list.Rows(index).Cells(5).Value)
                    RowDataSE("Comments", visitation_list.Rows(index).Cells(6).Value)
                    UpdateRowSE()

                End If

            Next

            ' SaveSE commits the deletions and the added rows together.
            SaveSE()

            ' **  finally update cloud with any changes **

            Cloud_Stamp = Family_Groups_TimeStamp(Surname_Id, 8)

            If Cloud_Active = true_value Then

                Cloud_Family_ID = Surname_Id

                Try

                    ' Cloud_Area is set before Cloud_File_Family is called, and the same value is
                    ' written in the file's header line.
                    Cloud_Area = "08"

                    Dim CFile As String = Cloud_File_Family()

                    Dim filePath As String = CFile

                    ' A StreamWriter opened on a path creates the file or overwrites it, so each
                    ' save replaces the family's previous cloud file.
                    Dim writer As StreamWriter = New StreamWriter(filePath)

                    Try

                        ' The header line holds the cloud timestamp, area, family id and the
                        ' family stamp read above. A data line follows for each saved row.
                        writer.WriteLine(Cloud_Time_Stamp() & "," & Cloud_Area & "," & Surname_Id & "," & Cloud_Stamp)

                        For index = 0 To visitation_list.Rows.Count - 1

                            ' Uses the same empty-row rule as the table save, so the cloud file
                            ' and the table hold the same rows.
                            If Len(visitation_list.Rows(index).Cells(0).Value) > 0 Or Len(visitation_list.Rows(index).Cells(1).Value) > 0 Or Len(visitation_list.Rows(index).Cells(2).Value) > 0 Or Len(visitation_list.Rows(index).Cells(5).Value) > 0 Or Len(visitation_list.Rows(index).Cells(6).Value) > 0 Then

                                Dim Temp1 As String
                                Dim Temp1A As String

                                ' Commas are replaced with the token "$@#", so each line keeps
                                ' exactly five comma-separated fields. For example, "Smith, J" is
                                ' written as "Smith$@# J". The date in column 0 is written
                                ' unchanged.
                                Temp1 = visitation_list.Rows(index).Cells(1).Value

                                If Len(Temp1) > 0 Then
                                    Temp1A = Temp1.Replace(",", "$@#")
                                Else
                                    Temp1A = ""
                                End If

                                Dim Temp2 As String
                                Dim Temp2A As String

                                Temp2 = visitation_list.Rows(index).Cells(2).Value

                                If Len(Temp2) > 0 Then
                                    Temp2A = Temp2.Replace(",", "$@#")
                                Else
                                    Temp2A = ""
                                End If

                                Dim Temp5 As String
                                Dim Temp5A As String

                                Temp5 = visitation_list.Rows(index).Cells(5).Value

                                If Len(Temp5) > 0 Then
                                    ' Notes may contain line breaks, so each CRLF is also replaced
                                    ' with "!%#" to keep one record on one line.
                                    Temp5A = Temp5.Replace(",", "$@#").Replace(vbCrLf, "!%#")
                                Else
                                    Temp5A = ""
                                End If

                                Dim Temp6 As String
                                Dim Temp6A As String

                                Temp6 = visitation_list.Rows(index).Cells(6).Value

                                If Len(Temp6) > 0 Then
                                    Temp6A = Temp6.Replace(",", "$@#").Replace(vbCrLf, "!%#")
                                Else
                                    Temp6A = ""
                                End If

                                writer.WriteLine(visitation_list.Rows(index).Cells(0).Value & "," & Temp1A & "," & Temp2A & "," & Temp5A & "," & Temp6A)

                            End If

                        Next

                    Catch exWrite As Exception

                        ' A failure while writing lines is reported, and the writer is still
                        ' closed below.
                        Call Cloud_Error_Message()

                    End Try

                    writer.Close()
                    writer.Dispose()

                Catch exCloud As Exception

                    ' Reports failures in building the path or opening the writer. In that case
                    ' the rest of the save still completes.
                    Call Cloud_Error_Message()

                End Try

            End If

            ' **  reset form for change & saving **

            btn_Save.Enabled = False
            ' The form returns to its unchanged state, and pass1 is set to true_value.
            change = false_value
            pass1 = true_value

        Catch ex As Exception

            Dim EM As String = ""

            err("visitation view visits save records sub", ex, EM, 0)

        End Try

    End Sub

    Private Sub btn_Notes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Notes.Click

        Dim EM As String
        Dim Msg As String

        Try

            ' Notes are blocked when cloud mode is on but the cloud notebook is not enabled.
            If Cloud_Active = true_value AndAlso (Cloud_Nbook_Active = false_value) Then
                MsgBox("Unable to Add/Edit Notes." & Carriage_R_D & "This is because the Cloud Host program operating at the church office does not have notes enabled within its setup area." & Carriage_R_D & "To enable notes over the Cloud network request the church office to enable this option in the Cloud Host program.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            ' The same lock and deletion checks as saving apply before the family file is locked
            ' below.
            If confirm_file_not_locked_visitation(Surname_Id) = true_value Then Exit Sub
            If confirm_file_has_not_been_deleted(Surname_Id) = true_value Then Exit Sub

            ' With security mode on, entry is refused only when none of levels 24, 26 and 29 is
            ' granted.
            If security_mode = true_value AndAlso ((security_level(24) = false_value) And (security_level(26) = false_value) And (security_level(29) = false_value)) Then
                Msg = "Unable to enter this area as your security level does not allow access." & vbCr & vbCr
                EM = "Security access has been set-up by your computer administrator to only allow you limited access within Pastoral Care."
                MsgBox(Msg & EM, MsgBoxStyle.Information, Pc)
                Exit Sub
            End If

            Dim ID As Integer
            Dim Name As String
            Dim Path As String
            Dim Text1 As String

            ' **  This family group **

            ID = Surname_Id
            ' The editor's list gets one general entry and one visitation entry, then one entry
            ' per person. Their files are Nbpath plus "G" and the id, "V" and the id, or the
            ' person id, each ending in ".fll". " (Notes)" is added to an entry's text when its
            ' file already exists.
            Name = "General"
            Path = Nbpath & "G" & Surname_Id & ".fll"

            If System.IO.File.Exists(Path) = True Then
                Text1 = Name & " (Notes)"
            Else
                Text1 = Name
            End If

            ListBuild8(Editor_Family_Notes.People, Text1, ID, Name, Path)

            ' **  This visitation group **

            ID = Surname_Id
            Name = "Visitation"
            Path = Nbpath & "V" & Surname_Id & ".fll"

            If System.IO.File.Exists(Path) = True Then
                Text1 = Name & " (Notes)"
            Else
                Text1 = Name
            End If

            ListBuild8(Editor_Family_Notes.People, Text1, ID, Name, Path)

            OpenSV("SELECT * FROM [qry_search_Names] WHERE [Surname_ID]=" & Surname_Id & ";")

            If MaxRowSV > -1 Then
                ' PassB takes the surname from the first row of the query, if the query returned
                ' any rows.
                PassB = ViewSV("surname", 0)
            End If

            For idx = 0 To MaxRowSV

                ID = ViewSV("person_id", idx)
                Name = ViewSV("name", idx)
                Path = Nbpath & ID & ".fll"

                If System.IO.File.Exists(Path) = True Then
                    Text1 = Name & " (Notes)"
                Else
                    Text1 = Name
                End If

                ListBuild8(Editor_Family_Notes.People, Text1, ID, Name, Path)

            Next

            ' The family file stays locked while the modal editor is open and is unlocked after
            ' the editor closes.
            Call Lock_Family_File(Surname_Id)

            Editor_Family_Notes.ShowDialog()

            Call Unlock_Family_File(Surname_Id)

        Catch ex As Exception

            EM = ""

            err("visitation view visits notes button", ex, EM, 0)

        End Try

    End Sub

End Class
