' Drives the dashboard's dates tab and its two condition grids. Double-clicking a row in
' In_Condition, Family_Condition, In_date or fam_date copies that row's label, total and
' percentage into shared pass variables and opens Dashboard_People as a modal dialog. A row whose
' total is zero shows a message instead. Choosing an entry in In_group or fam_group reruns a
' tally: one query fills Dash_Master_Table, each record's dates are sorted into seventeen age
' bands plus an Unknown row, and the grid and average box are refreshed. Setup_Date_tab must run
' first, because it fills both lists and adds the eighteen fixed rows that the tallies write to by
' index.
Partial Public Class Dashboard
    Inherits System.Windows.Forms.Form

''' <summary>
''' Set to 2 when In_Condition gains focus and to 3 when Family_Condition does, so it records which
''' of these grids was entered last.
''' </summary>
Dim Church_Row As Integer
  ''' <summary>
  ''' Set to 0 when In_date gains focus and to 1 when fam_date does.
  ''' </summary>
  Dim Dates_Row As Integer

''' <summary>
''' An Integer field, so it starts at 0. Any nonzero value makes both tally routines skip CursorBusy
''' and CursorFree, on the error path as well.
''' </summary>
Dim suppress_cursor As Integer
''' <summary>
''' The outer checks make an empty grid do nothing. Otherwise the current row's cells supply the
''' dialog's caption, total and percentage.
''' </summary>
Private Sub In_Condition_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In_Condition.DoubleClick
  If In_Condition.Rows.Count > 0 Then
    If In_Condition.CurrentRow.Index > -1 Then
      ' Val turns a blank or non-numeric total into 0, so such rows also get the no-records
      ' message rather than an empty dialog.
      If Val(In_Condition.Rows(In_Condition.CurrentRow.Index).Cells(1).Value) = 0 Then
        MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
        Exit Sub
      End If
      ' The base 40 is added here and subtracted again for every cell read, so the reads use the
      ' plain row index. For row 3, pass1 is 43 and the cells still come from row 3. Only pass1
      ' carries the offset onward.
      pass1 = In_Condition.CurrentRow.Index + 40
      PassA = "Individual Condition of " & In_Condition.Rows(pass1 - 40).Cells(0).Value
      PassE = "Total = " & In_Condition.Rows(pass1 - 40).Cells(1).Value
      ' Here an empty percentage cell is not cleared, so PassF becomes just "%".
      PassF = In_Condition.Rows(pass1 - 40).Cells(2).Value & "%"
      PassB = start_date  ' sql date
      pass3 = Adult_age   'Adult Age 
      pass5 = 0          'Active/In-active 
      ' Every pass value is assigned before ShowDialog, which blocks until the dialog closes.
      Dashboard_People.ShowDialog()
    End If
  End If
End Sub
''' <summary>
''' Marks In_Condition as the active grid and clears the current-row highlight on the four other
''' grids, so only one selection shows.
''' </summary>
Private Sub In_Condition_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In_Condition.GotFocus
  ' An exception, such as a grid whose CurrentRow is Nothing, ends the handler silently and leaves
  ' the remaining grids as they were.
  Try
    Church_Row = 2
    If Age_info.Rows.Count > 0 Then
      If Age_info.CurrentRow.Index > -1 Then Age_info.Rows(Age_info.CurrentRow.Index).Selected = False
    End If
    If Church_Info.Rows.Count > 0 Then
      If Church_Info.CurrentRow.Index > -1 Then Church_Info.Rows(Church_Info.CurrentRow.Index).Selected = False
    End If
    If Family_Condition.Rows.Count > 0 Then
      If Family_Condition.CurrentRow.Index > -1 Then Family_Condition.Rows(Family_Condition.CurrentRow.Index).Selected = False
    End If
    If dates_unknown.Rows.Count > 0 Then
      If dates_unknown.CurrentRow.Index > -1 Then dates_unknown.Rows(dates_unknown.CurrentRow.Index).Selected = False
      End If
  Catch ex As Exception

  End Try
End Sub

Private Sub Family_Condition_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Family_Condition.CellContentClick

End Sub

''' <summary>
''' Same flow as In_Condition_DoubleClick, but with base offset 46, family-level captions and pass5
''' set to -1 where the individual handler uses 0.
''' </summary>
Private Sub Family_Condition_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Family_Condition.DoubleClick
  If Family_Condition.Rows.Count > 0 Then
    If Family_Condition.CurrentRow.Index > -1 Then
      If Val(Family_Condition.Rows(Family_Condition.CurrentRow.Index).Cells(1).Value) = 0 Then
        MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
        Exit Sub
      End If
      ' For row 0, pass1 is 46, and the cell reads below fall back to row 0.
      pass1 = Family_Condition.CurrentRow.Index + 46
      PassA = "Family Condition of " & Family_Condition.Rows(pass1 - 46).Cells(0).Value
      PassE = "Total Families = " & Family_Condition.Rows(pass1 - 46).Cells(1).Value
      PassF = Family_Condition.Rows(pass1 - 46).Cells(2).Value & "%"
      PassB = start_date  ' sql date
      pass3 = Adult_age   'Adult Age 
      pass5 = -1          'Active/In-active 
      Dashboard_People.ShowDialog()
    End If
  End If
End Sub
''' <summary>
''' Marks Family_Condition as active (Church_Row 3) and deselects the other four grids. Errors are
''' swallowed as in In_Condition_GotFocus.
''' </summary>
Private Sub Family_Condition_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Family_Condition.GotFocus
  Try
    Church_Row = 3
    If Age_info.Rows.Count > 0 Then
      If Age_info.CurrentRow.Index > -1 Then Age_info.Rows(Age_info.CurrentRow.Index).Selected = False
    End If
    If Church_Info.Rows.Count > 0 Then
      If Church_Info.CurrentRow.Index > -1 Then Church_Info.Rows(Church_Info.CurrentRow.Index).Selected = False
    End If
    If In_Condition.Rows.Count > 0 Then
      If In_Condition.CurrentRow.Index > -1 Then In_Condition.Rows(In_Condition.CurrentRow.Index).Selected = False
    End If
    If dates_unknown.Rows.Count > 0 Then
      If dates_unknown.CurrentRow.Index > -1 Then dates_unknown.Rows(dates_unknown.CurrentRow.Index).Selected = False
    End If
  Catch ex As Exception

  End Try
End Sub

''' <summary>
''' Acts only when a date type is selected in fam_group, because that entry's description builds the
''' caption and its item value goes into pass6.
''' </summary>
Private Sub fam_date_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam_date.DoubleClick
  If fam_date.Rows.Count > 0 Then
    If fam_date.CurrentRow.Index > -1 Then
      If fam_group.SelectedIndex > -1 Then
        If Val(fam_date.Rows(fam_date.CurrentRow.Index).Cells(1).Value) = 0 Then
          MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
          Exit Sub
        End If
        ' The base 150 is added and removed the same way. Row 16, the 80+ band, gives pass1 = 166.
        pass1 = fam_date.CurrentRow.Index + 150
        ' The caption joins the selected fam_group description, " Period " and the band label, for
        ' example the description followed by " Period 20 - 25".
        PassA = (ListDesc(fam_group, -1) + " Period ") & fam_date.Rows(pass1 - 150).Cells(0).Value
        PassE = "Total = " & fam_date.Rows(pass1 - 150).Cells(1).Value
        PassF = fam_date.Rows(pass1 - 150).Cells(2).Value & "%"
        ' A blank percentage cell leaves PassF as "%" alone, of length 1, and this resets it to
        ' empty. The Unknown row always takes this path, because its percentage cell is blanked
        ' and never refilled by the tally.
        If Len(PassF) = 1 Then PassF = ""
        PassB = Dates_start_date  ' real date
        pass5 = -1          'Active/In-active 
        ' pass6 gets the numeric value of the selected list entry, the same value the family tally
        ' uses as family_date_id in its query.
        pass6 = ListItemD(fam_group, -1)  'Date record Purpose 
        Dashboard_People.ShowDialog()
      End If
    End If
  End If
End Sub
''' <summary>
''' Records fam_date as the active dates grid and removes In_date's highlight. Any failure is
''' ignored.
''' </summary>
Private Sub fam_date_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fam_date.GotFocus
  Try
    Dates_Row = 1
    If In_date.Rows.Count > 0 Then
      If In_date.CurrentRow.Index > -1 Then In_date.Rows(In_date.CurrentRow.Index).Selected = False
    End If
  Catch ex As Exception

  End Try
End Sub
''' <summary>
''' Mirror of fam_date_DoubleClick for individual dates: base 100, In_group supplies the caption and
''' pass6, and pass5 is 0.
''' </summary>
Private Sub In_date_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In_date.DoubleClick
  If In_date.Rows.Count > 0 Then
    If In_date.CurrentRow.Index > -1 Then
      If In_group.SelectedIndex > -1 Then
        If Val(In_date.Rows(In_date.CurrentRow.Index).Cells(1).Value) = 0 Then
          MsgBox("There are no records to show.", MsgBoxStyle.Information, Pc)
          Exit Sub
        End If
        pass1 = In_date.CurrentRow.Index + 100
        PassA = (ListDesc(In_group, -1) + " Period ") & In_date.Rows(pass1 - 100).Cells(0).Value
        PassE = "Total = " & In_date.Rows(pass1 - 100).Cells(1).Value
        PassF = In_date.Rows(pass1 - 100).Cells(2).Value & "%"
        If Len(PassF) = 1 Then PassF = ""
        PassB = Dates_start_date  ' real date
        pass5 = 0           'Active/In-active 
        pass6 = ListItemD(In_group, -1)  'Date record Purpose 
        Dashboard_People.ShowDialog()
      End If
    End If
  End If
End Sub
''' <summary>
''' Records In_date as the active dates grid (Dates_Row 0) and removes fam_date's highlight.
''' </summary>
Private Sub In_date_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles In_date.GotFocus
  Try
    Dates_Row = 0
    If fam_date.Rows.Count > 0 Then
      If fam_date.CurrentRow.Index > -1 Then fam_date.Rows(fam_date.CurrentRow.Index).Selected = False
    End If
  Catch ex As Exception
  End Try
