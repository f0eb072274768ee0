''' <summary>
''' Builds Master_Table2 from the rows already in Master_Table and then closes itself. The Shown
''' handler walks Master_Table in order. It passes each row to Save_info, or, with pass3 set, each
''' run of consecutive rows that share an id. Save_info joins the names, counts the rows LRow2 and
''' LRow3 return for the id and reads a target through LRow and Srow. It then applies the pass1 and
''' pass2 filters and appends the row. OpenSV, OpenSV2 and OpenSV3 are called before the loop, so
''' they run ahead of every Save_info call.
''' </summary>
Public Class Visitation_Load_data
    Private Sub Visitation_Load_data_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Visitation_Load_data_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' err receives this value if anything throws, showing how far the loop got: 10 inside the
        ' grouping step, 60 after a row is finished.
        Dim progress As Integer
        Try

            ' Save_info fills these columns by position with the display name, the target, the
            ' LRow2 count, the LRow3 count and the id.
            Master_Table2.Columns.Add("Requests", GetType(System.String))
            Master_Table2.Columns.Add("Target", GetType(System.String))
            Master_Table2.Columns.Add("visits", GetType(System.String))
            Master_Table2.Columns.Add("Name", GetType(System.String))
            Master_Table2.Columns.Add("surname_id", GetType(System.Int32))
            Dim count As Integer
            Dim total As Integer
            Dim combine As Integer
            Dim c_surname As String
            Dim c_nm1 As String
            Dim c_nm2 As String
            Dim c_tg As Integer
            count = 0
            total = 0
            combine = 0
            c_surname = ""
            c_nm1 = ""
            c_nm2 = ""

            ' The bar ends full on the last row because Value is set to i. Math.Max keeps the
            ' maximum at 0 when the table is empty.
            ProgressBar.Maximum = Math.Max(0, Master_Table.Rows.Count - 1)
            OpenSV("tbl_Visitation_target")
            OpenSV2("tbl_Visitation_request")
            OpenSV3("SELECT * FROM tbl_visitation WHERE " & PassA & ";")
            For i As Integer = 0 To Master_Table.Rows.Count - 1

                ProgressBar.Value = i
                ' Column 2 holds the surname id that rows are grouped and looked up by.
                count = Master_Table.Rows(i)(2)

                ' Without pass3 each row is saved alone under its own name, and c_nm2 stays empty.
                If pass3 = False Then
                    c_surname = Master_Table.Rows(i)(0)
                    c_tg = count
                    c_nm1 = Master_Table.Rows(i)(1)
                    Save_info(c_nm1, c_nm2, c_surname, c_tg)
                Else

                    ' find total number in each group with same sur_id and combine count
                    If combine = 0 Then
                        total = count
                        combine = True

                    End If

                    ' The body runs at most once. When the id differs from the previous row's, the
                    ' finished group is saved and the name slots are cleared, and total = count
                    ' then exits on the next pass. For ids 7, 7, 9, the group for 7 is saved when
                    ' the 9 is reached.
                    Do
                        progress = 10
                        If count = total Then Exit Do
                        total = count
                        Save_info(c_nm1, c_nm2, c_surname, c_tg)
                        c_nm1 = ""
                        c_nm2 = ""
                    Loop

                    ' Column 4 picks the name slot, 1 or 2. Any other value adds no name, so a
                    ' group made only of such rows is dropped by Save_info.
                    Select Case CInt(Master_Table.Rows(i)(4))

                        Case 1
                            c_nm1 = Master_Table.Rows(i)(1)

                        Case 2
                            c_nm2 = Master_Table.Rows(i)(1)

                    End Select

                    c_surname = Master_Table.Rows(i)(0)
                    c_tg = count

                End If
                progress = 60
            Next

            ' No id change follows the last group, so it is saved here.
            If pass3 = True Then
                Save_info(c_nm1, c_nm2, c_surname, c_tg)
            End If

            Me.Close()
        Catch ex As Exception
            err("visitation load data window", ex, CStr(progress))
        End Try
    End Sub

    ''' <summary>
    ''' A request with neither name adds nothing. Two names give "surname nm1 &amp; nm2" and one
    ''' gives "surname nm1" or "surname nm2".
    ''' </summary>
    Sub Save_info(nm1 As String, nm2 As String, surname As String, sur_id As Integer)
        Dim c_nm As String
        Dim count As Integer
        Dim Target As String
        Dim name As Object
        Dim tg As Integer
        Dim visit As String
        Dim visit_count As Integer
        Dim visit_total As String

        If Len(nm1) > 0 Or Len(nm2) > 0 Then

            If Len(nm1) > 0 And Len(nm2) > 0 Then
                c_nm = surname & " " & nm1 & " & " & nm2
            Else
                If Len(nm1) > 0 Then
                    c_nm = surname & " " & nm1
                Else
                    c_nm = surname & " " & nm2
                End If
            End If

            ' Does this request already have a visit recorded for this year if so do not add has option to only display missing requests
            count = 0
            For Each row In LRow2("surname_id=" & sur_id)
                count += 1
            Next
            ' pass1 = 2 keeps only requests that have LRow2 matches and 3 keeps only those
            ' without. Any other value keeps all.
            If pass1 = 2 And count = 0 Then Exit Sub
            If pass1 = 3 And count > 0 Then Exit Sub
            If count > 0 Then
                visit = count
            Else
                visit = ""
            End If

            name = LRow("surname_id=" & sur_id)
            ' tg stays 0 when LRow yields nothing, which leaves Target blank.
            If name.length > 0 Then
                tg = Srow(name, "target")
            End If

            If tg > 0 Then
                Target = tg
            Else
                Target = ""
            End If

            ' Does this request reach the target already if so do not add if option to only see families that have not reached target
            visit_count = 0
            For Each row In LRow3("surname_id=" & sur_id)
                visit_count += 1
            Next
            ' With pass2 set, a family with no target, or with visit_count at or above it, is
            ' skipped. For example, a target of 4 with 4 visits is skipped, while 3 visits adds a
            ' row showing 3.
            If pass2 = True Then
                If tg = 0 Then Exit Sub
                If visit_count >= tg Then Exit Sub
            End If

            If visit_count > 0 Then
                visit_total = visit_count
            Else
                visit_total = ""
            End If

            Master_Table2.Rows.Add(c_nm, Target, visit, visit_total, sur_id)

        End If

    End Sub

    Private Sub Visitation_Load_data_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
