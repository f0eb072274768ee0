''' <summary>
''' Writes a weekly-progress table to a delimited text file once the form is shown, using the
''' selections on the owning Export form. The Shown handler turns the checked financial and
''' attendance groups into header columns and a slot table. It then queries the weekly analysis rows
''' for the chosen project and date range, and folds consecutive rows that share a date into one
''' array of amounts per slot. Each finished date goes to print_output, which writes one row in slot
''' order, so both methods rely on the same slot layout in group_position.
''' </summary>
Public Class Export_Weekly_Progress
    ''' <summary>
    ''' Slot table of 201 rows: column 0 holds a checked group's id and column 1 its kind (1
    ''' financial, 2 attendance); slots fill from index 0 without gaps, so the first 0 id marks the
    ''' end.
    ''' </summary>
    Private group_position(,) As Integer
    ''' <summary>
    ''' Amount per slot for the date being collected; it is reallocated empty at each new date, so
    ''' groups with no row that day print as blank cells.
    ''' </summary>
    Private found_info() As Single

    Private Sub Export_Weekly_Progress_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call Me.Dispose()
    End Sub
    Public Sub New()
        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        Call InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Export_Weekly_Progress_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
    Private Sub Export_Weekly_Progress_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim next_time As Integer = timer()
        ' Deadline for the final wait loop; the sum is rounded back to a whole number when stored
        ' in the Integer.
        next_time = next_time + 0.5
        Dim date_memory As String = ""
        Dim date_memory2 As String = ""
        group_position = New Integer(200, 1) {}
        Dim front_chr As String
        Dim back_chr As String
        ' Comma mode writes bare values; otherwise each value is wrapped in double quotes, so
        ' back_chr becomes a closing quote plus comma.
        If CType(Me.Owner, Export).weekly_comma.Checked = True Then
            front_chr = ""
            back_chr = ","
        Else
            front_chr = """"
            back_chr = ""","
        End If
        Dim Header As String
        Dim header_count As Integer
        Dim Where_Clause As String
        Dim each_group As Integer
        'CREATE FILE
        Dim objWriter As New System.IO.StreamWriter(PassA)
        'LOOP THROUGH FINANCIAL SUPPORT CHECKBOX COLLECTION
        'AND PRINT OUT TABLE HEADINGS
        Header = front_chr & "Date" & back_chr
        header_count = 0
        For each_group = 0 To CType(Me.Owner, Export).A_fin.Items.Count - 1
            If CType(Me.Owner, Export).A_fin.GetItemChecked(each_group) = True Then
                Header = Header & front_chr &
                ListDesc(CType(Me.Owner, Export).A_fin, each_group) & back_chr
                ' Only items whose list position is below 200 get a slot; header_count is the next
                ' free slot shared by both loops, so attendance slots follow financial ones in
                ' header order.
                If each_group < 200 Then
                    group_position(header_count, 0) = ListItemD(CType(Me.Owner, Export).A_fin, each_group)
                    group_position(header_count, 1) = 1
                    header_count = header_count + 1
                End If
            End If
        Next each_group
        'LOOP THROUGH NON INSURANCE ATTENDANCE CHECKBOX COLLECTION
        'AND PRINT OUT TABLE HEADINGS
        For each_group = 0 To CType(Me.Owner, Export).A_att.Items.Count - 1
            If CType(Me.Owner, Export).A_att.GetItemChecked(each_group) = True Then
                Header = Header & front_chr &
                ListDesc(CType(Me.Owner, Export).A_att, each_group) & back_chr
                If each_group < 200 Then
                    group_position(header_count, 0) = ListItemD(CType(Me.Owner, Export).A_att, each_group)
                    group_position(header_count, 1) = 2
                    header_count = header_count + 1
                End If
            End If
        Next each_group
        ' Drops the last character, the comma left by the final back_chr; in quoted mode the
        ' closing quote stays.
        Header = Left1(Header, Len(Header) - 1)
        objWriter.WriteLine(Header)
        'CREATE WHERE CLAUSE
        If CType(Me.Owner, Export).a_records0.Checked = True Then
            date_memory = CType(Me.Owner, Export).output_records1.Text
            date_memory2 = CType(Me.Owner, Export).output_records2.Text
            Call Fix_actual_Dates(date_memory, date_memory2)
        End If
        'SET CALENDAR YEAR
        If CType(Me.Owner, Export).a_records1.Checked = True Then
            date_memory = "01/01/" & CType(Me.Owner, Export).A_year.Text
            date_memory2 = "12/31/" & CType(Me.Owner, Export).A_year.Text
        End If
        'SET BANKING PERIOD
        If CType(Me.Owner, Export).a_records2.Checked = True Then
            ' Banking period runs from July 1 of the entered year to June 30 of the next, so year
            ' Y gives 07/01/Y to 06/30/Y+1.
            date_memory = "07/01/" & CType(Me.Owner, Export).A_year.Text
            date_memory2 = "06/30/" & CStr(CInt(CType(Me.Owner, Export).A_year.Text) + 1)
        End If
        'CREATE WHERE SELECTION WITH FINANCIAL
        Where_Clause = ""
        ' Each checked group adds "[group_id]=n OR "; the last three characters are then cut and
        ' the rest wrapped, so ids 4 and 9 give " AND ([group_id]=4 OR [group_id]=9 )".
        For each_group = 0 To CType(Me.Owner, Export).A_fin.Items.Count - 1
            If CType(Me.Owner, Export).A_fin.GetItemChecked(each_group) = True Then
                Where_Clause = Where_Clause & "[group_id]=" & ListItemD(CType(Me.Owner, Export).A_fin, each_group) & " OR "
            End If
        Next each_group
        'CREATE WHERE SELECTION WITH ATTENDANCE
        For each_group = 0 To CType(Me.Owner, Export).A_att.Items.Count - 1
            If CType(Me.Owner, Export).A_att.GetItemChecked(each_group) = True Then
                Where_Clause = Where_Clause & "[group_id]=" &
                ListItemD(CType(Me.Owner, Export).A_att, each_group) & " OR "
            End If
        Next each_group
        '
        Where_Clause = " AND (" & Left1(Where_Clause,
Len(Where_Clause) - 3) & ")"

        Dim project_sel As Integer = CInt(ComboItemD(CType(Me.Owner, Export).Output_project,
        CType(Me.Owner, Export).Output_project.SelectedIndex))
        ' The built ranges are month/day/year texts placed inside #-delimited date literals.
        Call OpenSV("SELECT * FROM [Qry_weekly_output_anlaysis] WHERE " &
                        "([weekly_project_id]=" & CStr(project_sel) & ") AND " &
                        "([weekly_date]>= #" & date_memory & "# AND " &
                        "[weekly_date]<=  #" & date_memory2 & "#) " & Where_Clause &
                        ";")

        Dim DateByLine As Integer
        Dim row_linked As String = ""
        Dim date_linked As String = ""
        Dim line_changed As Integer = 0
        If MaxRowSV > -1 Then
            ProgressBar.Maximum = MaxRowSV
        End If
        ReDim found_info(200)
        ' Rows merge only while consecutive rows share a date, so one line per date depends on the
        ' order in which the query returns them.
        For DateByLine = 0 To MaxRowSV
            ProgressBar.Value = DateByLine
            ProgressBar.Refresh()

            System.Windows.Forms.Application.DoEvents()
            If row_linked <> Date_Short_Time(CStr(ViewSV("weekly_date", DateByLine))) Then
                ' line_changed records whether a date is already being collected: the first date
                ' only initialises, and every later change first prints the finished date.
                If line_changed = 0 Then
                    line_changed = -1
                    Dim dateCollated As Date = CDate(CStr(ViewSV("weekly_date", DateByLine)))
                    ' date_linked keeps the date as an OLE Automation serial number in text and
                    ' row_linked as short date text; print_output picks one of them.
                    date_linked = CStr(DateSerial(dateCollated.Year, dateCollated.Month, dateCollated.Day).ToOADate())
                    row_linked = Date_Short_Time(CStr(ViewSV("weekly_date", DateByLine)))
                    ReDim found_info(200)
                Else
                    'print out a line here.
                    Call print_output(date_linked, row_linked, found_info, front_chr, back_chr, group_position, objWriter)
                    Dim dateCollated As Date = CDate(CStr(ViewSV("weekly_date", DateByLine)))
                    date_linked = CStr(DateSerial(dateCollated.Year, dateCollated.Month, dateCollated.Day).ToOADate())
                    row_linked = Date_Short_Time(CStr(ViewSV("weekly_date", DateByLine)))
                    ReDim found_info(200)
                End If
                'if date and row are the same add values into flags array.
                Do While row_linked = Date_Short_Time(CStr(ViewSV("weekly_date", DateByLine)))
                    Dim group_run As Integer = 0
                    Do
                        ' A 0 id ends the filled slots, so a row whose group has no slot is
                        ' ignored.
                        If group_position(group_run, 0) > 0 Then
                            If group_position(group_run, 0) = ViewSV("group_id", DateByLine) Then
                                found_info(group_run) = CSng(ViewSV("amount", DateByLine))
                                Exit Do
                            End If
                        Else
                            Exit Do
                        End If
                        group_run = group_run + 1
                    Loop While group_run <= 200
                    DateByLine = DateByLine + 1
                    If DateByLine = MaxRowSV + 1 Then
                        Exit Do
                    End If
                Loop
                ' Steps back one row so the For increment lands on the first row of the next date,
                ' or ends the loop after the last row.
                DateByLine = DateByLine - 1
            End If
        Next
        'OUTSIDE THE FOR CALL A PRINT OUT FOR THE LAST LINE.
        ProgressBar.Value = ProgressBar.Maximum
        ProgressBar.Refresh()
        System.Windows.Forms.Application.DoEvents()
        ' Prints the date still held in found_info; with no query rows this still writes one line
        ' with a blank date and empty cells.
        Call print_output(date_linked, row_linked, found_info, front_chr, back_chr, group_position, objWriter)
        objWriter.Close()
        objWriter.Dispose()
        ' Waits, keeping events flowing, until timer() passes next_time or reads more than 2 below
        ' it.
        Do While next_time >= timer() And timer() >= next_time - 2
            System.Windows.Forms.Application.DoEvents()
        Loop
        BeginInvoke(New MethodInvoker(AddressOf Close)) ' once Shown is over: Mono's ShowDialog throws on a form its FormClosing disposed during Shown
    End Sub
    ''' <summary>
    ''' Builds one output row: the date column, then one cell per filled slot in slot order, so
    ''' cells line up with the header.
    ''' </summary>
    Private Sub print_output(date_memory As String, date_memory2 As String, found_info() As Single, front_chr As String, back_chr As String, group_position(,) As Integer, objWriter As System.IO.StreamWriter)
        Dim Line As String
        Dim cur_val As String
        ' weekly_date selects the short date text; otherwise the serial number is written.
        If CType(Me.Owner, Export).weekly_date.Checked = True Then
            Line = front_chr & date_memory2 & back_chr
        Else
            Line = front_chr & date_memory & back_chr
        End If
        Dim group_run As Integer = 0
        Do
            If group_position(group_run, 0) > 0 Then
                ' Amounts of 0 or less print as an empty cell.
                If found_info(group_run) > 0 Then
                    If group_position(group_run, 1) = 1 Then
                        ' Financial slots use currency formatting with the default decimals and a
                        ' leading zero; attendance amounts use Str, whose leading space for
                        ' positive numbers is trimmed.
                        cur_val = FormatCurrency(found_info(group_run), -1, , TriState.True, TriState.False)
                        Line = Line & front_chr & cur_val & back_chr
                    Else
                        Line = Line & front_chr & Trim(Str(found_info(group_run))) & back_chr
                    End If
                Else
                    Line = Line & front_chr & back_chr
                End If
            End If
            group_run = group_run + 1
        Loop While group_run <= 200
        ' Removes the trailing comma, as for the header.
        Line = Left1(Line, Len(Line) - 1)
        objWriter.WriteLine(Line)
    End Sub

End Class