End Sub
''' <summary>
''' Every change of the selected individual date type recomputes the In_date tally.
''' </summary>
Private Sub In_group_SelectedIndexChanged(sender As Object, e As EventArgs) Handles In_group.SelectedIndexChanged
  Process_Individual_group()

End Sub

  ''' <summary>
  ''' For the date type chosen in In_group, counts people per five-year band, measured from their
  ''' stored date up to Dates_start_date. The code reads Dash_Master_Table after Report_DB, then
  ''' walks Family_Table_Data("XX", filter) for each master row.
  ''' </summary>
  Sub Process_Individual_group()
    Dim x As Integer
    Dim y As Integer
    Dim dated As Integer
    Dim result_id As Integer
    Dim mother_birthdate As String
    Dim age As Integer
    Dim ageT As Integer
    Dim Individual_purpose As Integer
    Dim not_dated As Integer
    Dim total As Integer
    Dim message As String
' Seventeen counters, matching In_date rows 0 to 16. The Unknown count in row 17 is kept
' separately in not_dated.
Dim simages() As Integer
Dim fields() As String
  Dim bind() As String
Try
      If In_group.SelectedIndex > -1 Then
      ' The busy cursor is set and freed only when suppress_cursor is 0; every call uses the same
      ' test.
      If suppress_cursor = 0 Then CursorBusy()
      Individual_purpose = ListItemD(In_group, -1)
      ' Blanks the count and percentage cells of all eighteen rows first. This relies on the rows
      ' added by Setup_Date_tab; without them the index throws and the Catch reports the error.
      For y = 0 To 17
        In_date.Rows(y).Cells(1).Value = ""
        In_date.Rows(y).Cells(2).Value = ""
      Next y
      ReDim simages(16)
      ReDim bind(0)
      ReDim fields(0)
      ' Individual_purpose is an Integer, so it is joined directly into the SQL text.
      bind(0) = "SELECT * FROM [tbl_individual_date] WHERE " & _
                         "[in_date_id]=" & Individual_purpose & ";"
        ' The same "XX" key is given to Family_Table_Data below.
        fields(0) = "XX"
      Report_DB(bind, fields)
      ' total counts every master row, dated or not. The undated ones are subtracted later, before
      ' percentages and the average are worked out.
      total = Dash_Master_Table.Rows.Count
      For y = 0 To Dash_Master_Table.Rows.Count - 1
        ' Column 3 of each master row serves as the person id in the filter. The family routine
        ' uses column 2 instead.
        result_id = Dash_Master_Table.Rows(y)(3)
        ' dated stays 0 unless at least one usable date is found for this person.
        dated = 0
        For Each date_row As Object In Family_Table_Data("XX", "person_id=" & result_id)
          mother_birthdate = Date_Short_Time(Mrow(date_row, "in_date"))
          ' An empty date, or one containing 1800, ends the scan for this person. If that is the
          ' first date row, the person counts as not dated.
          If Len(mother_birthdate) = 0 Then Exit For
          If InStr(mother_birthdate, "1800") > 0 Then Exit For
          ' Implicit string-to-Date conversion. An unparsable string throws, and the whole tally
          ' ends in the Catch.
          Dim d1 As Date = mother_birthdate
          dated = -1
          ' The day count divided by 365 is rounded to the nearest Integer on assignment: 4000
          ' days gives 10.96, stored as 11. This age feeds only the average; the band is chosen by
          ' Workout_Age.
          age = DateDiff("d", d1, Dates_start_date) / 365
          ageT = (ageT + age)
          ' Each band is five values wide. A result of 7 falls in 6 To 10, increments simages(1)
          ' and appears in the "  5 - 10" row. Results of 5 or less go to row 0, and 81 or more to
          ' row 16.
          Select Case Workout_Age(d1, Dates_start_date)
            Case Is <= 5
              simages(0) = simages(0) + 1
            Case 6 To 10
              simages(1) = simages(1) + 1
            Case 11 To 15
              simages(2) = simages(2) + 1
            Case 16 To 20
              simages(3) = simages(3) + 1
            Case 21 To 25
              simages(4) = simages(4) + 1
            Case 26 To 30
              simages(5) = simages(5) + 1
            Case 31 To 35
              simages(6) = simages(6) + 1
            Case 36 To 40
              simages(7) = simages(7) + 1
            Case 41 To 45
              simages(8) = simages(8) + 1
            Case 46 To 50
              simages(9) = simages(9) + 1
            Case 51 To 55
              simages(10) = simages(10) + 1
            Case 56 To 60
              simages(11) = simages(11) + 1
            Case 61 To 65
              simages(12) = simages(12) + 1
            Case 66 To 70
              simages(13) = simages(13) + 1
            Case 71 To 75
              simages(14) = simages(14) + 1
            Case 76 To 80
              simages(15) = simages(15) + 1
            Case Is >= 81
              simages(16) = simages(16) + 1
          End Select
        Next
        ' A person with no usable date adds to not_dated, which becomes the Unknown row's count.
        If dated = 0 Then
          not_dated = not_dated + 1
        End If
      Next y
      For x = 0 To 16
        In_date.Rows(x).Cells(1).Value = simages(x)
        ' Percentages use only dated people as the base. With 20 master rows and 5 undated, each
        ' band is measured against 15.
        In_date.Rows(x).Cells(2).Value = Percentage_Calc(simages(x), total - not_dated)
      Next x
      In_date.Rows(17).Cells(1).Value = not_dated
      ' ageT sums the age from every date row read, and it is divided by the same count of dated
      ' people.
      in_average.Text = average_calc(ageT, total - not_dated)
      If suppress_cursor = 0 Then CursorFree()
      ' When In_group has entries, the label, average box, list and grid are enabled; otherwise
      ' they are disabled and the average is cleared.
      If In_group.Items.Count > 0 Then
        Label13.Enabled = True
        in_average.Enabled = True
        In_group.Enabled = True
        In_date.Enabled = True
      Else
        Label13.Enabled = False
        in_average.Enabled = False
        in_average.Text = ""
        In_group.Enabled = False
        In_date.Enabled = False
      End If
    End If
  Catch ex As Exception
    ' The cursor is freed before the error is reported, so a failure does not leave it busy.
    If suppress_cursor = 0 Then CursorFree()
    message = ""
    err("Dashboard Process Individual people", ex, message, 0)
  End Try
