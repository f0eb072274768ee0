''' <summary>
''' Lists the visitation requests for one surname record in a grid, shows the selected request's
''' full pre-visit note beside it, and lets the user edit or delete a request. The surname id
''' arrives through the shared pass1 value on load and is kept in current_record. load_Records fills
''' the grid with a note column at index 5 and a key column at index 6, which the selection, edit
''' and delete handlers read back. The loading flag is -1 while rows are rebuilt or removed, so
''' SelectionChanged does not read rows mid-change.
''' </summary>
Public Class Pastoral_Visitation_Current
    ''' <summary>
    ''' Holds -1 while the grid is being rebuilt or a row removed, which stops SelectionChanged
    ''' updating the note; 0 lets it run.
    ''' </summary>
    Dim loading As Integer
    Dim current_record As Integer
    Private Sub Pastoral_Visitation_Current_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hands back the number of requests still listed through the shared pass1 before the form
        ' is disposed.
        pass1 = visitation_list.Rows.Count
        Me.Dispose()
    End Sub

    Public Sub New()
        'this code lets the program know the screen resolution of this device
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        'this code set the original object size in the control's "tag"
        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Pastoral_Visitation_Current_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'select the record 
            current_record = pass1


            'すべてのフォントを強制的に指定サイズ、フォントに統一する。
            'include the current form object
            'change font to arial 10
            Call Change_To_Arial_10_Font(visitation_list)

            ' Appends the shared PassA text to the caption.
            Me.Text = Me.Text & " " & PassA
            Call load_Records()
        Catch ex As Exception
            Call err("visit current load", ex, "", 0)
        End Try
    End Sub

    Public Sub load_Records()
        'stop any highlight change actions

        loading = -1
        '
        visitation_list.Rows.Clear()


        'open the database lookup the family record the barcode id
        Call OpenSV("SELECT * FROM qry_Visitation_Request_load WHERE surname_id=" & current_record & ";")

        Dim Visitation_Name As String = ""

        ' The upper bound is inclusive, so MaxRowSV is used as the last row index, not a count.
        For mycount As Integer = 0 To MaxRowSV
            Dim pass_key As Integer = ViewSV("dummy_key", mycount)

            Dim pre_notes_c As String = ViewSV("pre_notes", mycount)
            Dim pre_notes As String
            ' The grid shows only Yes or a blank for the note, while the full text goes into
            ' column 5 for display below the grid.
            If Len(pre_notes_c) > 0 Then
                pre_notes = "Yes"
            Else
                pre_notes = ""
            End If
            Dim email_sent As String
            ' An Email value of 1 shows Yes; any other value shows No.
            If ViewSV("Email", mycount) = 1 Then
                email_sent = "Yes"
            Else
                email_sent = "No"
            End If

            'combine persons name and surname
            Visitation_Name = ViewSV("name", mycount) & " " & ViewSV("surname", mycount)

            ' Column order matters: date, requester, name, note flag, email flag, full note at
            ' index 5, dummy_key at index 6.
            visitation_list.Rows.Add(Date_Short_Time(ViewSV("request_date", mycount)), ViewSV("requested_by", mycount), Visitation_Name, pre_notes, email_sent, pre_notes_c, pass_key)
        Next

        loading = 0

    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub visitation_list_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles visitation_list.CellContentClick

    End Sub

    Private Sub visitation_list_DoubleClick(sender As Object, e As EventArgs) Handles visitation_list.DoubleClick
        ' Double-clicking a row acts like the edit button.
        Button1.PerformClick()
    End Sub

    Private Sub visitation_list_SelectionChanged(sender As Object, e As EventArgs) Handles visitation_list.SelectionChanged
        If loading <> -1 Then
            'show the full pre note of the current record from the hidden column
            Pre_Visit_Note.Text = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' Without this guard, CurrentCell would be Nothing on an empty grid when the row index
            ' is read below.
            If visitation_list.Rows.Count = 0 Then
                MsgBox("Currently no request exists for editing", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            pass2 = current_record 'current record
            ' pass1 is reused here to send the request key to the edit form, replacing the surname
            ' id it held on load.
            pass1 = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(6).Value 'dummykey
            Pastoral_Visitation_Edit.ShowDialog()
            ' The edit form sets pass3 to -1 to report a change; it is reset to 0 before reloading
            ' so a later edit starts clean.
            If pass3 = -1 Then
                'refresh the data
                pass3 = 0
                Call load_Records()
            End If
        Catch ex As Exception
            Call err("visit current resave note", ex, "", 0)
        End Try
    End Sub

    Private Sub Pre_Visit_Note_TextChanged(sender As Object, e As EventArgs) Handles Pre_Visit_Note.TextChanged

    End Sub

    Private Sub Pastoral_Visitation_Current_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If visitation_list.Rows.Count > 0 Then
            ' Fills the note for the first selected row, because the SelectionChanged calls made
            ' during load_Records were suppressed by the loading flag.
            If visitation_list.CurrentCell.RowIndex > -1 Then Pre_Visit_Note.Text = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value
        End If
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Try
            Dim dummy_key, cloud_id As Integer

            If visitation_list.SelectedRows.Count = 0 Then
                MsgBox("Please choose which visitation record that you wish to remove first", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            'ask to confirm before deleting
            If MsgBox("Please confirm that you wish to delete this Visitation Request" & Carriage_R_D & "(By deleting this record no records will be kept of this request, if the visitation has been completed then choose the 'Visit Complete' option to save this visitation in the families file)", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc) = MsgBoxResult.No Then Exit Sub
            ' The request's key is read from column 6 of the current row.
            dummy_key = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(6).Value

            OpenSE("SELECT * FROM tbl_Visitation_Request WHERE dummy_key=" & dummy_key & ";")
            ' Cloud_id is read before the rows are deleted, because it is needed afterwards for
            ' the cloud delete record.
            cloud_id = ViewSE("Cloud_id", 0)

            ' Deletes the matched rows and then saves, so the deletion is written back.
            DeleteAllRowsSE()
            SaveSE()

            'create a cloud visit delete date
            If Cloud_Active = True Then
                Call Create_Cloud_Visitation_Delete_Date(cloud_id, PassA)
            End If

            ' Sets the shared visitation_refresh flag after a deletion.
            visitation_refresh = True

            'remove the row and selection from the visitation requests list

            loading = True
            ' loading was set to True just above, which as an Integer is -1, so the selection
            ' change caused by removing this row does not update the note.
            Dim row2 As DataGridViewRow = visitation_list.CurrentRow
            visitation_list.Rows.Remove(row2)
            loading = 0

            Pre_Visit_Note.Text = ""
            ' With no rows left, the grid and its actions are disabled, because they all rely on a
            ' current row.
            If visitation_list.Rows.Count = 0 Then
                'disable all controls 
                Btn_Delete.Enabled = 0
                Pre_Visit_Note.Enabled = 0
                Button1.Enabled = 0
                visitation_list.Enabled = 0
            Else
                If visitation_list.SelectedRows.Count > 0 Then
                    Pre_Visit_Note.Text = visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(5).Value
                End If
            End If

            ' The edit button stays enabled only while at least one request is listed.
            Button1.Enabled = visitation_list.Rows.Count > 0

            MsgBox("The Visitation Request has been removed", MsgBoxStyle.Information, Pc)


        Catch ex As Exception
            Call err("visit current delete request", ex, "", 0)
        End Try
    End Sub


End Class
