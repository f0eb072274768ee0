''' <summary>
''' The Library Manager's reports (main-menu entry "Library Manager", its Reports list), run in Areas_Host from
''' 002's start on a library of two assets (one on loan and tagged for bar code printing): each report's pre-flight
''' filters ticked as a user ticks them, its pages read back.
''' </summary>
Public Class Library_Report_Tests
    Private Shared Function Library() As Areas_Run
        Dim run As New Areas_Run({"Smith", "John", "Mary"})
        run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname], [Primary_Name]) VALUES (1, 'Smith', 'John')")
        run.Execute("INSERT INTO [tbl_library_name] ([library_ID], [library_name], [borrow_amount], [Position1]) VALUES (1, 'Church Library', 5, 1)")
        run.Execute("INSERT INTO [tbl_library_resource] ([library_id], [resource_id], [resource], [borrowing_period]) VALUES (1, 1, 'Books', 14)")
        run.Execute("INSERT INTO [tbl_library_asset] ([Asset_id], [Library_id], [resource_id], [Title], [Author], [loan_days], [Status], [Bar_Code_print], [Borrowed_Amount]) VALUES (1, 1, 1, 'Bible Atlas', 'Adams', '14', 1, 0, 3)")
        run.Execute("INSERT INTO [tbl_library_asset] ([Asset_id], [Library_id], [resource_id], [Title], [Author], [loan_days], [Status], [Bar_Code_print], [Borrowed_Amount]) VALUES (2, 1, 1, 'Hymn Book', 'Baker', '7', 2, 1, 1)")
        Return run
    End Function

    Private Shared Sub No_Error(output As String)
        Assert.False(output.Contains("ERROR") OrElse output.Contains("EXCEPTION") OrElse Not output.Contains("DONE"), output)
    End Sub

    <Fact>
    Public Sub Catalogue_prints_each_asset_with_the_fields_ticked()
        Using run = Library()
            Dim output As String = run.Run(8, "library reports", "R1001|Author|Status|O_ID")
            No_Error(output)
            Assert.Contains("PAGE 1 Library Catalogue - Church Library|Bible Atlas|1|Author:|Status:|ID:|Adams|On Shelf|Hymn Book|2|Author:|Status:|ID:|Baker|On Loan|", output)
        End Using
    End Sub

    <Fact>
    Public Sub Barcode_reports_print_each_asset_with_its_bar_code()
        Using run = Library()
            Dim output As String = run.Run(8, "library reports", "R1013|Author|O_ID", "R1014|O_ID", "R1015|O_ID", "R1016|O_ID")
            No_Error(output)
            Assert.Contains("PAGE 1 Barcode Report 1 - Church Library|Bible Atlas|1|Author:|ID:|Adams|1X|Hymn Book|2|Author:|ID:|Baker|2X|", output)
            Assert.Contains("PAGE 1 Barcode Report 2 - Church Library|Bible Atlas|1|ID:|Asset Type:|Books|1X|Hymn Book|2|ID:|Asset Type:|Books|2X|", output)
            Assert.Contains("PAGE 1 Barcode Report 3 - Church Library|Bible Atlas|1|ID:|Asset Type:|Books|1X|Category:|Hymn Book|2|ID:|Asset Type:|Books|2X|", output)
            Assert.Contains("PAGE 1 Barcode Report 4 - Church Library|1|ID:|1X|2|ID:|2X|", output)
        End Using
    End Sub

    <Fact>
    Public Sub Name_tag_label_reports_print_a_bar_code_label_for_each_asset()
        Using run = Library()
            Dim global_file As String = run.Data & "Training/Global/" & SOLTEREL.Global_DB
            IO.File.Copy(run.App & "master/" & SOLTEREL.Global_DB, global_file)
            Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & global_file)
                con.Open()
                Start_Tests.Run(con, "INSERT INTO [tbl_tag_master_list] ([ID], [Position1], [tag_Name]) VALUES (1, 1, 'Badge')")
                Start_Tests.Run(con, "INSERT INTO [tbl_tag_data] ([ID], [Label_amount], [Height], [width], [Gap_down], [Gap_Across], [Page_Top], [Page_Left]) VALUES (1, 2, 30, 80, '5', '5', 10, 10)")
            End Using
            Dim output As String = run.Run(8, "library reports", "R1017|O_ID", "R1018|O_ID")
            No_Error(output)
            Assert.Contains("PAGE 1 1  Bible Atlas|1X|ID:|2  Hymn Book|2X|ID:", output) ' two labels across: id and title, bar code
            Assert.Contains("PAGE 1 1|1X|ID:|2|2X|ID:", output)
        End Using
    End Sub

    <Fact>
    Public Sub Person_bar_code_reports_print_each_borrowers_card_code()
        Using run = Library()
            Dim output As String = run.Run(8, "library reports", "R1024", "R1025", "R1026")
            No_Error(output)
            Assert.Contains("PAGE 1 Barcode 1|Smith|John|1P|Smith|Mary|2P|", output) ' the codes the lending window scans
            Assert.Contains("PAGE 1 Barcode 3|Smith John|1P|Smith Mary|2P|", output)
            Assert.Contains("PAGE 1 Barcode 4|Smith|1P|John|Smith|2P|Mary|", output)
            Assert.Contains("SORT LEFT OPEN False", output)
        End Using
    End Sub

    <Fact>
    Public Sub Asset_listings_print_each_asset_in_their_columns()
        Using run = Library()
            Dim output As String = run.Run(8, "library reports", "R1002", "R1003", "R1004", "R1005", "R1006", "R1007")
            No_Error(output)
            Assert.Contains("PAGE 1 Library Assets - Church Library|ID:|Status:|Title|Author|Bible Atlas|1|Adams|On Shelf|Hymn Book|2|Baker|On Loan|", output)
            Assert.Contains("PAGE 1 Library Assets - Church Library|ID:|Status:|Title|Asset Type|Added Date|Bible Atlas|1|Books|On Shelf|Hymn Book|2|Books|On Loan|", output)
            Assert.Contains("PAGE 1 Library Assets - Church Library|ID:|Status:|Title|Bible Atlas|1|On Shelf|Hymn Book|2|On Loan|", output) ' the page header prints after its Details, whose Format hides Category for an asset with none
            Assert.Contains("PAGE 1 Library Assets - Church Library|ID:|Title|Added|Copy|Loan (Days)|Bible Atlas|1|Primary|14|Hymn Book|2|Primary|7|", output)
            Assert.Contains("PAGE 1 Library Assets - Church Library|ID:|Status|Title|Author|Asset Type|Copy|Loan (Days)|Bible Atlas|1|Adams|On Shelf|Books|Primary|14|Hymn Book|2|Baker|On Loan|Books|Primary|7|", output)
            Assert.Contains("PAGE 1 Library Assets - Church Library|ID:|Status|Title|Comment|Bible Atlas|1|On Shelf|Hymn Book|2|On Loan|", output)
        End Using
    End Sub

    <Fact>
    Public Sub Sorted_by_the_added_date_each_report_lists_the_earliest_added_asset_first()
        Using run = Library()
            run.Execute("UPDATE [tbl_library_asset] SET [Date1]=? WHERE [Asset_id]=1", Today.AddDays(-1))
            run.Execute("UPDATE [tbl_library_asset] SET [Date1]=? WHERE [Asset_id]=2", Today.AddDays(-30))
            Dim output As String = run.Run(8, "library reports", "R1001|O_added", "R1002|O_added", "R1013|O_added")
            No_Error(output)
            Assert.Contains("PAGE 1 Library Catalogue - Church Library|Hymn Book|2|ID:|Bible Atlas|1|ID:|Page: 1", output)
            Assert.Contains("PAGE 1 Library Assets - Church Library|ID:|Status:|Title|Author|Hymn Book|2|Baker|On Loan|Bible Atlas|1|Adams|On Shelf|Page: 1", output)
            Assert.Contains("PAGE 1 Barcode Report 1 - Church Library|Hymn Book|2|ID:|2X|Bible Atlas|1|ID:|1X|Page: 1", output)
        End Using
    End Sub

    <Fact>
    Public Sub Loan_report_lists_each_loan_by_due_date_with_its_borrower()
        Using run = Library()
            run.Execute("INSERT INTO [tbl_library_loan] ([asset_id], [person_id], [Loan_Date], [loan_days]) VALUES (2, 1, ?, 7)", Today.AddDays(-3))
            run.Execute("INSERT INTO [tbl_library_loan] ([asset_id], [person_id], [Loan_Date], [loan_days]) VALUES (1, 2, ?, 2)", Today.AddDays(-1))
            Dim output As String = run.Run(8, "library reports", "R1008|O_Due")
            No_Error(output)
            Dim format As String = If(IsDate("31/01/2013"), "dd/MM/yyyy", "MM/dd/yyyy") ' as the program picks its date format from the culture
            Dim d = Function(days As Integer) Today.AddDays(days).ToString(format, Globalization.CultureInfo.InvariantCulture)
            Assert.Contains("PAGE 1 Library Assets on Loan - Church Library|ID:|Title|Borrowed|Asset Type|Due|Borrowed By|Bible Atlas|1|" & d(-1) & "|Books|" & d(1) & "|Mary Smith|Hymn Book|2|" & d(-3) & "|Books|" & d(4) & "|John Smith|Page: 1", output)
        End Using
    End Sub

    <Fact>
    Public Sub Reserve_and_history_reports_list_each_reservation_and_past_loan_with_its_borrower()
        Using run = Library()
            run.Execute("INSERT INTO [tbl_library_on_hold] ([asset_id], [Person_id], [surname_id], [name], [surname], [on_hold_date]) VALUES (2, 2, 1, 'Mary', 'Smith', ?)", Today.AddDays(-2))
            run.Execute("INSERT INTO [tbl_library_on_hold] ([asset_id], [Person_id], [surname_id], [name], [surname], [on_hold_date], [phone_call]) VALUES (1, 1, 1, 'John', 'Smith', ?, ?)", Today.AddDays(-1), Today)
            run.Execute("INSERT INTO [tbl_library_history] ([asset_id], [Person_id], [Loan_Date], [Loan_Return]) VALUES (2, 1, ?, ?)", Today.AddDays(-20), Today.AddDays(-10))
            run.Execute("INSERT INTO [tbl_library_history] ([asset_id], [Person_id], [Loan_Date]) VALUES (1, 2, ?)", Today.AddDays(-5))
            Dim output As String = run.Run(8, "library reports", "R1009", "R1010")
            No_Error(output)
            Dim format As String = If(IsDate("31/01/2013"), "dd/MM/yyyy", "MM/dd/yyyy") ' as the program picks its date format from the culture
            Dim d = Function(days As Integer) Today.AddDays(days).ToString(format, Globalization.CultureInfo.InvariantCulture)
            Assert.Contains("PAGE 1 Library Assets Reserved - Church Library|", output)
            Assert.Contains("|John Smith|On Shelf|N|No|No|" & d(0) & "|Hymn Book|2|", output) ' reserved for, status, copy on shelf, email, SMS, phoned
            Assert.Contains("|Mary Smith|On Loan|N|No|No|No|Page: 1", output)
            Assert.Contains("PAGE 1 Library Assets History - Church Library|ID:|Title|Borrowed|Returned|Borrowed By|Period(days)|Bible Atlas|1|" & d(-5) & "|Mary Smith|Hymn Book|2|" & d(-20) & "|11|" & d(-10) & "|John Smith|Page: 1", output)
        End Using
    End Sub

    <Fact>
    Public Sub Statistics_count_each_assets_borrowings_and_each_persons_loans()
        Using run = Library()
            run.Execute("UPDATE [tbl_library_asset] SET [Status] = 1") ' both on the shelf, borrowed 3 and 1 times before
            run.Execute("INSERT INTO [tbl_library_history] ([asset_id], [Person_id], [Loan_Date], [Loan_Return]) VALUES (2, 1, ?, ?)", Today.AddDays(-20), Today.AddDays(-10))
            Dim lent As String = run.Run(8, "lend", "1P", "1X", "2P", "2X") ' John borrows the atlas, Mary the hymn book
            Assert.Contains("SCAN 2X | Mary Smith | Hymn Book - due", lent)
            Dim output As String = run.Run(8, "library reports", "R1012|O_ID", "R1020")
            No_Error(output)
            Assert.Contains("PAGE 1 Library Asset Statistics (Borrowed Amount) - Church Library|Borrowed|ID|Title|Bible Atlas|1|4|Hymn Book|2|2|", output)
            Assert.Contains("PAGE 1 Library Personal Statistics - Church Library|Borrowed|Surname|Given|John|Smith|2|Mary|Smith|1|", output) ' given, surname, loans
        End Using
    End Sub

    <Fact>
    Public Sub Statistics_by_category_add_a_copys_borrowings_to_its_primary()
        Using run = Library()
            run.Execute("INSERT INTO [tbl_library_catagory] ([catagory_id], [library_id], [catagory], [Position1]) VALUES (1, 1, 'Maps', 1)")
            run.Execute("INSERT INTO [tbl_library_asset_catagory] ([asset_id], [catagory_id], [Library_id], [catagory]) VALUES (1, 1, 1, 'Maps')")
            run.Execute("INSERT INTO [tbl_library_duplicate] ([asset_id], [duplicate_asset_id]) VALUES (1, 2)") ' the hymn book is a copy of the atlas
            Dim output As String = run.Run(8, "library reports", "R1012|O_ID|Maps|asset_stats_combine")
            No_Error(output)
            Assert.Contains("PAGE 1 Library Asset Statistics (Borrowed Amount) - Church Library|Borrowed|ID|Title|Bible Atlas|1|4|", output) ' 3 + the copy's 1
        End Using
    End Sub

    <Fact>
    Public Sub Filters_leave_out_the_other_assets_and_labels_wait_for_a_name_tag()
        Using run = Library()
            run.Execute("INSERT INTO [tbl_library_catagory] ([catagory_id], [library_id], [catagory], [Position1]) VALUES (1, 1, 'Maps', 1)")
            run.Execute("INSERT INTO [tbl_library_asset_catagory] ([asset_id], [catagory_id], [Library_id], [catagory]) VALUES (1, 1, 1, 'Maps')")
            Dim output As String = run.Run(8, "library reports", "R1001|On Shelf", "R1016|Barcode_tag", "R1014|Maps", "R1018")
            No_Error(output)
            Assert.Contains("PAGE 1 Barcode Report 2 - Church Library|Bible Atlas|1|ID:|Asset Type:|Books|1X|Page: 1", output) ' the category's asset alone
            Assert.Contains("MESSAGE Unable to run this report as the Name Tags are yet to be setup in the global setup area of Pastoral Care", output)
            Assert.Equal(3, output.Split({"PAGE 1 "}, StringSplitOptions.None).Length - 1) ' no labels run
            Assert.Contains("PAGE 1 Library Catalogue - Church Library|Bible Atlas|1|ID:|Page: 1", output)
            Assert.Contains("PAGE 1 Barcode Report 4 - Church Library|2|ID:|2X|Page: 1", output)
        End Using
    End Sub

    <Fact>
    Public Sub Reset_in_either_bar_code_window_clears_the_tags_and_keeps_the_assets()
        For Each report In {"R1013", "R1016"} ' the catalogue's pre-flight window, then the filters'
            Using run = Library()
                run.Execute("UPDATE [tbl_library_asset] SET [Bar_Code_print] = -1 WHERE [Asset_id] = 1") ' tagged as Add saves it
                Dim output As String = run.Run(8, "library reports", report & "|btn_Reset_tag|O_ID")
                No_Error(output)
                Assert.Contains("MESSAGE All tags have now been removed", output)
                Assert.Equal({"1 0", "2 0"}, run.Query("SELECT [Asset_id], [Bar_Code_print] FROM [tbl_library_asset] ORDER BY [Asset_id]").Select(Function(r) String.Join(" ", r)))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Individual_report_from_the_tree_lists_each_borrowers_loans_and_history()
        Using run = Library()
            run.Execute("INSERT INTO [tbl_library_loan] ([asset_id], [person_id], [Loan_Date], [loan_days]) VALUES (2, 2, ?, 7)", Today.AddDays(-3))
            run.Execute("INSERT INTO [tbl_library_history] ([asset_id], [Person_id], [Loan_Date], [Loan_Return]) VALUES (1, 1, ?, ?)", Today.AddDays(-20), Today.AddDays(-10))
            Dim output As String = run.Run(8, "library reports", "R1019", "R1019|CheckBox1|CheckBox4")
            No_Error(output)
            Assert.Contains("MESSAGE Please select an item to do a report on before continuing", output) ' nothing ticked: refused, cancelled
            Dim format As String = If(IsDate("31/01/2013"), "dd/MM/yyyy", "MM/dd/yyyy") ' as the program picks its date format from the culture
            Dim d = Function(days As Integer) Today.AddDays(days).ToString(format, Globalization.CultureInfo.InvariantCulture)
            Assert.Contains("PAGE 1 Smith|John|Loan History|Title|Asset Id|Period|Borrowed|Returned|ISBN|1|" & d(-20) & "|" & d(-10) & "|Bible Atlas|11|" &
                            "Smith|Mary|Assets on Loan|Asset Id|Borrowed|Due Back|Title|ISBN|2|" & d(-3) & "|" & d(4) & "|Hymn Book|Page: 1", output) ' each borrower with their own rows
        End Using
    End Sub
End Class