End Sub
  ''' <summary>
  ''' Same tally as Process_Individual_group, applied to fam_group and fam_date. The query reads
  ''' tbl_family_date by family_date_id, column 2 of each master row is the surname id, and dates
  ''' come from the family_date field.
  ''' </summary>
  Sub Process_family_group()
    Dim x As Integer
    Dim y As Integer
    Dim dated As Integer
    Dim result_id As Integer
    Dim mother_birthdate As String
    Dim age As Integer
    Dim ageT As Integer
    Dim family_purpose As Integer
    Dim not_dated As Integer
    Dim total As Integer
    Dim message As String
Dim simages() As Integer
Dim fields() As String
  Dim bind() As String
Try
      If fam_group.SelectedIndex > -1 Then
      If suppress_cursor = 0 Then CursorBusy()
      family_purpose = ListItemD(fam_group, -1)
      For y = 0 To 17
        fam_date.Rows(y).Cells(1).Value = ""
        fam_date.Rows(y).Cells(2).Value = ""
      Next y
        ReDim simages(16)
        ReDim bind(0)
        ReDim fields(0)
        bind(0) = "SELECT * FROM [tbl_family_date] WHERE " & _
                         "[family_date_id]=" & family_purpose & ";"
        fields(0) = "XX"
      Report_DB(bind, fields)
      total = Dash_Master_Table.Rows.Count
        For y = 0 To Dash_Master_Table.Rows.Count - 1
        result_id = Dash_Master_Table.Rows(y)(2)
        dated = 0
        ' Each family's date rows are read with the surname_id filter. An empty or 1800 date stops
        ' the scan, as in the individual tally.
        For Each date_row As Object In Family_Table_Data("XX", "surname_id=" & result_id)
          mother_birthdate = Date_Short_Time(Mrow(date_row, "family_date"))
          If Len(mother_birthdate) = 0 Then Exit For
          If InStr(mother_birthdate, "1800") > 0 Then Exit For
          Dim d1 As Date = mother_birthdate
          dated = -1
          age = DateDiff("d", d1, Dates_start_date) / 365
          ageT = (ageT + age)
          Select Case Workout_Age(d1, Dates_start_date)
            Case Is <= 5
              simages(0) = simages(0) + 1
            Case 6 To 10
              simages(1) = simages(1) + 1
            Case 11 To 15
              simages(2) = simages(2) + 1
            Case 16 To 20
              simages(3) = simages(3) + 1
            Case 21 To 25
              simages(4) = simages(4) + 1
            Case 26 To 30
              simages(5) = simages(5) + 1
            Case 31 To 35
              simages(6) = simages(6) + 1
            Case 36 To 40
              simages(7) = simages(7) + 1
            Case 41 To 45
              simages(8) = simages(8) + 1
            Case 46 To 50
              simages(9) = simages(9) + 1
            Case 51 To 55
              simages(10) = simages(10) + 1
            Case 56 To 60
              simages(11) = simages(11) + 1
            Case 61 To 65
              simages(12) = simages(12) + 1
            Case 66 To 70
              simages(13) = simages(13) + 1
            Case 71 To 75
              simages(14) = simages(14) + 1
            Case 76 To 80
              simages(15) = simages(15) + 1
            Case Is >= 81
              simages(16) = simages(16) + 1
          End Select
        Next
        If dated = 0 Then
          not_dated = not_dated + 1
        End If
      Next y
      For x = 0 To 16
        fam_date.Rows(x).Cells(1).Value = simages(x)
        ' Percentages are taken over families with a usable date, that is, total minus not_dated.
        fam_date.Rows(x).Cells(2).Value = Percentage_Calc(simages(x), total - not_dated)
      Next x
      fam_date.Rows(17).Cells(1).Value = not_dated
      fam_average.Text = average_calc(ageT, total - not_dated)
      If suppress_cursor = 0 Then CursorFree()
      ' When fam_group has entries, the family controls are enabled; otherwise they are disabled
      ' and fam_average is cleared.
      If fam_group.Items.Count > 0 Then
        fam_group.Enabled = True
        fam_average.Enabled = True
        fam_date.Enabled = True
        Label14.Enabled = True
      Else
        fam_group.Enabled = False
        fam_average.Text = ""
        fam_average.Enabled = False
        fam_date.Enabled = False
        Label14.Enabled = False
      End If
    End If
  Catch ex As Exception
    If suppress_cursor = 0 Then CursorFree()
    message = ""
    err("Dashboard process Family Group", ex, message, 0)
  End Try
End Sub
''' <summary>
''' Every change of the selected family date type recomputes the fam_date tally.
''' </summary>
Private Sub fam_group_SelectedIndexChanged(sender As Object, e As EventArgs) Handles fam_group.SelectedIndexChanged
  Process_family_group()

