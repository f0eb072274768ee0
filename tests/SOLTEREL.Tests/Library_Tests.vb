''' <summary>
''' The Library Manager (main-menu entry "Library Manager"), run in Areas_Host from 002's start on a library
''' with two assets: lent by bar code (Multiple Borrow) to a member's card, then returned by bar code.
''' </summary>
Public Class Library_Tests

    <Fact>
    Public Sub Two_assets_are_lent_by_bar_code_to_the_card_scanned_first_then_one_is_returned()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
            run.Execute("INSERT INTO [tbl_library_name] ([library_ID], [library_name], [borrow_amount], [Position1]) VALUES (1, 'Church Library', 5, 1)")
            run.Execute("INSERT INTO [tbl_library_resource] ([library_id], [resource_id], [resource], [borrowing_period]) VALUES (1, 1, 'Books', 14)")
            run.Execute("INSERT INTO [tbl_library_asset] ([Asset_id], [Library_id], [resource_id], [Title], [loan_days], [Status]) VALUES (1, 1, 1, 'Bible Atlas', '14', 1)")
            run.Execute("INSERT INTO [tbl_library_asset] ([Asset_id], [Library_id], [resource_id], [Title], [loan_days], [Status]) VALUES (2, 1, 1, 'Hymn Book', '7', 1)")

            Dim lent As String = run.Run(8, "lend", "1X", "1P", "1X", "2X", "1X")
            Assert.False(lent.Contains("ERROR") OrElse lent.Contains("EXCEPTION"), lent)
            Assert.True(lent.Contains("LOADED 1 people, 2 assets, 2 to lend, bar codes True"), lent)
            Assert.DoesNotContain("SCAN 2X | John Smith | Scan", lent)
            Assert.Contains("SCAN 1X |  | Scan the borrower's card first", lent) ' an asset before any card is refused
            Assert.Contains("SCAN 1P | John Smith |", lent)
            Assert.Contains("SCAN 1X | John Smith | 'Bible Atlas' is already on loan", lent)
            Assert.Equal({"1 1 14", "2 1 7"}, run.Query("SELECT [asset_id], [person_id], [loan_days] FROM [tbl_library_loan] ORDER BY [asset_id]").Select(Function(r) String.Join(" ", r)))
            Assert.Equal({"1 2", "2 2"}, run.Query("SELECT [Asset_id], [Status] FROM [tbl_library_asset] ORDER BY [Asset_id]").Select(Function(r) String.Join(" ", r)))

            Dim returned As String = run.Run(8, "return", "2X")
            Assert.DoesNotContain("ERROR", returned)
            Assert.Contains("SCAN 2X |  | Hymn Book", returned)
            Assert.Equal({"1"}, run.Query("SELECT [asset_id] FROM [tbl_library_loan]").Select(Function(r) CStr(r(0))))
        End Using
    End Sub

    <Fact>
    Public Sub Returned_asset_stays_on_hold_for_the_reserver_once_phoned()
        Using run As New Areas_Run({"Smith", "John", "Mary"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
            run.Execute("INSERT INTO [tbl_library_name] ([library_ID], [library_name], [borrow_amount], [Position1]) VALUES (1, 'Church Library', 5, 1)")
            run.Execute("INSERT INTO [tbl_library_resource] ([library_id], [resource_id], [resource], [borrowing_period]) VALUES (1, 1, 'Books', 14)")
            run.Execute("INSERT INTO [tbl_library_asset] ([Asset_id], [Library_id], [resource_id], [Title], [loan_days], [Status]) VALUES (1, 1, 1, 'Bible Atlas', '14', 2)")
            run.Execute("INSERT INTO [tbl_library_loan] ([asset_id], [person_id], [Loan_Date], [loan_days]) VALUES (1, 1, ?, 14)", Today)
            run.Execute("INSERT INTO [tbl_library_on_hold] ([asset_id], [Person_id], [on_hold_date]) VALUES (1, 2, ?)", Today) ' as Reserve saves it
            Dim output As String = run.Run(8, "return", "1X")
            Assert.False(output.Contains("ERROR") OrElse output.Contains("EXCEPTION"), output)
            Assert.Contains("RESERVED Mary Smith", output) ' the reservation shown as the asset comes back
            Assert.Contains("MESSAGE Success - Asset Bible Atlas has been returned and the person who has it reserved has been notified", output)
            Assert.Equal("3", CStr(run.Query("SELECT [Status] FROM [tbl_library_asset]").Single()(0))) ' On Hold, not back on the shelf
            Assert.Empty(run.Query("SELECT * FROM [tbl_library_loan]"))
            Assert.False(IsDBNull(run.Query("SELECT [phone_call] FROM [tbl_library_on_hold]").Single()(0)))
        End Using
    End Sub

    <Fact>
    Public Sub An_asset_on_loan_is_reserved_and_each_person_s_lists_and_the_counters_show_it()
        Using run As New Areas_Run({"Smith", "John", "Mary"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
            run.Execute("INSERT INTO [tbl_library_name] ([library_ID], [library_name], [borrow_amount], [Position1]) VALUES (1, 'Church Library', 5, 1)")
            run.Execute("INSERT INTO [tbl_library_resource] ([library_id], [resource_id], [resource], [borrowing_period]) VALUES (1, 1, 'Books', 14)")
            run.Execute("INSERT INTO [tbl_library_asset] ([Asset_id], [Library_id], [resource_id], [Title], [loan_days], [Status]) VALUES (1, 1, 1, 'Bible Atlas', '14', 1)")
            Dim output As String = run.Run(8, "loan reserve", "Smith John", "Smith Mary")
            Assert.False(output.Contains("ERROR") OrElse output.Contains("EXCEPTION"), output)
            Assert.Contains("PERIOD 14", output) ' the asset's own loan days
            Assert.Contains("MESSAGE Asset 'Bible Atlas' has now been loaned to John Smith", output)
            Assert.Contains("MESSAGE The asset 'Bible Atlas' has now been 'Reserved' for Mary Smith.    Currently this asset is on loan to John Smith and is due back on the ", output)
            Assert.Contains("LISTS Smith John | Bible Atlas | ", output)
            Assert.Contains("LISTS Smith Mary |  | Bible Atlas", output)
            Assert.Contains("COUNTERS 1 1", output)
            Assert.True(output.Contains("MANAGE Loans Bible Atlas John Smith"), output) ' Manage: the loan and the reservation, each with its person's name
            Assert.Contains("MANAGE reserved Bible Atlas Mary Smith 1", output) ' and the reserver's family, whom SMS and Email reach
            Assert.Equal("1 2", String.Join(" ", run.Query("SELECT [asset_id], [Person_id] FROM [tbl_library_on_hold]").Single()))
        End Using
    End Sub

    ''' <summary>Two loans made in the Library Manager, of assets added in its catalogue (the first with a category), then Manage > Asset History.</summary>
    <Fact>
    Public Sub Asset_History_lists_each_loan_with_its_borrower_and_date()
        Using run As New Areas_Run({"Smith", "John", "Mary"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
            run.Execute("INSERT INTO [tbl_library_name] ([library_ID], [library_name], [borrow_amount], [Position1]) VALUES (1, 'Church Library', 5, 1)")
            run.Execute("INSERT INTO [tbl_library_resource] ([library_id], [resource_id], [resource], [borrowing_period]) VALUES (1, 1, 'Books', 14)")
            run.Execute("INSERT INTO [tbl_library_catagory] ([catagory_id], [library_id], [catagory], [Position1]) VALUES (1, 1, 'Maps', 1)")
            run.Run(8, "catalogue", "Bible Atlas|Maps", "Hymn Book", "Youth Games")
            Dim output As String = run.Run(8, "loans history", "Smith John|Bible Atlas", "Smith Mary|Hymn Book")
            Assert.False(output.Contains("ERROR") OrElse output.Contains("EXCEPTION"), output) ' "Column 'Preferred_Name_hidden' does not belong to table QRY_1."
            Assert.Contains("CATEGORIES Bible Atlas:Maps|Hymn Book:|Youth Games:" & vbLf, output) ' not the row before's Maps
            Dim day As String = Today.ToString("MM/dd/yyyy")
            Dim history = output.Split(CChar(vbLf)).Single(Function(l) l.StartsWith("MANAGE History ")).Substring(15).Split("|"c)
            Assert.Equal({"Bible Atlas John Smith " & day, "Hymn Book Mary Smith " & day}, history.OrderBy(Function(r) r)) ' the loans alone: Youth Games, never lent, is no row
        End Using
    End Sub

    <Fact>
    Public Sub The_category_filter_with_two_categories_loads_only_their_assets()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
            run.Execute("INSERT INTO [tbl_library_name] ([library_ID], [library_name], [borrow_amount], [Position1]) VALUES (1, 'Church Library', 5, 1)")
            run.Execute("INSERT INTO [tbl_library_resource] ([library_id], [resource_id], [resource], [borrowing_period]) VALUES (1, 1, 'Books', 14)")
            For Each asset In {"1 Maps Bible Atlas", "2 Hymns Hymn Book", "3 Youth Youth Games"}
                Dim part = asset.Split({" "c}, 3)
                run.Execute("INSERT INTO [tbl_library_catagory] ([catagory_id], [library_id], [catagory], [Position1]) VALUES (?, 1, ?, ?)", CInt(part(0)), part(1), CInt(part(0)))
                run.Execute("INSERT INTO [tbl_library_asset] ([Asset_id], [Library_id], [resource_id], [Title], [loan_days], [Status]) VALUES (?, 1, 1, ?, '14', 1)", CInt(part(0)), part(2))
                run.Execute("INSERT INTO [tbl_library_asset_catagory] ([asset_id], [catagory_id]) VALUES (?, ?)", CInt(part(0)), CInt(part(0))) ' the two ids, as the asset's Add saves them
            Next
            Dim output As String = run.Run(8, "category filter", "Maps", "Hymns")
            Assert.False(output.Contains("ERROR") OrElse output.Contains("EXCEPTION"), output)
            Assert.Contains("ALL Bible Atlas|Hymn Book|Youth Games / Maps|Hymns|Youth", output)
            Assert.Contains("FILTERED Bible Atlas|Hymn Book / Maps|Hymns", output)
        End Using
    End Sub

    <Fact>
    Public Sub The_loan_date_filter_loads_only_the_assets_lent_in_its_range()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
            run.Execute("INSERT INTO [tbl_library_name] ([library_ID], [library_name], [borrow_amount], [Position1]) VALUES (1, 'Church Library', 5, 1)")
            run.Execute("INSERT INTO [tbl_library_resource] ([library_id], [resource_id], [resource], [borrowing_period]) VALUES (1, 1, 'Books', 14)")
            For Each asset In {"1 20 Bible Atlas", "2 1 Hymn Book"} ' id, lent that many days ago, title
                Dim part = asset.Split({" "c}, 3)
                run.Execute("INSERT INTO [tbl_library_asset] ([Asset_id], [Library_id], [resource_id], [Title], [loan_days], [Status]) VALUES (?, 1, 1, ?, '30', 2)", CInt(part(0)), part(2))
                run.Execute("INSERT INTO [tbl_library_loan] ([asset_id], [person_id], [Loan_Date], [loan_days]) VALUES (?, 1, ?, 30)", CInt(part(0)), Today.AddDays(-CInt(part(1))))
            Next
            Dim output As String = run.Run(8, "loan date filter", "5")
            Assert.False(output.Contains("ERROR") OrElse output.Contains("EXCEPTION"), output)
            Assert.Contains("ALL Bible Atlas|Hymn Book", output)
            Assert.True(output.Contains("FILTERED Hymn Book /"), output) ' lent within the last five days
        End Using
    End Sub
End Class


''' <summary>The Library Manager's catalogue (Add), run in Areas_Host from 002's start.</summary>
Public Class Library_Catalogue_Tests
    <Fact>
    Public Sub Add_puts_each_titled_asset_in_the_catalogue()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
            run.Execute("INSERT INTO [tbl_library_name] ([library_ID], [library_name], [borrow_amount], [Position1]) VALUES (1, 'Church Library', 5, 1)")
            run.Execute("INSERT INTO [tbl_library_resource] ([library_id], [resource_id], [resource], [borrowing_period]) VALUES (1, 1, 'Books', 14)")
            Dim output As String = run.Run(8, "catalogue", "Bible Atlas", "Hymn Book")
            Assert.False(output.Contains("ERROR") OrElse output.Contains("EXCEPTION"), output)
            Assert.Contains("MESSAGE Please add a Title description before attempting to add this asset", output) ' an empty title is refused
            Assert.Contains("MESSAGE The Asset...    Hymn Book    Has been added to the Library", output)
            Assert.Equal({"1 1 1 Bible Atlas 14 1", "2 1 1 Hymn Book 14 1"}, run.Query("SELECT [Asset_id], [Library_id], [resource_id], [Title], [loan_days], [Status] FROM [tbl_library_asset] ORDER BY [Asset_id]").Select(Function(r) String.Join(" ", r)))
        End Using
    End Sub

    <Fact>
    Public Sub Search_finds_each_matching_title_in_turn()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
            run.Execute("INSERT INTO [tbl_library_name] ([library_ID], [library_name], [borrow_amount], [Position1]) VALUES (1, 'Church Library', 5, 1)")
            run.Execute("INSERT INTO [tbl_library_resource] ([library_id], [resource_id], [resource], [borrowing_period]) VALUES (1, 1, 'Books', 14)")
            For Each asset In {"1 Bible Atlas", "2 Hymn Book", "3 Bible Stories"}
                run.Execute("INSERT INTO [tbl_library_asset] ([Asset_id], [Library_id], [resource_id], [Title], [loan_days], [Status]) VALUES (?, 1, 1, ?, '14', 1)", CInt(asset.Split(" "c)(0)), asset.Substring(2))
            Next
            Dim output As String = run.Run(8, "search", "bible", "psalms")
            Assert.False(output.Contains("ERROR") OrElse output.Contains("EXCEPTION"), output)
            Assert.Contains("FIND bible 1 | Bible Atlas", output) ' Find, then Next: the matches in turn, Hymn Book passed over
            Assert.Contains("FIND bible 2 | Bible Stories", output)
            Assert.Contains("MESSAGE No items found", output.Substring(output.IndexOf("FIND bible 2"))) ' a title in no asset
        End Using
    End Sub
End Class
