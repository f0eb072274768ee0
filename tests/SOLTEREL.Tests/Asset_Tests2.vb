''' <summary>The Asset Manager's depreciation, who holds an asset, its reports (entry 49) and the Asset Setup (entry 53), in Areas_Host from 002's start.</summary>
Public Class Asset_Tests2
    Private Shared Function With_Assets(ParamArray assets As String()) As Areas_Run
        Dim run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith'), (2, 'Brown')")
        For Each asset In assets ' id|title|value|used by|acquisition
            Dim a = asset.Split("|"c)
            run.Execute("INSERT INTO [tbl_asset] ([Asset_Id], [Asset], [Asset_Value], [Used_BY], [Acquisition]) VALUES (?, ?, ?, ?, ?)", CInt(a(0)), a(1), CDec(a(2)), a(3), a(4))
        Next
        Return run
    End Function

    Private Shared Sub Ran(output As String)
        Assert.False(output.Contains("ERROR") OrElse output.Contains("EXCEPTION") OrElse Not output.Contains("DONE"), output)
    End Sub

    Private Shared Function Values(run As Areas_Run) As String()
        Return run.Query("SELECT [Asset_Id], [Asset_Value] FROM [tbl_asset] ORDER BY [Asset_Id]").Select(Function(r) CStr(r(0) & " " & r(1))).ToArray()
    End Function

    <Fact>
    Public Sub Depreciation_reduces_the_tagged_assets_by_the_percentage_and_writes_off_those_below_the_limit()
        Using run = With_Assets("1|Projector|200||", "2|Lectern|50||")
            Dim output = run.Run(49, "depreciate", "tag", "|50|100|D", "10|50|100|D")
            Ran(output)
            Assert.Contains("MESSAGE Please enter a percentage value greater than 0%", output) ' an empty percentage is refused
            Assert.Contains("MESSAGE Please confirm you wish to Depreciate 2 Asset items", output)
            Assert.Contains("MESSAGE All Depreciation changes are now completed", output)
            Assert.Contains("RELOADED Lectern=$0.00@|Projector=$180.00@", output)
            Assert.Equal({"1 180", "2 0"}, Values(run))
        End Using
    End Sub

    <Fact>
    Public Sub Depreciation_needs_a_tagged_asset_appreciates_rounded_and_writes_off_assets_older_than_the_age_given()
        Using run = With_Assets("1|Chairs|99||2025-06-01", "2|Organ|1000||2010-06-01")
            Dim output = run.Run(49, "depreciate", "10|1|5|D", "tag", "15|1|5|A|R", "10|1|5|D")
            Ran(output)
            Assert.Contains("MESSAGE Please Tag at least one Asset for changing the Depreciation amount", output)
            Assert.Contains("MESSAGE Please confirm you wish to Appreciate 2 Asset items", output)
            Assert.Equal({"1 102.6", "2 0"}, Values(run)) ' 99 + 15% rounded to 114, less 10%; the organ, 16 years old, written off
        End Using
    End Sub

    <Fact>
    Public Sub Depreciation_with_the_acquisition_age_left_empty_changes_no_asset()
        Using run = With_Assets("1|Chairs|99||2025-06-01")
            Dim output = run.Run(49, "depreciate", "tag", "10|1||D")
            Assert.Contains("ERROR Asset Depreciate", output)
            Assert.DoesNotContain("MESSAGE All Depreciation changes are now completed", output)
            Assert.Equal({"1 99"}, Values(run))
        End Using
    End Sub

    <Fact>
    Public Sub Find_People_gives_a_new_asset_its_holder_and_lists_the_assets_that_the_person_chosen_holds()
        Using run = With_Assets("1|Projector|200|John Smith|", "2|Lectern|50|Ann Brown|", "3|Hymn Book|10||")
            Dim output = run.Run(49, "holders", "+Hymnals|Brown Ann", "Smith John", "@Ann Brown", "Smith Mary")
            Ran(output)
            Assert.Contains("HOLDING John Smith|Ann Brown", output) ' the people holding assets, each once
            Assert.DoesNotContain("Ann Brown|Ann Brown", output)
            Assert.Contains("USED BY John Smith", output)
            Assert.Contains("HELD Projector=$200.00@John Smith", output)
            Assert.Contains("ADD Hymnals USED BY Ann Brown", output) ' a new asset's holder found with Find People
            Assert.Contains("HELD Hymnals=$0.00@Ann Brown|Lectern=$50.00@Ann Brown", output)
            Assert.Contains("MESSAGE No Assets are available to be displayed.", output) ' Mary holds none
        End Using
    End Sub

    <Fact>
    Public Sub Full_Asset_Report_prints_each_asset_with_the_fields_ticked_and_filters_by_who_holds_it()
        Using run = With_Assets("1|Projector|200|John Smith|", "2|Lectern|50|Ann Brown|")
            Dim output = run.Run(49, "asset reports", "R1401||", "R1401|@Ann Brown|Value,Notes")
            Ran(output)
            Dim pages = output.Split({vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("PAGE ")).ToArray()
            Assert.Equal(2, pages.Length)
            Assert.Contains("USED BY Ann Brown", output) ' Find People of the report's filter
            Assert.Contains("Projector", pages(0))
            Assert.Contains("Used By: John Smith", pages(0))
            Assert.Contains("Value: 200", pages(0))
            Assert.Contains("Lectern", pages(1))
            Assert.DoesNotContain("Projector", pages(1))
            Assert.DoesNotContain("Value:", pages(1))
        End Using
    End Sub

    <Fact>
    Public Sub Full_Asset_Report_with_Pre_Tag_prints_every_asset_ticked_in_the_tag_list_the_first_included()
        Using run As New Areas_Run({"Smith", "John"})
            Ran(run.Run(49, "assets", "", "Projector", "Lectern")) ' made in the Asset Manager
            Dim output = run.Run(49, "asset reports", "R1401||||PreTag_assets=True")
            Ran(output)
            Dim page = output.Split({vbLf}, StringSplitOptions.None).Single(Function(l) l.StartsWith("PAGE ")) ' Lectern, the tag list's first row, among them
            Assert.Contains("Lectern", page)
            Assert.Contains("Projector", page)
        End Using
    End Sub

    <Fact>
    Public Sub Asset_Tag_Labels_print_a_label_for_every_asset_ticked_in_the_label_choice_the_first_included()
        Using run As New Areas_Run({"Smith", "John"})
            Assert.DoesNotContain("ERROR", run.Run(33, "mailing label", "Asset Tags")) ' made in Global Settings > Mailing Labels
            Ran(run.Run(49, "assets", "", "Projector", "Lectern")) ' made in the Asset Manager
            Dim output = run.Run(49, "asset reports", "R1416")
            Ran(output)
            Dim page = output.Split({vbLf}, StringSplitOptions.None).Single(Function(l) l.StartsWith("PAGE ")) ' Lectern, the label choice's first row, among them
            Assert.Contains("Lectern", page)
            Assert.Contains("Projector", page)
        End Using
    End Sub

    <Fact>
    Public Sub Full_Asset_Report_with_Pre_Tag_after_Asset_Tag_Labels_lists_and_prints_every_asset_ticked()
        Using run As New Areas_Run({"Smith", "John"})
            Assert.DoesNotContain("ERROR", run.Run(33, "mailing label", "Asset Tags"))
            Ran(run.Run(49, "assets", "", "Projector", "Lectern"))
            Dim output = run.Run(49, "asset reports", "R1416", "R1401||||PreTag_assets=True") ' both reports in one Asset Manager session
            Ran(output)
            Dim page = output.Split({vbLf}, StringSplitOptions.None).Last(Function(l) l.StartsWith("PAGE "))
            Assert.Contains("Lectern", page)
            Assert.Contains("Projector", page)
        End Using
    End Sub

    <Fact>
    Public Sub Asset_reports_need_a_column_chosen_list_the_compliance_due_total_by_category_and_value_and_need_labels_set_up()
        Using run = With_Assets("1|Projector|200|John Smith|", "2|Lectern|50|Ann Brown|", "3|Speaker|80||")
            run.Execute("INSERT INTO [tbl_asset_category_setup] ([Category_id], [Category]) VALUES (1, 'Audio'), (2, 'Furniture')")
            run.Execute("INSERT INTO [tbl_asset_compliance] ([asset_id], [Category_id]) VALUES (1, 1), (2, 2), (3, 1)") ' as Asset_Add saves the category
            run.Execute("UPDATE [tbl_asset_compliance] SET [Compliance] = '2099-06-01' WHERE [asset_id] = 2")
            run.Execute("UPDATE [tbl_asset_compliance] SET [Compliance] = '2026-01-05' WHERE [asset_id] = 1")
            Dim output = run.Run(49, "asset reports", "R1402|||Used By,Value", "R1414||||days_Alert=30", "R1411||", "R1415||", "R1416||")
            Ran(output)
            Dim pages = output.Split({vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("PAGE ")).ToArray()
            Assert.Equal(4, pages.Length)
            Assert.Contains("MESSAGE Please select at least one column to add a data field to before running the report.", output)
            Assert.Contains("Asset|Used By|Value|Lectern|$50.00|Ann Brown|Projector|$200.00|John Smith|Speaker|$80.00|", pages(0))
            Assert.Contains("|Projector|", pages(1)) ' due within 30 days (overdue); the lectern's is decades away, the speaker has none
            Assert.DoesNotContain("Lectern", pages(1))
            Assert.DoesNotContain("Speaker", pages(1))
            Assert.Contains("|Audio|2|$280.00|2|1|Furniture|1|$50.00|1|1|", pages(2))
            Assert.Contains("|$330.00|Total Value:|", pages(3))
            Assert.Contains("MESSAGE Labels are yet to be setup in the global setup area of Pastoral Care", output) ' tag labels: none set up, so only Cancel
            Assert.Contains("NO PROCESS", output)
        End Using
    End Sub

    <Fact>
    Public Sub Asset_reports_print_a_value_over_a_million_to_the_cent()
        Using run = With_Assets("1|Church Hall|1234567.89||")
            Dim output = run.Run(49, "asset reports", "R1402|||Value", "R1404|||Value", "R1415||")
            Ran(output)
            Dim pages = output.Split({vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("PAGE ")).ToArray()
            Assert.Equal(3, pages.Length)
            Assert.All(pages, Sub(page) Assert.Contains("$1,234,567.89", page))
        End Using
    End Sub

    <Fact>
    Public Sub An_asset_added_with_its_next_compliance_shows_it_the_compliance_report_lists_it_when_due_and_an_edit_keeps_it()
        Using run As New Areas_Run({"Smith", "John"})
            Dim soon = Today.AddDays(10).ToString("MM/dd/yyyy"), later = Today.AddDays(200).ToString("MM/dd/yyyy")
            Dim output = run.Run(49, "asset compliance", "Projector|" & soon, "Lectern|" & later)
            Ran(output)
            Assert.Contains("DUE Lectern=" & later & "|Projector=" & soon, output) ' each asset's Compliance, as the grid shows it
            Assert.Contains("EDIT Lectern next compliance " & later, output)
            Assert.Contains("KEPT Lectern=" & later & "|Projector=" & soon, output) ' the Update wrote back the empty box
            Dim page = output.Split({vbLf}, StringSplitOptions.None).Single(Function(l) l.StartsWith("PAGE "))
            Assert.Contains("|Projector|", page) ' due within 30 days
            Assert.Contains(soon, page)
            Assert.DoesNotContain("Lectern", page)
        End Using
    End Sub

    <Fact>
    Public Sub Asset_Setup_adds_categories_locations_and_statuses_and_refuses_to_delete_with_none_chosen()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output = run.Run(53, "setup", "0|Audio", "0|  ", "0|Furniture", "1|Hall", "2|In use", "delete")
            Ran(output)
            Assert.Contains("LIST 0 Audio|Furniture", output) ' the blank entry is not added
            Assert.Contains("LIST 1 Hall", output)
            Assert.Contains("LIST 2 In use", output)
            Assert.Contains("MESSAGE Please select which item that you wish to remove first", output)
            Assert.Equal({"1 Audio", "2 Furniture"}, run.Query("SELECT [Category_id], [Category] FROM [tbl_asset_category_setup] ORDER BY [Category_id]").Select(Function(r) String.Join(" ", r)))
        End Using
    End Sub

    <Fact>
    Public Sub An_asset_added_under_a_category_shows_it_and_loads_with_that_category_ticked()
        Using run As New Areas_Run({"Smith", "John"})
            run.Run(53, "setup", "0|Audio", "0|Furniture")
            Dim output = run.Run(49, "category", "Projector|Audio")
            Ran(output)
            Assert.True(output.Contains("FILED Projector=Audio"), output)
        End Using
    End Sub

    <Fact>
    Public Sub Stocktake_marks_the_assets_located_refuses_a_date_used_and_its_report_lists_each_asset()
        Using run = With_Assets("1|Projector|200|John Smith|", "2|Lectern|50|Ann Brown|")
            run.Execute("UPDATE [tbl_asset] SET [added] = ?", Today.AddDays(-30))
            Dim output = run.Run(49, "stocktake", "Projector")
            Ran(output)
            Assert.Contains("STOCK Lectern=0|Projector=True", output) ' the projector marked Located with Enter
            Assert.Contains("MESSAGE Stocktake records have been saved", output)
            Assert.Contains("MESSAGE This date has already been used.", output) ' a second stocktake of the same date refused
            Assert.Equal({"1"}, run.Query("SELECT [Asset_id] FROM [tbl_Asset_Stock]").Select(Function(r) CStr(r(0))))
            Assert.Contains("|Asset|Located|Lectern|[ ] |Projector|[x] |1|Total Assets Located:|Total Not Located:|1|Page: 1", output)
        End Using
    End Sub
End Class
