''' <summary>
''' Shows visitation records for PassE in a grid and lets the user tick rows to carry forward.
''' Loading fills one row per ViewSV index with date, requester, visitor and both notes, marking
''' columns 4 and 5 "Yes" when the pre or post note is non-empty, and shows the first row's notes.
''' The loading_visitation flag keeps the selection handler quiet while rows are added. Btn_Close
''' copies the ticked rows into Datagridview_Global before closing, while Button2 only sets pass1
''' and closes.
''' </summary>
Public Class Visitation_Email_setup
    Private Sub Visitation_Email_setup_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Public Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Assigned True, this Integer holds -1, and the later comparison with True also converts True
    ''' to -1, so the check still matches.
    ''' </summary>
    Dim loading_visitation As Integer
    Private Sub Visitation_Email_setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Label_who.Text = "Visitation records for '" & PassE & "'"
            loading_visitation = True
            Common_Scaling.Change_To_Arial_10_Font(visitation_list)

            Dim ct As Integer
            ct = 0

            ' The bound is inclusive, so MaxRowSV of 2 adds three rows, and -1 adds none.
            For po = 0 To MaxRowSV

                Dim intNewRow As Integer
                intNewRow = visitation_list.Rows.Add()

                visitation_list.Rows(intNewRow).Cells(1).Value = Common_Dates.Date_Short_Time(CStr(ViewSV("Date1", po)))
                visitation_list.Rows(intNewRow).Cells(2).Value = ViewSV("Requested_by", po)
                visitation_list.Rows(intNewRow).Cells(3).Value = ViewSV("visitor", po)
                visitation_list.Rows(intNewRow).Cells(6).Value = ViewSV("Pre_comments", po)
                visitation_list.Rows(intNewRow).Cells(7).Value = ViewSV("Comments", po)

                ' Len of an empty or missing note is 0, leaving the flag cell blank.
                If Len(visitation_list.Rows(intNewRow).Cells(6).Value) > 0 Then
                    visitation_list.Rows(intNewRow).Cells(4).Value = "Yes"
                End If

                If Len(visitation_list.Rows(intNewRow).Cells(7).Value) > 0 Then
                    visitation_list.Rows(intNewRow).Cells(5).Value = "Yes"
                End If

                ' After the first row, ct becomes -1, so only row 0's notes reach the note boxes.
                If ct = 0 Then

                    ct = True
                    Post_Visit_Note.Text = CStr(visitation_list.Rows(intNewRow).Cells(7).Value)
                    Pre_Visit_Note.Text = CStr(visitation_list.Rows(intNewRow).Cells(6).Value)

                End If

            Next

            loading_visitation = 0
        Catch ex As Exception
            Dim data As String
            data = ""
            err("visitation email load event", ex, data, 0)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        pass1 = True 'backwards cause we arent printing now we are emailing...
        Me.Close()

    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Try

            ' Rebuilds the shared grid with exactly eight columns so each copied row lines up with
            ' cells 0 to 7 here.
            Datagridview_Global.Rows.Clear()
            Datagridview_Global.Columns.Clear()

            For I = 0 To 7
                Datagridview_Global.Columns.Add(New DataGridViewTextBoxColumn)
            Next I

            For bb = 0 To Me.visitation_list.Rows.Count - 1

                ' Only rows whose first cell is True are copied, in grid order.
                If Me.visitation_list.Rows(bb).Cells(0).Value = True Then

                    Datagridview_Global.Rows.Add(New Object() {Me.visitation_list.Rows(bb).Cells(0).Value, Me.visitation_list.Rows(bb).Cells(1).Value, Me.visitation_list.Rows(bb).Cells(2).Value, Me.visitation_list.Rows(bb).Cells(3).Value, Me.visitation_list.Rows(bb).Cells(4).Value, Me.visitation_list.Rows(bb).Cells(5).Value, Me.visitation_list.Rows(bb).Cells(6).Value, Me.visitation_list.Rows(bb).Cells(7).Value})

                End If
            Next

10:
            Me.Close()


        Catch ex As Exception

            Dim data As String

            data = ""
            err("visitation email continue button event", ex, data, 0)

        End Try
    End Sub

    Private Sub visitation_list_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles visitation_list.CellContentClick
    End Sub

    Private Sub visitation_list_SelectionChanged(sender As Object, e As EventArgs) Handles visitation_list.SelectionChanged
        If loading_visitation = True Then

        Else

            If Me.visitation_list.SelectedRows.Count > 0 Then

                ' Reads the row of the current cell, not of SelectedRows, so the notes follow the
                ' cursor.
                Post_Visit_Note.Text = CStr(visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(7).Value)
                Pre_Visit_Note.Text = CStr(visitation_list.Rows(visitation_list.CurrentCell.RowIndex).Cells(6).Value)

            End If

        End If
    End Sub


End Class
