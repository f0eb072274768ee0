''' <summary>
''' Turns the rows of Master_Table into one Master_Table2 row per family group, holding a display
''' name and comma-joined member codes, names and positions. The Shown handler adds the seven
''' columns and walks Master_Table in order, collecting each run of consecutive rows with the same
''' Item(2) value into the class-level arrays and upper. When that value changes, or after the last
''' row, Save_info builds the row from those arrays, so it must run before they are reset.
''' </summary>
Public Class Load_Families_SmartPhone
    Dim people_code() As Integer
    Dim people_name() As String
    Dim people_positions() As Integer
    Dim upper As Integer
    Public Sub New()

        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Visitation_Load_data_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Private Sub Visitation_Load_data_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim family_id As Integer
        Dim current_family As Integer
        Dim tracker As Integer
        Dim first As String
        Dim second As String
        Dim last_surname As String
        Dim cur_surname_id As Integer
        Dim current_people_code As Integer
        Dim current_positions As Integer
        Dim current_surname As String
        Dim saved_code As Integer
        Dim family_exists As Integer
        Dim saved_people_code As Integer
        Dim local_surname_id As Integer
        Dim error_location As Integer
        Try
            Master_Table2.Columns.Add("Name", GetType(String))
            Master_Table2.Columns.Add("surname_id", GetType(Integer))
            Master_Table2.Columns.Add("surname_id2", GetType(Integer))
            Master_Table2.Columns.Add("ID", GetType(String))
            Master_Table2.Columns.Add("Given", GetType(String))
            Master_Table2.Columns.Add("Surname", GetType(String))
            Master_Table2.Columns.Add("positions", GetType(String))

            family_id = 0
            cur_surname_id = 0
            tracker = 0
            first = ""
            second = ""
            last_surname = ""

            ' Each array holds indexes 0 to 50, so one group can collect at most 51 rows; a larger
            ' group throws and ends in the Catch below.
            ReDim people_code(50)
            ReDim people_name(50)
            ReDim people_positions(50)
            upper = 0
            ' Maximum is the last row index, matching the values set in the loop; with no rows it
            ' is 0 and the loop is skipped.
            ProgressBar.Maximum = Math.Max(0, Master_Table.Rows.Count - 1)
            For loader_1 As Integer = 0 To Master_Table.Rows.Count - 1

                ProgressBar.Value = loader_1
                ProgressBar.Refresh()

                current_family = Master_Table.Rows(loader_1).Item(2)
                current_people_code = Master_Table.Rows(loader_1).Item(3)
                local_surname_id = Master_Table.Rows(loader_1).Item(4)
                ' Only for the first row: adopt its family value so the change check below does
                ' not flush an empty group first.
                If tracker = 0 Then
                    cur_surname_id = current_family
                    upper = 0
                    ReDim people_code(50)
                    ReDim people_positions(50)
                    tracker = -1
                End If

                ' Runs at most once: on a new family value it flushes the finished group, resets
                ' the accumulators and upper, then finds the values equal and exits. Rows of one
                ' family must be consecutive, or that family yields several output rows.
                Do
10:                 If current_family = cur_surname_id Then Exit Do

                    cur_surname_id = current_family
                    Call save_info(first, second, last_surname, saved_code, saved_people_code)
                    first = ""
                    second = ""
                    saved_people_code = 0
                    ReDim people_code(50)
                    ReDim people_name(50)
                    upper = 0
                Loop

                ' Positions 1 and 2 give the first and second named member; any position above 2
                ' sets the flag that adds Family to the name.
                current_positions = Master_Table.Rows(loader_1).Item(4)
                If current_positions = 1 Then first = Master_Table.Rows(loader_1).Item(1)
                If current_positions = 2 Then second = Master_Table.Rows(loader_1).Item(1)
                If current_positions > 2 Then saved_people_code = -1

                ' The surname and family id of the group's last row are what Save_info receives.
                last_surname = Master_Table.Rows(loader_1).Item(0)
                saved_code = current_family

                people_code(upper) = current_people_code
                people_name(upper) = Master_Table.Rows(loader_1).Item(1)
                people_positions(upper) = current_positions
                upper += 1
60:         Next loader_1
            ' Flushes the final group; with no rows both names are empty and the flag is 0, so
            ' nothing is added.
            Call save_info(first, second, last_surname, saved_code, saved_people_code)
            Me.Close() ' Close, not Dispose: Mono's ShowDialog throws on a dialog disposed in its own Shown

        Catch ex As Exception
            Dim loc1 As String
            loc1 = ""
            Call err("Smartphone load data window", ex, loc1, error_location)
        End Try

    End Sub
    ''' <summary>
    ''' Adds a row only when a name or the family flag is present. Example: surname Doe, nm1 Ann,
    ''' nm2 Ben, flag -1 gives Doe Ann &amp; Ben &amp; Family; only nm2 Ben gives Doe Ben; no names
    ''' with flag -1 gives Doe Family.
    ''' </summary>
    Sub Save_info(nm1 As String, nm2 As String, surname As String, sur_id As Integer, family_exists As Integer)
        Dim funeral As String
        funeral = ""
        If Len(nm1) > 0 Or Len(nm2) > 0 Or family_exists = -1 Then
            If Len(nm1) > 0 And Len(nm2) > 0 Then
                funeral = surname + " " + nm1 + " & " + nm2
                If family_exists = -1 Then funeral = funeral & " & Family"
            ElseIf Len(nm1) > 0 Or Len(nm2) > 0 Then
                If Len(nm1) > 0 Then
                    funeral = surname + " " + nm1
                    If family_exists = -1 Then funeral = funeral & " & Family"
                Else
                    funeral = surname + " " + nm2
                    If family_exists = -1 Then funeral = funeral & " & Family"
                End If
            ElseIf family_exists = -1 Then
                funeral = surname + " Family"
            End If

            If Len(funeral) > 0 Then

                Dim temp_pass_1 As String
                temp_pass_1 = ""
                ' upper is still the size of the group being flushed, so these loops read exactly
                ' its members.
                For loader_1 As Integer = 0 To upper - 1
                    temp_pass_1 = temp_pass_1 + people_code(loader_1).ToString + ","
                Next loader_1

                ' Drops the trailing comma, so codes 4 and 7 give 4,7 rather than 4,7, with a
                ' comma at the end.
                temp_pass_1 = Left1(temp_pass_1, Len(temp_pass_1) - 1)

                Dim temp_pass_2 As String
                temp_pass_2 = ""
                For loader_1 As Integer = 0 To upper - 1
                    temp_pass_2 = temp_pass_2 + people_name(loader_1) + ","
                Next loader_1
                temp_pass_2 = Left1(temp_pass_2, Len(temp_pass_2) - 1)

                Dim temp_pass_3 As String
                temp_pass_3 = ""
                For loader_1 As Integer = 0 To upper - 1
                    temp_pass_3 = temp_pass_3 + people_positions(loader_1).ToString + ","
                Next loader_1
                temp_pass_3 = Left1(temp_pass_3, Len(temp_pass_3) - 1)
                ' sur_id fills both surname_id columns; ID, Given and positions hold the joined
                ' lists in the same member order.
                Master_Table2.Rows.Add(funeral, sur_id, sur_id, temp_pass_1, temp_pass_2, surname, temp_pass_3)
            End If
        End If

    End Sub


    Private Sub ProgressBar_Click(sender As Object, e As EventArgs) Handles ProgressBar.Click

    End Sub
    Private Sub Load_Families_SmartPhone_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
