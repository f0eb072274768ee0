''' <summary>
''' Builds a formatted text report that restates, in sentences, the option settings currently held
''' on the Format_Sort, Format_Filters, Format_Filters_More, Format_Filters_Data and
''' Format_Filters_Tagging forms. On load, the value of pass1 picks the report: 1 writes the filter
''' report and 2 writes the sort report. Each report line uses the same pattern. fnt and Cl move the
''' caret to the end of TXText and set size and colour, Styl sets bold and italic at the caret, CR
''' inserts line breaks, and TX appends the words. The formatting calls must therefore come before
''' the TX they apply to. The filter report numbers its sections with a running step counter passed
''' ByRef into Find_filters_Selection and Display_Tagging, so the numbering carries on across those
''' helpers.
''' </summary>
Public Class Format_Plain_English

    ''' <summary>
    ''' Close raises FormClosed, whose handler below disposes the form.
    ''' </summary>
    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Close()
    End Sub

    Private Sub Format_Filters_Plain_English_Enter(sender As Object, e As EventArgs) Handles Me.Enter

    End Sub

    ''' <summary>
    ''' Disposes the form as soon as it has closed, so this instance is not shown again and a new
    ''' one has to be built through New.
    ''' </summary>
    Private Sub Format_Filters_Plain_English_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()
        ' The two scaling helpers bracket InitializeComponent: the first runs before any designer
        ' control exists and the second after all of them have been created.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Format_Filters_Plain_English_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Reuses MainMenu's icon rather than carrying one of its own.
        Me.Icon = MainMenu.Icon

        Try
            ' pass1 has to be set before the form loads. Any value other than 1 or 2, including 3,
            ' writes nothing and the text box stays empty.
            Select Case pass1
                Case 1
                    Load_Display_filters()
                Case 2
                    Load_display_Sort()
                Case 3

            End Select
        Catch ex As Exception
            ' Any exception raised while the report is being built goes to err with this label,
            ' and whatever text was already written stays in the box.
            err("Plain English Load", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the sort report: a title, a fixed explanation, one line for each checked mode option,
    ''' and then either the Sort-area description or a note that Sort is off. Each condition reads
    ''' Format_Sort's controls as they are at load time.
    ''' </summary>
    Private Sub Load_display_Sort()
        ' Focuses the box and puts the caret at the start before the first insertion; every later
        ' fnt, Cl or TX call moves it to the end again.
        TXText.Focus()
        TXText.Selection.Start = 0
        ' Title pattern: largest size, bold, navy. fnt(1) is called before CR(2) so that the blank
        ' lines after the title take the normal size.
        fnt(3) : Styl(2) : Cl(3) : TX("Sort in Plain English") : fnt(1) : CR(2)
        Styl(1) : Cl(3) : TX("This report is a 'Plain English' report explaining the configuration of 'Sort'") : fnt(1) : CR(2)
        Styl(1) : Cl(1) : TX("The program can be configured either to display reports in 'Family' format or 'Individual' format.")
        ' The hidden-surname line sits inside Family_Add_in_Surname, so it appears only when both
        ' boxes are checked.
        If Format_Sort.Family_Format.Checked = True Then
            fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("Current configuration has the program in 'Family' mode")
            If Format_Sort.Family_Add_in_Surname.Checked = True Then
                fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("Also any individual surnames added to people in their family file will be appended to their given name.")
                If Format_Sort.Family_show_Hidden.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("Also any individual surnames marked as 'Hidden' on the family file will also be appended to a persons given name.")
                End If
            End If
        End If

        ' The preferred-name line does not depend on either mode and is written between the Family
        ' and Individual blocks.
        If Format_Sort.add_preferred.Checked = True Then
            fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("Any person with a preferred name will have that name added after their given name in brackets.")
        End If


        ' Tested as a separate If rather than an Else of Family_Format, so each mode block depends
        ' only on its own control.
        If Format_Sort.Individual_Format.Checked = True Then
            fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("Current configuration has the program in 'Individual' mode")
            If Format_Sort.In_Use_Family_surname.Checked = True Then
                fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("The program will use the family 'Surname' for everyone within the family file")
            End If
            ' As in the Family block, the hidden-surname line is nested and needs
            ' In_Use_In_surname to be checked as well.
            If Format_Sort.In_Use_In_surname.Checked = True Then
                fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("The program will use a persons individual 'Surname' if attached to them, if none is attached then the family's primary 'Surname' will be used.")
                If Format_Sort.In_Use_In_surname_hidden.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("Also any individual surnames marked as 'Hidden' on the family file will be used.")
                End If
            End If
        End If

        ' Enable_sort_order decides the whole rest of the report. When it is unchecked, the Else
        ' branch writes a single navy note instead.
        If Format_Sort.Enable_sort_order.Checked = True Then
            fnt(1) : CR(2) : Styl(1) : Cl(1)
            ' sort_name is spliced into every criteria line below. With no selection, SelectedItem
            ' is Nothing, ToString throws, and the Load handler reports the error with the report
            ' ending here.
            Dim sort_name As String = Format_Sort.Sort_list.SelectedItem.ToString
            TX("The Sort area has been enabled using " & (sort_name) & " in which.....")

            ' Each of the three option groups is written only while its list control is Enabled,
            ' so an option left checked inside a disabled group does not appear.
            If Format_Sort.Search_list.Enabled = True Then
                If Format_Sort.Search_All.Checked = True Then
                    ' Every radio option is tested on its own; the line for each checked option is
                    ' appended in the order Search_All, Search_exist, Search_Not_exist.
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("All " & (sort_name) & " will pass through, this includes family files with a '" & (sort_name) & "' and without a '" & (sort_name) & "' on the family file.")
                End If
                If Format_Sort.Search_exist.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("All family files with a " & (sort_name) & " will pass through the 'Sort' area, if a '" & (sort_name) & "' doesn't exist that family file will be ignored")
                End If
                If Format_Sort.Search_Not_exist.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("All family files that don't have a " & (sort_name) & " will pass through the 'Sort' area, all family files with a " & (sort_name) & " will be ignored")
                End If
            End If

            ' Order lines follow the same rule: each checked option adds one blue-violet line that
            ' names sort_name.
            If Format_Sort.Order_list.Enabled = True Then
                If Format_Sort.Order_Surname.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("The '" & (sort_name) & "' will be ordered by the the persons 'Surname'")
                End If
                If Format_Sort.Order_Month.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("The '" & (sort_name) & "' will be ordered by the " & (sort_name) & "'s month")
                End If
                If Format_Sort.Order_Date.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("The '" & (sort_name) & "' will be ordered by the actual " & (sort_name) & "'s date")
                End If
            End If

            ' The date criteria read Format_Sort's pickers and text boxes. Age bounds are shown as
            ' typed, and dates pass through Date_Short_Time before they are joined into the text.
            If Format_Sort.Date_list.Enabled = True Then
                If Format_Sort.Date_All_Dates.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("With a search criteria of looking at all dates")
                End If
                If Format_Sort.Date_month.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("With a search criteria of looking at all dates in the month of " & Format_Sort.Date_Search_Month.SelectedItem.ToString)
                End If
                If Format_Sort.Date_Age.Checked = True Then
                    ' Date_Age_From and Date_Age_To are inserted as raw Text. If they read 20 and
                    ' 30, the line ends "between 20 and 30 years old".
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("With a search criteria of the date being between " & Format_Sort.Date_Age_From.Text & " and " & Format_Sort.Date_Age_To.Text & " years old")
                End If
                If Format_Sort.Date_Date.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("With a search criteria of the date being between " & Date_Short_Time(Format_Sort.Date_Date_From.Value) & " and " & Date_Short_Time(Format_Sort.Date_Date_To.Value))
                End If
                If Format_Sort.Date_anniversary.Checked = True Then
                    ' The anniversary criterion reuses the same Date_Date_From and Date_Date_To
                    ' pickers as the plain date range, then adds a second line saying that the
                    ' year is ignored.
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("With a search criteria of the date being a anniversary date between " & Date_Short_Time(Format_Sort.Date_Date_From.Value) & " and " & Date_Short_Time(Format_Sort.Date_Date_To.Value))
                    fnt(1) : CR(1) : Styl(1) : Cl(2) : TX("This means the year will be ignored and a search will be done to find all the dates between the day and month entered between the two dates")
                End If
                If Format_Sort.Date_Does_Not_Exist.Checked = True Then
                    fnt(1) : CR(1) : Styl(1) : Cl(2)
                    ' Ignore_Date_Filter picks the wording: checked drops the date range, and
                    ' unchecked names the From and To dates.
                    If Format_Sort.Ignore_Date_Filter.Checked = True Then
                        TX("With a search criteria of finding all records that don't have a date attached to them")
                        Exit Sub
                    Else
                        TX("With a search criteria of finding all the dates that don't exists between the entered dates of" & Date_Short_Time(Format_Sort.Date_Date_From.Value) & " and " & Date_Short_Time(Format_Sort.Date_Date_To.Value))
                    End If
                End If
            End If
        Else
            fnt(1) : CR(2) : Styl(1) : Cl(3) : TX("Currently no 'Sort' has been enabled.")
        End If
    End Sub
    ''' <summary>
    ''' step1 starts at 2 because Steps 1 and 2 are fixed headings that are always written. Each
    ''' optional section adds 1 before printing its number. For example, with Male checked and one
    ''' item in List_Or_Plus, those become Step 3 and Step 4.
    ''' </summary>
    Private Sub Load_Display_filters()
        Dim step1 As Integer = 2

        TXText.Focus()
        TXText.Selection.Start = 0
        fnt(3) : Styl(2) : Cl(3) : TX("Filters in Plain English") : fnt(1) : CR(2)
        Styl(1) : Cl(3) : TX("This report is a 'Plain English' report explaining the configuration of the chosen Filters") : fnt(1) : CR(1)
        Styl(1) : Cl(3) : TX("For a person to pass through the filters they MUST meet the following criteria in each Step.") : fnt(1) : CR(2)

        ' The Step 1 and Step 2 headings are written even when none of their condition boxes is
        ' checked, and in that case the heading stands alone.
        Styl(1) : Cl(1) : TX("Step 1 - A individual must have one of the following Family conditions applied to their family file to pass through")
        If Format_Filters.Fam_Active.Checked = True Then fnt(1) : CR(1) : Cl(2) : TX("Family Condition = Active")
        If Format_Filters.Fam_Privacy.Checked = True Then fnt(1) : CR(1) : Cl(2) : TX("Family Condition = Privacy")
        If Format_Filters.Fam_Prospect.Checked = True Then fnt(1) : CR(1) : Cl(2) : TX("Family Condition = Prospect")
        If Format_Filters.Fam_Archive.Checked = True Then fnt(1) : CR(1) : Cl(2) : TX("Family Condition = Archived")

        fnt(1) : Cl(1) : CR(2) : TX("Step 2 - A individual must have one of the following 'Individual' conditions applied to them to pass through")
        If Format_Filters.In_Active.Checked = True Then fnt(1) : Cl(2) : CR(1) : TX("Individual Condition = Active")
        If Format_Filters.In_Privacy.Checked = True Then fnt(1) : Cl(2) : CR(1) : TX("Individual Condition = Privacy")
        If Format_Filters.In_Prospect.Checked = True Then fnt(1) : Cl(2) : CR(1) : TX("Individual Condition = Prospect")
        If Format_Filters.In_Archive.Checked = True Then fnt(1) : Cl(2) : CR(1) : TX("Individual Condition = Archived")
        If Format_Filters.In_Contacts.Checked = True Then fnt(1) : Cl(2) : CR(1) : TX("Individual Condition = Contact")
        If Format_Filters.In_Deceased.Checked = True Then fnt(1) : Cl(2) : CR(1) : TX("Individual Condition = Deceased")


        ' Format_Filter_More_Active gates gender, adult or child, school year, alphabetical and
        ' marital status here, and the family-position section at the end. The alphabetical and
        ' marital flags are read only inside this block.
        If Format_Filter_More_Active = True Then
            ' Each checked gender box gets its own step number, so two checked boxes produce two
            ' consecutive steps.
            If Format_Filters_More.Gender_option.Checked = True Then
                If Format_Filters_More.Gender_UnKnown.Checked = True Then
                    fnt(1) : Cl(1) : CR(2)
                    step1 += 1
                    TX("Step " & step1 & " - A individual must have their Gender status set to Unknown")
                End If
                If Format_Filters_More.Gender_Male.Checked = True Then
                    fnt(1) : Cl(1) : CR(2)
                    step1 += 1
                    TX("Step " & step1 & " - A individual must have their Gender status set to Male")
                End If
                If Format_Filters_More.Gender_Female.Checked = True Then
                    fnt(1) : Cl(1) : CR(2)
                    step1 += 1
                    TX("Step " & step1 & " - A individual must have their Gender status set to Female")
                End If
            End If

            If Format_Filters_More.Adult_child_option.Checked = True Then
                If Format_Filters_More.Adult_Find.Checked = True Then
                    fnt(1) : Cl(1) : CR(2)
                    step1 += 1
                    TX("Step " & step1 & " - A individual must be an Adult")
                    fnt(1) : Cl(2) : CR(1)
                    ' The adult and child lines share Adult_Age_Begins_at and Todays_Date. With a
                    ' value of 18, an adult is 18 or older and a child is younger than 18, both
                    ' counted as of the date shown.
                    TX("Adult age is determined by a person being " & Format_Filters_More.Adult_Age_Begins_at.Value & " or older based on today's date being " & Date_Short_Time(Format_Filters_More.Todays_Date.Value))
                    fnt(1) : Cl(2) : CR(1)
                    TX("If a person doesn't have a birth date entered they will will then be classed as a adult if they are in the adult position of a family file")
                End If
                If Format_Filters_More.child_Find.Checked = True Then
                    fnt(1) : Cl(1) : CR(2)
                    step1 += 1
                    TX("Step " & step1 & " - A individual must be an Child")
                    fnt(1) : Cl(2) : CR(1)
                    TX("Child age is determined by a person being younger than " & Format_Filters_More.Adult_Age_Begins_at.Value & " based on today's date being " & Date_Short_Time(Format_Filters_More.Todays_Date.Value))
                    fnt(1) : Cl(2) : CR(1)
                    TX("If a person doesn't have a birth date entered they will will then be classed as a child if they are in the child position of a family file")
                End If
            End If

            ' School year bounds are the two numeric controls' Value, printed as they stand.
            If Format_Filters_More.school_year_option.Checked = True Then
                fnt(1) : Cl(1) : CR(2)
                step1 += 1
                TX("Step " & step1 & " - A individual must be in a school year between the year " & Format_Filters_More.school_from.Value & " and " & Format_Filters_More.school_to.Value)
            End If

            If Format_Alphabetical_active = True Then
                fnt(1) : Cl(1) : CR(2)
                step1 += 1
                TX("Step " & step1 & " - A individual must have a their surname between the letters " & Format_Filters_More.Alpha_lower.Text & " and " & Format_Filters_More.Alpha_upper.Text)
            End If

            If Format_Marital_Status = True Then
                fnt(1) : Cl(1) : CR(2)
                step1 += 1
                ' SelectedItem.ToString throws if no marital option is selected, which sends the
                ' error to the Load handler.
                TX("Step " & step1 & " - A individual must have a marital status of " & Format_Filters_More.Marital_option.SelectedItem.ToString)
                ' Only index 0 adds the age lines, which use Single_age and Single_date rather
                ' than the adult-or-child settings.
                If Format_Filters_More.Marital_option.SelectedIndex = 0 Then
                    fnt(1) : Cl(2) : CR(1)
                    TX("Adult age is determined by a person being " & Format_Filters_More.Single_age.Value & " or older based on today's date being " & Date_Short_Time(Format_Filters_More.Single_date.Value))
                    fnt(1) : Cl(2) : CR(1)
                    TX("If a person doesn't have a birth date entered they will will then be classed as a adult if they are in the adult position of a family file")
                End If
                fnt(1) : Cl(2) : CR(1)
                TX("A person's 'Marital Status' is determined by an analysis of the family file")
            End If
        End If

        ' Mapping is gated by Format_mapping rather than the More flag, even though it reads
        ' Format_Filters_More controls.
        If Format_mapping = True Then
            If Format_Filters_More.Find_on_map.Checked = True Then
                fnt(1) : Cl(1) : CR(2)
                step1 += 1
                ' The map number and coordinates are joined as typed, with no checks, so empty
                ' boxes produce empty gaps in the sentence.
                TX("Step " & step1 & " - A family's address must reside within a map number of " & Format_Filters_More.find_map.Text & " and between Co ordinates " & Format_Filters_More.find_map_co1.Text & " & " & Format_Filters_More.Find_map_co2.Text)
            End If

            If Format_Filters_More.Find_on_distance.Checked = True Then
                fnt(1) : Cl(1) : CR(2)
                step1 += 1
                TX("Step " & step1 & " - A family's address must be from " & Format_Filters_More.find_distance_km_from.Text & " to " & Format_Filters_More.Find_distance_km_to.Text & " Km from the map number " & Format_Filters_More.Find_distance_Map.Text & " with a reference of " & Format_Filters_More.Find_distance_Ref.Text)
                ' Add_distance adds a black follow-up line under the distance step without taking
                ' a step number of its own.
                If Format_Filters_More.Add_distance.Checked = True Then
                    fnt(1) : Cl(1) : CR(1)
                    TX("The option for placing the actual distance from the reference point with the family's surname has been chosen")
                End If
            End If
        End If

        ' The with-data and without-data lists each become a step only when at least one item is
        ' checked, and each checked item is then listed on its own line.
        If Format_Filter_data_Active = True Then
            If Format_Filters_Data.withdata.CheckedItems.Count > 0 Then
                fnt(1) : Cl(1) : CR(2)
                step1 += 1
                TX("Step " & step1 & " - A person MUST have the following data on them within their family file")
                fnt(1) : Cl(2)
                Dim amt As Integer
                For Each itm In Format_Filters_Data.withdata.CheckedItems
                    fnt(1) : Cl(2) : CR(1)
                    ' IndexOf finds the checked item's position, and its text is read back from
                    ' Items at that position. When items compare equal, the first one's text is
                    ' the one used.
                    amt = Format_Filters_Data.withdata.Items.IndexOf(itm)
                    TX(Format_Filters_Data.withdata.Items.Item(amt).ToString)
                Next
            End If

            If Format_Filters_Data.withoutdata.CheckedItems.Count > 0 Then
                fnt(1) : Cl(1) : CR(2)
                step1 += 1
                TX("Step " & step1 & " - A person must 'NOT' have the following data on them within their family file")
                fnt(1) : Cl(2)
                Dim amt As Integer
                For Each itm In Format_Filters_Data.withoutdata.CheckedItems
                    fnt(1) : Cl(2) : CR(1)
                    amt = Format_Filters_Data.withoutdata.Items.IndexOf(itm)
                    TX(Format_Filters_Data.withoutdata.Items.Item(amt).ToString)
                Next
            End If
        End If

        ' Complex search adds a step with three black explanatory lines rather than the usual
        ' blue-violet detail colour.
        If complex_filtering = True Then
            fnt(1) : Cl(1) : CR(2)
            step1 += 1
            TX("Step " & step1 & " - Complex Search has been chosen")
            fnt(1) : Cl(1) : CR(1)
            TX("Complex Search is only required when too many filters have been chosen in Standard Search mode.")
            fnt(1) : Cl(1) : CR(1)
            TX("Complex Search is the slowest search but is able to handle many more different filter combinations.")
            fnt(1) : Cl(1) : CR(1)
            TX("The program will inform when Complex Search is required. Use Standard Search as the norm.")
        End If

        ' The four group lists always go in this order: Or-Plus, Or-Minus, And-Plus, And-Minus.
        ' Each takes a step only if it holds items, and the third argument picks the heading
        ' wording.
        Find_filters_Selection(step1, Format_Filters.List_Or_Plus, 1)
        Find_filters_Selection(step1, Format_Filters.List_Or_Minus, 2)
        Find_filters_Selection(step1, Format_Filters.List_And_Plus, 3)
        Find_filters_Selection(step1, Format_Filters.List_And_Minus, 4)

        ' Tagging comes after the group lists, so its step number follows theirs.
        If Format_Filter_Tagging_Active = True Then
            Display_Tagging(step1)
        End If

        ' Family position is written last, so when it applies it always carries the highest step
        ' number.
        If Format_Filter_More_Active = True Then
            If Format_Filters_More.Family_position_load.Checked = True Then
                If Format_Filters_More.Load_adults.Checked = True Then
                    fnt(1) : Cl(1) : CR(2)
                    step1 += 1
                    TX("Step " & step1 & " - If a child passes through the filters then ignore the child and get the child's parents to pass through the filters")
                    fnt(1) : Cl(2) : CR(1)
                    TX("A child is determined by them being in a child position in the family file")
                    fnt(1) : Cl(2) : CR(1)
                    TX("Adults are determined by them being in the adult position of the family file")
                End If
                If Format_Filters_More.Load_children.Checked = True Then
                    fnt(1) : Cl(1) : CR(2)
                    step1 += 1
                    TX("Step " & step1 & " - If a adult passes through the filters then ignore the adult and get all the children in the family file to pass through the filters")
                    fnt(1) : Cl(2) : CR(1)
                    TX("A adult is determined by them being in a adult position in the family file")
                    fnt(1) : Cl(2) : CR(1)
                    TX("Children are determined by them being in the child position of the family file")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' When called, it always adds one step and writes a heading, even if no member is checked.
    ''' Include_option picks between the allow and deny wording.
    ''' </summary>
    Public Sub Display_Tagging(ByRef [step] As Integer)
        fnt(1) : Cl(1) : CR(2)
        [step] += 1
        If Format_Filters_Tagging.Include_option.Checked = True Then
            TX("Step " & [step] & " - Only the following people who have been tagged will be allowed to pass through the filters")
        Else
            TX("Step " & [step] & " - Do not allow the following people who have been tagged to pass through the filters")
        End If

        Dim lsta As String
        ' Walks every item by index and prints the text of each checked one on its own line.
        For pp = 0 To Format_Filters_Tagging.Available_Members.Items.Count - 1
            If Format_Filters_Tagging.Available_Members.GetItemChecked(pp) = True Then
                fnt(1) : Cl(2) : CR(1)
                lsta = Format_Filters_Tagging.Available_Members.Items.Item(pp).ToString
                TX(lsta)
            End If
        Next
    End Sub
    ''' <summary>
    ''' An empty list writes nothing and leaves step unchanged. Otherwise it adds one step, writes a
    ''' heading chosen by typ, and then writes one line per list item.
    ''' </summary>
    Public Sub Find_filters_Selection(ByRef [step] As Integer, Filter_list As ListBox, ByVal typ As Integer)
        If Filter_list.Items.Count <> 0 Then
            fnt(1) : Cl(1) : CR(2)
            [step] += 1
            Select Case typ
                Case 1
                    TX("Step " & [step] & " - A person MUST BE in at least one of the following groups")
                Case 2
                    TX("Step " & [step] & " - A person MUST NOT BE in at least one of the following groups")
                Case 3
                    TX("Step " & [step] & " - A person MUST BE in ALL of the following groups")
                Case 4
                    TX("Step " & [step] & " - A person MUST NOT BE in ALL of the following groups")
            End Select

            For i = 0 To Filter_list.Items.Count - 1
                ' Each item is described by the values ListItemD5 returns for fields 1, 3, 4 and
                ' 5. Field 1 picks the label, field 3 picks a qualifier suffix for some labels,
                ' field 4 gives a flexi description and field 5 gives the value shown.
                Dim typ1 As Integer = ListItemD5(Filter_list, 1, i)
                Dim ss As Integer = ListItemD5(Filter_list, 3, i)
                Dim flex1 As String = ListItemD5(Filter_list, 4, i)
                Dim filt1 As String = ListItemD5(Filter_list, 5, i)

                ' The line break is inserted before the Select, so a typ1 outside 1 to 16 still
                ' leaves an empty line.
                fnt(1) : Cl(2) : CR(1)

                Select Case typ1
                    Case 1
                        TX("Status = " & filt1)
                    Case 2
                        TX("Individual Group = " & filt1)
                    Case 3
                        TX("Active Ministry = " & filt1)
                    Case 4
                        TX("Potential Ministry = " & filt1)
                    Case 5
                        ' An ss of 1 or any value other than 2 or 3 adds no suffix. For example,
                        ' filt1 "X" with ss 3 gives "Individual Date = X (Must also BE tagged)".
                        Dim ss1 As String = ""
                        If ss = 1 Then ss1 = ""
                        If ss = 2 Then ss1 = " (Must also NOT be tagged)"
                        If ss = 3 Then ss1 = " (Must also BE tagged)"
                        TX("Individual Date = " & filt1 & ss1)
                    Case 6
                        Dim ss1 As String = ""
                        Dim flexi_String As String = ""
                        If ss = 1 Then ss1 = ""
                        If ss = 2 Then ss1 = " (Must also NOT be tagged)"
                        If ss = 3 Then ss1 = " (Must also BE tagged)"
                        ' The flexi suffix is added only when flex1 is non-empty; Len of Nothing
                        ' is 0 in VB, so a missing value adds nothing as well.
                        If Len(flex1) > 0 Then
                            flexi_String = " (Must also have a flexi description = " & flex1 & ")"
                        End If
                        TX("Flexi Field = " & filt1 & ss1 & flexi_String)
                    Case 7
                        TX("Family Group = " & filt1)
                    Case 8
                        Dim ss1 As String = ""
                        If ss = 1 Then ss1 = ""
                        If ss = 2 Then ss1 = " (Must also NOT be tagged)"
                        If ss = 3 Then ss1 = " (Must also BE tagged)"
                        TX("Family Date = " & filt1 & ss1)
                    Case 9
                        TX("Occupation = " & filt1)
                    Case 10
                        TX("Suburb = " & filt1)
                    Case 11
                        Dim ss1 As String = ""
                        If ss = 1 Then ss1 = ""
                        ' For Medical, ss selects a medical-notes requirement instead of a tagging
                        ' one.
                        If ss = 2 Then ss1 = " (Must also have NO medical notes attached)"
                        If ss = 3 Then ss1 = " (Must also HAVE medical notes attached)"
                        TX("Medical = " & filt1 & ss1)
                    Case 12
                        TX("Relationship = " & filt1)
                    Case 13
                        TX("Individual Condition = " & filt1)
                    Case 14
                        TX("Family Condition = " & filt1)
                    Case 15
                        TX("SMS List = " & filt1)
                    Case 16
                        TX("Email List = " & filt1)
                End Select
            Next
        End If
    End Sub
    ''' <summary>
    ''' Moves the caret to the end and replaces the empty selection there with txt, so the report
    ''' only ever grows at its end.
    ''' </summary>
    Private Sub TX(ByVal txt As String)
        TXText.Selection.Start = Len(TXText.Text)
        TXText.Selection.Text = txt
    End Sub
    ''' <summary>
    ''' Sizes go from smallest for case 1 to largest for case 3, all in Arial; any other value moves
    ''' the caret without changing the font.
    ''' </summary>
    Private Sub fnt(ByVal typ As Integer)
        TXText.Selection.Start = Len(TXText.Text)
        Select Case typ
            Case 1 'Normal text
                TXText.Selection.FontName = "Arial"
                TXText.Selection.FontSize = 220
            Case 2 'Heading text
                TXText.Selection.FontName = "Arial"
                TXText.Selection.FontSize = 350
            Case 3 'Title text
                TXText.Selection.FontName = "Arial"
                TXText.Selection.FontSize = 430
        End Select
    End Sub
    ''' <summary>
    ''' Black is used for headings and steps, BlueViolet for detail lines, and Navy for titles and
    ''' notes; any other value only moves the caret.
    ''' </summary>
    Private Sub Cl(ByVal typ As Integer)
        TXText.Selection.Start = Len(TXText.Text)
        Select Case typ
            Case 1 'Normal text
                TXText.Selection.ForeColor = Color.Black
            Case 2 'Heading 1 text
                TXText.Selection.ForeColor = Color.BlueViolet
            Case 3 'Title and Heading 2 text
                TXText.Selection.ForeColor = Color.Navy
        End Select
    End Sub
    ''' <summary>
    ''' CR does not move the caret itself. Each caller places it after fnt, Cl or TX, which leave
    ''' the caret at the end.
    ''' </summary>
    Private Sub CR(ByVal cnt As Integer)
        For q = 1 To cnt
            TXText.Selection.Text = vbNewLine
        Next
    End Sub
    ''' <summary>
    ''' Unlike fnt and Cl, Styl does not move the caret, so it applies wherever the previous call
    ''' left it; a value outside 1 to 4 changes nothing.
    ''' </summary>
    Private Sub Styl(ByVal type As Integer)
        'styles; 1 = normal, 2 = bold, 3 = italic, 4 = bolditalic
        Select Case type
            Case 1
                TXText.Selection.Bold = False
                TXText.Selection.Italic = False
            Case 2
                TXText.Selection.Bold = True
                TXText.Selection.Italic = False
            Case 3
                TXText.Selection.Bold = False
                TXText.Selection.Italic = True
            Case 4
                TXText.Selection.Bold = True
                TXText.Selection.Italic = True
        End Select
    End Sub

    ''' <summary>
    ''' Prints the whole text box, passing a fixed document title to Print.
    ''' </summary>
    Private Sub Btn_Print_Click(sender As Object, e As EventArgs) Handles Btn_Print.Click
        TXText.Print("Pastoral Care Document")
    End Sub

    Private Sub Button_Bar_Click(sender As Object, e As EventArgs) Handles Button_Bar.Click

    End Sub

    Private Sub TXText_Click(sender As Object, e As EventArgs) Handles TXText.Click

    End Sub
End Class
