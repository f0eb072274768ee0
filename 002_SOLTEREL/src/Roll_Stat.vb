''' <summary>
''' Builds an attendance summary from the owning Roll form each time this form is activated. For
''' each person in Roll's with_att list, the Activated handler turns a stored value into eleven -1
''' flags. It then tallies per-slot totals and two person counts, and fills three grids and three
''' labels. Slot names, active flags and display positions come from Load_in_Roll_attendance_Details
''' and sit in the class arrays, indexed 1 to 11 with index 0 unused.
''' </summary>
Public Class Roll_Stat
    Dim attendance_found(11) As Integer
    ''' <summary>
    ''' Per-slot count of people flagged as attending, reset on each activation so repeated
    ''' activations do not accumulate.
    ''' </summary>
    Dim totals(11) As Integer
    Dim attend_active(11) As Integer
    Dim attend_Name(11) As String
    Dim Roll_location(11) As Integer
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Roll_Stat_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Any runtime error is skipped, so a failed cast or bad index leaves partial counts
        ' instead of stopping the form.
        On Error Resume Next
        ReDim totals(11)
        D_Attendance.Rows.Clear()
        D_Absent.Rows.Clear()
        Visitors.Rows.Clear()
        Load_in_Roll_attendance_Details(attend_Name, attend_active, Roll_location)
        Dim found As Integer
        Dim i As Integer
        Dim Rows As Integer
        Dim Add As Integer
        Dim more_count As Integer
        Dim all_count As Integer
        Dim specialmatch As Integer
        Dim group(11) As Integer
        Dim location As Integer
        Dim NewRow As Integer
        For i = 0 To CType(Owner, Roll).with_att.Items.Count - 1
            ' Reset for each person so flags from the previous person cannot carry over.
            ReDim attendance_found(11)
            ReDim group(11)
            found = CInt(CommonClass.ListItemD(CType(Owner, Roll).with_att, i))
            Rows = CType(Owner, Roll).Personal_Info(found, 2)
            Call convert_roll_from_decimal(attendance_found, Rows)
            specialmatch = 0
            For Add = 1 To 11
                If attendance_found(Add) = -1 Then ' if past event attended
                    group(Add) = -1
                    If Add < 8 Then
                        ' specialmatch makes more_count rise once per person with any flag in
                        ' slots 1 to 7, however many such slots are flagged.
                        If specialmatch = 0 Then more_count += 1
                        specialmatch = -1
                    End If
                    totals(Add) += 1
                End If
            Next Add
            ' A person counts toward all_count only if flagged in every active slot among 1 to 7.
            ' For example, with active slots 2 and 5, flags at 2 and 5 count, but a flag only at 2
            ' does not.
            location = 0
            For Add = 1 To 7
                If attend_active(Add) = -1 Then
                    If group(Add) <> -1 Then
                        location = -1
                        Exit For
                    End If
                End If
            Next Add
            If location = 0 Then all_count += 1
        Next i
        ' Walks display positions 1 to 11 so rows appear in Roll_location order. Slots 1 to 7 are
        ' listed only when active, while slots 8 to 11 always go to D_Absent.
        For Rows = 1 To 11
            For Add = 1 To 11
                If Roll_location(Add) = Rows Then
                    If Add < 8 Then

                        If attend_active(Add) = -1 Then
                            NewRow = D_Attendance.Rows.Add()
                            D_Attendance.Rows.Item(NewRow).Cells(0).Value = attend_Name(Add)
                            D_Attendance.Rows.Item(NewRow).Cells(1).Value = totals(Add)
                        End If
                    Else
                        NewRow = D_Absent.Rows.Add()
                        D_Absent.Rows.Item(NewRow).Cells(0).Value = attend_Name(Add)
                        D_Absent.Rows.Item(NewRow).Cells(1).Value = totals(Add)
                    End If
                End If
            Next Add
        Next Rows
        For Rows = 0 To CType(Owner, Roll).Visitors_grid.Rows.Count - 1
            i = Visitors.Rows.Add
            Visitors.Rows.Item(i).Cells(0).Value = CType(Owner, Roll).Visitors_grid.Rows(Rows).Cells(0).Value
            Visitors.Rows.Item(i).Cells(1).Value = CType(Owner, Roll).Visitors_grid.Rows(Rows).Cells(1).Value
        Next Rows
        Yet.Text = CType(Owner, Roll).with_none.Items.Count
        More.Text = more_count
        All.Text = all_count

    End Sub

    Private Sub Roll_Stat_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Roll_Stat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Change_To_Arial_10_Font(D_Attendance)
        Change_To_Arial_10_Font(D_Absent)
        Change_To_Arial_10_Font(Visitors)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub D_Attendance_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles D_Attendance.CellContentClick

    End Sub
End Class