End Sub
''' <summary>
''' Fills both date-type lists from two stored queries and disables the controls of any side whose
''' list is empty. It then styles both grids and adds their eighteen fixed rows: seventeen age bands
''' and Unknown.
''' </summary>
Sub Setup_Date_tab()
  Dim message As String

  Try
    OpenSV("Qry_individual_date_list")
    ' The loop runs from 0 to MaxRowSV inclusive, adding one item per index with date_description
    ' as its text and in_date_id as its value.
    For x As Integer = 0 To MaxRowSV
      ListBuild(In_group, ViewSV("date_description", x), ViewSV("in_date_id", x))
    Next
    OpenSV("Qry_family_date_list")
    For x As Integer = 0 To MaxRowSV
      ' The family list takes its item values from fam_date_id instead.
      ListBuild(fam_group, ViewSV("date_description", x), ViewSV("fam_date_id", x))
    Next
    ' With no individual date types, the grid is switched off through Turn_Grid_On_Off and its
    ' list, label and average box are disabled.
    If In_group.Items.Count = 0 Then
      Turn_Grid_On_Off(0, In_date, dummy_grid)
      In_group.Enabled = False
      Label13.Enabled = False
      in_average.Enabled = False
      Label10.Enabled = False
    End If
    If fam_group.Items.Count = 0 Then
      Turn_Grid_On_Off(0, fam_date, dummy_grid)
      fam_group.Enabled = False
      Label14.Enabled = False
      Label14.Enabled = False
      fam_average.Enabled = False
      Label11.Enabled = False
    End If
    ' Date_Tab_Todays_Date and Button1 are disabled only when both lists are empty.
    If In_group.Items.Count = 0 And fam_group.Items.Count = 0 Then
      Date_Tab_Todays_Date.Enabled = False
      Button1.Enabled = False
    End If

    In_date.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
    In_date.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
    In_date.EnableHeadersVisualStyles = False
    In_date.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
    ' The order of these rows fixes the mapping the tallies use: rows 0 to 16 take simages(0) to
    ' simages(16) and row 17 takes not_dated. Adding or reordering rows would shift every band.
    In_date.Rows.Add()
    In_date.Rows(0).Cells(0).Value = "  0 - 5"
    In_date.Rows.Add()
    In_date.Rows(1).Cells(0).Value = "  5 - 10"
    In_date.Rows.Add()
    In_date.Rows(2).Cells(0).Value = "10 - 15"
    In_date.Rows.Add()
    In_date.Rows(3).Cells(0).Value = "15 - 20"
    In_date.Rows.Add()
    In_date.Rows(4).Cells(0).Value = "20 - 25"
    In_date.Rows.Add()
    In_date.Rows(5).Cells(0).Value = "25 - 30"
    In_date.Rows.Add()
    In_date.Rows(6).Cells(0).Value = "30 - 35"
    In_date.Rows.Add()
    In_date.Rows(7).Cells(0).Value = "35 - 40"
    In_date.Rows.Add()
    In_date.Rows(8).Cells(0).Value = "40 - 45"
    In_date.Rows.Add()
    In_date.Rows(9).Cells(0).Value = "45 - 50"
    In_date.Rows.Add()
    In_date.Rows(10).Cells(0).Value = "50 - 55"
    In_date.Rows.Add()
    In_date.Rows(11).Cells(0).Value = "55 - 60"
    In_date.Rows.Add()
    In_date.Rows(12).Cells(0).Value = "60 - 65"
    In_date.Rows.Add()
    In_date.Rows(13).Cells(0).Value = "65 - 70"
    In_date.Rows.Add()
    In_date.Rows(14).Cells(0).Value = "70 - 75"
    In_date.Rows.Add()
    In_date.Rows(15).Cells(0).Value = "75 - 80"
    In_date.Rows.Add()
    In_date.Rows(16).Cells(0).Value = "   80+"
    In_date.Rows.Add()
    In_date.Rows(17).Cells(0).Value = "Unknown"
    ' A 2-pixel divider sets the Unknown row apart from the bands.
    In_date.Rows(17).DividerHeight = 2

    ' fam_date gets the same styling and the same eighteen rows, so both tallies can index them
    ' alike.
    fam_date.Columns(1).DefaultCellStyle.BackColor = Color.LightYellow
    fam_date.Columns(2).DefaultCellStyle.BackColor = Color.LightCyan
    fam_date.EnableHeadersVisualStyles = False
    fam_date.ColumnHeadersDefaultCellStyle.BackColor = Color.Aquamarine
    fam_date.Rows.Add()
    fam_date.Rows(0).Cells(0).Value = "  0 - 5"
    fam_date.Rows.Add()
    fam_date.Rows(1).Cells(0).Value = "  5 - 10"
    fam_date.Rows.Add()
    fam_date.Rows(2).Cells(0).Value = "10 - 15"
    fam_date.Rows.Add()
    fam_date.Rows(3).Cells(0).Value = "15 - 20"
    fam_date.Rows.Add()
    fam_date.Rows(4).Cells(0).Value = "20 - 25"
    fam_date.Rows.Add()
    fam_date.Rows(5).Cells(0).Value = "25 - 30"
    fam_date.Rows.Add()
    fam_date.Rows(6).Cells(0).Value = "30 - 35"
    fam_date.Rows.Add()
    fam_date.Rows(7).Cells(0).Value = "35 - 40"
    fam_date.Rows.Add()
    fam_date.Rows(8).Cells(0).Value = "40 - 45"
    fam_date.Rows.Add()
    fam_date.Rows(9).Cells(0).Value = "45 - 50"
    fam_date.Rows.Add()
    fam_date.Rows(10).Cells(0).Value = "50 - 55"
    fam_date.Rows.Add()
    fam_date.Rows(11).Cells(0).Value = "55 - 60"
    fam_date.Rows.Add()
    fam_date.Rows(12).Cells(0).Value = "60 - 65"
    fam_date.Rows.Add()
    fam_date.Rows(13).Cells(0).Value = "65 - 70"
    fam_date.Rows.Add()
    fam_date.Rows(14).Cells(0).Value = "70 - 75"
    fam_date.Rows.Add()
    fam_date.Rows(15).Cells(0).Value = "75 - 80"
    fam_date.Rows.Add()
    fam_date.Rows(16).Cells(0).Value = "   80+"
    fam_date.Rows.Add()
    fam_date.Rows(17).Cells(0).Value = "Unknown"
    fam_date.Rows(17).DividerHeight = 2

  Catch ex As Exception
    ' Any failure while loading lists or building rows is passed to err, tagged with this
    ' routine's name.
    message = ""
    err("Dashboard Setup Date Tab", ex, message, 0)
  End Try
End Sub

End Class
