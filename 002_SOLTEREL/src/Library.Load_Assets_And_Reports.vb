' Builds the library form's working lists: which people need attention for a chosen reason, the
' filtered asset grids, the count boxes, and the report picker with its preview image. Load_people
' and Load_Assets both read query results through shared DB_Family_View_Single objects and their
' data sets, so each OpenSV call replaces what the previous one loaded. Totals_Update depends on
' that too: its overdue count walks the on-loan rows it has just opened. Choosing a report node
' sets Selected_report_To_run, which Load_Library_Preview and the double-click and Enter handlers
' then read.
Imports SOLTEREL.NonClientRegionAPI
Imports SOLTEREL.CustomMenuAPI
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports GrapeCity.ActiveReports
Imports Xceed.Zip
Imports Xceed.FileSystem

Partial Public Class Library
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parallel arrays in which the same index gives a resource type id and its display name;
    ''' Load_Assets searches them with UBound, so both must be filled before it runs, because UBound
    ''' on an unassigned array throws.
    ''' </summary>
    Private Asset_Mem_Type() As String
    Private Asset_Mem_Type_ID() As Integer
    ''' <summary>
    ''' Added directly after "AND" and before library_filter in the asset query, so the two strings
    ''' together must form the rest of the WHERE condition.
    ''' </summary>
    Private library_filter2 As String


    ''' <summary>
    ''' Fills the People list with master-table people who match People_filter: 1 adds everyone, 2
    ''' and 4 add people with a matching row in the opened on-loan or on-hold query, and 3 adds
    ''' people with at least one overdue loan. Returns -1 only when People ends up with no items,
    ''' and 0 otherwise.
    ''' </summary>
    Public Function load_people(ByVal People_filter As Integer) As Integer


        ' These flags are set before the progress dialog opens and the sort flag is cleared right
        ' after it, so they only affect the master-table build that runs inside that modal dialog.
        Format_Progress_Run = 1
        Sort_Force_Indiviudal_Family_Order = -1

        Build_Master_Table_Progress.ShowDialog()

        Sort_Force_Indiviudal_Family_Order = 0


        ' An empty master table stops here, before any query is opened.
        If Master_Table.Rows.Count = 0 Then
            CommonSub.CursorFree()
            MsgBox("No people found for loading in", vbInformation, Pc)
            Load_people = 0
            Exit Function

        Else
            Dim Loan_date As String
            Dim Num_loan_days As Integer
            Dim date_in As Integer
            Dim due_date As Integer
            Dim day_r2 As Object


            Dim Action_required_chk As Integer
            '----------------------------------------------------------------------------------------------------


            Dim t As Integer


            ' Cases 2 and 4 open the query that LRow searches further down; case 1 needs no query.
            Select Case People_filter

                Case 2
                    DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_assets_on_loan] WHERE [Library_id] =" & library_id & ";")

                Case 3
                    DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_on_loan] WHERE [Library_id] =" & library_id & ";")

                    day_r2 = Now.Day
                    ' Rebuilding today from year, month and day drops the time of day, so date_in
                    ' is a whole OA day number that compares cleanly with due_date.
                    date_in = DateSerial(Year(Now()), Month(Now()), day_r2).ToOADate

                Case 4
                    DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_assets_on_hold] WHERE [Library_id] =" & library_id & ";")

            End Select


            ' Column 3 of each master row holds the person id used in every lookup; columns 0 and
            ' 1 make up the displayed name.
            For t = 0 To Master_Table.Rows.Count - 1

                Action_required_chk = 0


                Select Case People_filter

                    Case 1
                        Action_required_chk = -1

                    Case 2


                        ' Any matching row for this person is enough to add them; the number of
                        ' matches is not used.
                        If LRow("person_id=" & Val(Master_Table.Rows(t).Item(3))).length > 0 Then
                            Action_required_chk = -1
                        End If

                    Case 3


                        Dim Dtrow_dueX() As System.Data.DataRow


                        ' Selects every on-loan row for this person, so one overdue item out of
                        ' several is enough.
                        Dtrow_dueX = Dtset_S_V.Tables(0).Select("person_id=" & Val(Master_Table.Rows(t).Item(3)))


                        Dim Dtrow_due As DataRow

                        For Each Dtrow_due In Dtrow_dueX

                            Loan_date = Mrow(Dtrow_due, "Loan_date")
                            Num_loan_days = Mrow(Dtrow_due, "loan_days")

                            ' The due date is the loan date plus loan_days. For example, a loan
                            ' taken on day N with 14 loan days is due on day N+14, so it counts as
                            ' overdue only from day N+15, because the test below is a strict
                            ' greater-than.
                            Dim Due_back As Date = DateAdd("d", Num_loan_days, Loan_date)

                            day_r2 = Due_back.Day
                            due_date = DateSerial(Year(Due_back), Month(Due_back), day_r2).ToOADate

                            If date_in > due_date Then
                                Action_required_chk = -1
                                Exit For
                            End If

                        Next

                    Case 4
                        If LRow("person_id=" & Val(Master_Table.Rows(t).Item(3))).length > 0 Then
                            Action_required_chk = -1
                        End If

                End Select


                If Action_required_chk = -1 Then

                    ' Passes the name parts joined by a space, the numeric id and each name part
                    ' separately.
                    CommonClass.ListBuild8(People,
                        Master_Table.Rows(t).Item(0) & " " & Master_Table.Rows(t).Item(1),
                        Val(Master_Table.Rows(t).Item(3)),
                        Master_Table.Rows(t).Item(0),
                        Master_Table.Rows(t).Item(1))


                End If


            Next t


            ' The count includes any items already in People, because the list is not cleared in
            ' this function.
            If People.Items.Count = 0 Then
                CommonSub.CursorFree()
                MsgBox("No people found for loading in", vbInformation, Pc)

                Load_people = -1
                Exit Function

            Else

                Load_people = 0
            End If


        End If


    End Function


    ''' <summary>
    ''' Refills the Assets_for_loaning_n and Record grids from the asset query. It then drops rows
    ''' that fail the active title, author, comment, ISBN, surname, loan-date or due-date filters.
    ''' For each row that is kept it looks up the type, category, current borrower, hold count and
    ''' duplicate counts from separately opened data sets.
    ''' </summary>
    Sub Load_Assets()

        CommonSub.CursorBusy()

        Dim Asset_Status_text As String = ""
        Dim Asset_length_text As String = ""
        Dim Asset_Edition_text As String = ""
        Dim Asset_type_text As String = ""
        Dim Asset_catagory_text As String = ""
        Dim Asset_Author_text As String = ""

        Dim Asset_Status_text_Name As String = ""
        Dim Asset_Loan_Date As String = ""
        Dim Asset_Num_days As String = ""
        Dim Asset_Due_Back As String = ""
        Dim Asset_Num_wait As String = ""
        Dim Asset_Date_text As String = ""
        Dim Asset_Comment_text As String = ""

        Dim Asset_Num_Auth_Desc_text As String = ""
        Dim Asset_Num_Auth_Desc_text1 As String = ""

        Dim Title_Find_Text_1 As String = ""
        Dim Author_Find_Text_1 As String = ""

        library_filter = ""

        Dim Comment_Find_Text_1 As String = ""
        Dim ISBN_Find_Text_1 As String = ""

        Dim Surname_Find_Text_1 As String = ""
        Dim Loan_Date_Find_Text_1 As String = ""
        Dim Due_Date_Find_Text_1 As String = ""
        Dim Due_Date_Find_Text_2 As String = ""

        Dim Asset_Person_Details1 As String = ""
        Dim Asset_Num_auth_total1 As String = ""
        Dim Asset_Num_auth_total2 As String = ""

        Dim Find_Title_Text As Integer
        Dim Find_Author_Text As Integer
        Dim Find_Comment_Text As Integer
        Dim Find_ISBN_Text As Integer

        Dim Find_Surname_Text As Integer
        Dim Find_Loan_Date_Text As Integer
        Dim Find_Due_Date_Text As Integer

        Dim Asset_type_text_t As Integer
        Dim Asset_record_size As Integer
        Dim catix As Integer

        Dim Chk_Loan_Type As Integer
        Dim Loan_date As String
        Dim Num_loan_days As Integer
        Dim Loan_chk As Integer
        Dim Asset_id As Integer
        Dim Loan_rows As Object
        Dim Asset_Person_count As Integer


        '----------------------------------------------------------------
        Assets_for_loaning_n.Rows.Clear()

        ' Both grids are cleared first, so every call rebuilds them completely and the new rows
        ' are not added to old ones.
        Record.Rows.Clear()
        '----------------------------------------------------------------


        If Library_Filters_Active = -1 Then

            ' Each builder below fills its find text and returns -1 when that filter is in use; a
            ' flag left at 0 makes the matching check in the loop pass every row.
            Library_Asset_Filters_Module.Build_Library_Filters(library_filter)

            If Library_Asset_Filters_Module.Build_Library_Filters_Title(Title_Find_Text_1) = -1 Then
                Find_Title_Text = -1
            End If

            If Library_Asset_Filters_Module.Build_Library_Filters_Author(Author_Find_Text_1) = -1 Then
                Find_Author_Text = -1
            End If

            If Library_Asset_Filters_Module.Build_Library_Filters_Comment(Comment_Find_Text_1) = -1 Then
                Find_Comment_Text = -1
            End If

            If Library_Asset_Filters_Module.Build_Library_Filters_ISBN(ISBN_Find_Text_1) = -1 Then
                Find_ISBN_Text = -1
            End If

            If Library_Asset_Filters_Module.Build_Library_Filters_Surname(Surname_Find_Text_1) = -1 Then
                Find_Surname_Text = -1
            End If

            If Library_Asset_Filters_Module.Build_Library_Filters_Loan_Date(Loan_Date_Find_Text_1) = -1 Then
                Find_Loan_Date_Text = -1
            End If

            If Library_Asset_Filters_Module.Build_Library_Filters_Due_Date(Due_Date_Find_Text_1, Due_Date_Find_Text_2) = -1 Then
                Find_Due_Date_Text = -1
            End If

            ' Loan-related filters need the loan-find query in view 5. When a loan-date condition
            ' was built it becomes that query's WHERE clause, and otherwise every loan row is
            ' loaded.
            If Find_Surname_Text = -1 Or Find_Loan_Date_Text = -1 Or Find_Due_Date_Text = -1 Then

                If Len(Loan_Date_Find_Text_1) > 0 Then
                    DB_Family_View_Single5.OpenSV5("SELECT * FROM [qry_library_asset_loan_find] Where " & Loan_Date_Find_Text_1 & ";")
                Else
                    DB_Family_View_Single5.OpenSV5("SELECT * FROM [qry_library_asset_loan_find] ;")
                End If

            End If

        End If

        ' With no category filter, the plain asset query is used and each asset's categories are
        ' looked up later in the edit set opened here. With a category filter, the query already
        ' carries a "catagory" column, and Chk_Loan_Type selects that path.
        If Library_Asset_Filters_Module.Category_Total = 0 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load] Where Library_id = " & library_id & " AND " & library_filter2 & library_filter & ";")

            Chk_Loan_Type = 0
            DB_Family_Edit_Single.OpenSE("qry_library_asset_catagory_find")
        Else
            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_asset_load_catagory] Where Library_id = " & library_id & " AND " & library_filter2 & library_filter & ";")

            Chk_Loan_Type = -1
        End If


        ' Three lookup sets are opened once before the loop: borrowers in view 2, holds in view 3
        ' and duplicates in view 4. Each asset row then filters them in memory with Select.
        DB_Family_View_Single2.OpenSV2("SELECT * FROM [qry_library_who_borrowed];")

        DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Library_on_hold];")

        DB_Family_View_Single4.OpenSV4("SELECT * FROM [tbl_library_duplicate];")


        ' MaxRowSV is the last row index, so the loop does not run when the query returned
        ' nothing, because MaxRowSV is then -1.
        For i As Integer = 0 To MaxRowSV


            ' InStr returns a 1-based position or 0, and any nonzero position counts as True here.
            ' The test is made against the upper-cased field, so the find text matches letters
            ' only in upper case.
            If (Find_Title_Text <> -1) OrElse (InStr(UCase(DB_Family_View_Single.ViewSV("title", i)), Title_Find_Text_1)) Then
            Else
                Continue For
            End If


            If (Find_Author_Text <> -1) OrElse (InStr(UCase(DB_Family_View_Single.ViewSV("author", i)), Author_Find_Text_1)) Then
            Else
                Continue For
            End If


            If (Find_Comment_Text <> -1) OrElse (InStr(UCase(DB_Family_View_Single.ViewSV("comment", i)), Comment_Find_Text_1)) Then
            Else
                Continue For
            End If


            If (Find_ISBN_Text <> -1) OrElse (InStr(UCase(DB_Family_View_Single.ViewSV("ISBN", i)), ISBN_Find_Text_1)) Then
            Else
                Continue For
            End If


            ' Find_Loan_Date_Text is either -1 or 0, so using it alone in the condition acts as a
            ' test for whether the loan-date filter is on.
            If Find_Surname_Text = -1 Or Find_Loan_Date_Text Then

                Asset_id = DB_Family_View_Single.ViewSV("asset_id", i)
                Loan_rows = LRow5("asset_id=" & Asset_id)

                ' The asset is dropped when it has no loan row in view 5. With the surname filter
                ' on, it is also dropped when the surname of the first loan row does not contain
                ' the text; later loan rows are not checked.
                If Loan_rows.length = 0 OrElse (Find_Surname_Text = -1 AndAlso InStr(UCase(Vrow(Loan_rows(0)("surname"))), Surname_Find_Text_1) = 0) Then
                    Continue For
                End If

            End If


            ' Only the first loan row for the asset is checked against the due-date range.
            If (Find_Due_Date_Text = -1 AndAlso Loan_chk > -1) Then
                Loan_rows = LRow5("asset_id=" & DB_Family_View_Single.ViewSV("asset_id", i))
                If Loan_rows.length = 0 Then
                    Continue For
                End If
                Loan_date = Mrow(Loan_rows(0), "Loan_date")
                Num_loan_days = Mrow(Loan_rows(0), "loan_days")

                Dim Due_back As Date = DateAdd("d", Num_loan_days, Loan_date)

                Dim day_r2 = Due_back.Day
                Dim Due_date As Integer = DateSerial(Year(Due_back), Month(Due_back), day_r2).ToOADate


                ' Both range ends are reduced to whole day numbers in the same way as the due
                ' date, so time parts do not affect the comparison.
                Dim Date_Start As Date = Due_Date_Find_Text_1
                day_r2 = Date_Start.Day
                Dim Date_Start_New As Integer = DateSerial(Year(Due_Date_Find_Text_1), Month(Due_Date_Find_Text_1), day_r2).ToOADate


                Dim Date_Finish As Date = Due_Date_Find_Text_2
                day_r2 = Date_Finish.Day
                Dim Date_Finish_New As Integer = DateSerial(Year(Due_Date_Find_Text_2), Month(Due_Date_Find_Text_2), day_r2).ToOADate

                ' The range is inclusive at both ends. With start day S and finish day F, a due
                ' day equal to S or to F is kept, and F+1 is dropped.
                If Due_date >= Date_Start_New And Due_date <= Date_Finish_New Then
                Else
                    Continue For

                End If

            End If


            ' Status codes 1 to 6 map to text. Any other value leaves the text from the previous
            ' asset, because Asset_Status_text is declared outside the loop.
            Select Case DB_Family_View_Single.ViewSV("status", i)

                Case 1
                    Asset_Status_text = "On Shelf"

                Case 2
                    Asset_Status_text = "On Loan"

                Case 3
                    Asset_Status_text = "On Hold"

                Case 4
                    Asset_Status_text = "In Repair"

                Case 5
                    Asset_Status_text = "Lost"

                Case 6
                    Asset_Status_text = "Archived"

            End Select

            Dim i_New As Integer = DB_Family_View_Single.ViewSV("asset_id", i)

            Dim Asset_Title_text As String = DB_Family_View_Single.ViewSV("title", i)


            Asset_length_text = DB_Family_View_Single.ViewSV("ISBN", i)

            Dim Asset_Loan_days_text As String = DB_Family_View_Single.ViewSV("Loan_days", i)

            ' A row is added to the loan grid only when asset_id differs from the previous kept
            ' row, so consecutive rows for the same asset appear there once while Record still
            ' gets each of them.
            If catix = i_New Then

            Else
                catix = i_New
                Assets_for_loaning_n.Rows.Add(i_New, Asset_length_text, Asset_Status_text, Asset_Title_text, Asset_Loan_days_text)
            End If


            ' An edition of 0 shows as "P" and any other value shows as "C".
            If DB_Family_View_Single.ViewSV("edition", i) = 0 Then

                Asset_Edition_text = "P"
            Else
                Asset_Edition_text = "C"
            End If


            Asset_type_text = ""

            Dim Asset_Mem_Type_ID_Find As Integer = DB_Family_View_Single.ViewSV("resource_id", i)


            ' A resource id that is not found in the arrays leaves the type text empty, because it
            ' was reset just above.
            For Asset_type_text_t = 0 To UBound(Asset_Mem_Type_ID)
                If Asset_Mem_Type_ID_Find = Asset_Mem_Type_ID(Asset_type_text_t) Then
                    Asset_type_text = Asset_Mem_Type(Asset_type_text_t)
                    Exit For
                End If
            Next


            Dim catL As Integer
            Dim catC As Integer

            If Chk_Loan_Type = -1 Then
                Asset_catagory_text = DB_Family_View_Single.ViewSV("catagory", i)
            Else


                catL = 0
                catC = 0
                Asset_catagory_text = ""
                Dim Dtrow_catX() As System.Data.DataRow
                ' Without a category filter, the first category found is shown. When there is more
                ' than one it is wrapped in asterisks, so three categories whose first is "Art"
                ' show as "*Art*".
                Dtrow_catX = Dtset_S_E.Tables(0).Select("asset_id=" & i_New)
                Dim Dtrow_cat As DataRow


                For Each Dtrow_cat In Dtrow_catX

                    If catL = 0 Then
                        catL = -1
                        catC = catC + 1
                        Asset_catagory_text = Mrow(Dtrow_cat, "catagory")
                    Else
                        catC = catC + 1
                    End If

                Next

                If catL = -1 Then
                    If catC > 1 Then
                        Asset_catagory_text = "*" & Asset_catagory_text & "*"
                    End If
                End If

            End If

            Asset_Author_text = DB_Family_View_Single.ViewSV("Author", i)

            Asset_id = DB_Family_View_Single.ViewSV("asset_id", i)

            Asset_Status_text_Name = ""
            Asset_Due_Back = ""
            Asset_Loan_Date = ""
            Asset_Num_days = ""


            Dim Dtrow_dueX() As System.Data.DataRow

            ' If several borrower rows match, the loop overwrites its values each time, so the
            ' last row's name, loan date and due date are the ones shown.
            Dtrow_dueX = Dtset_S_V2.Tables(0).Select("asset_id=" & Asset_id)

            Dim Dtrow_due As DataRow

            For Each Dtrow_due In Dtrow_dueX

                Asset_Status_text_Name = Mrow(Dtrow_due, "name") & " " & Mrow(Dtrow_due, "surname")

                Loan_date = Mrow(Dtrow_due, "Loan_date")
                Asset_Loan_Date = Date_Short_Time(Loan_date)

                Num_loan_days = Mrow(Dtrow_due, "loan_days")
                Asset_Num_days = Num_loan_days

                Dim Due_back As Date = DateAdd("d", Num_loan_days, Loan_date)

                ' The due date is loan date plus loan_days, formatted with Forced_Date_Format. The
                ' loan date is formatted by Date_Short_Time.
                Asset_Due_Back = Due_back.ToString(Forced_Date_Format)

            Next


            Asset_Person_count = 0
            Dim Dtrow_holdX() As System.Data.DataRow


            ' Holds are counted only by matching rows; zero shows as a blank cell rather than "0".
            Dtrow_holdX = Dtset_S_V3.Tables(0).Select("asset_id=" & Asset_id)

            Dim Dtrow_hold As DataRow


            For Each Dtrow_hold In Dtrow_holdX

                Asset_Person_count = Asset_Person_count + 1

            Next

            If Asset_Person_count > 0 Then
                Asset_Num_wait = Asset_Person_count
            Else
                Asset_Num_wait = ""
            End If


            Asset_Person_Details1 = ""
            Asset_Num_auth_total1 = ""
            Asset_Num_auth_total2 = ""

            ' The filter string, record size and total passed in are read after the call, so they
            ' carry its results for this asset.
            Find_Duplicate_Assets_Load(Asset_Num_Auth_Desc_text, Asset_id, Asset_Num_Auth_Desc_text1, Asset_record_size, Asset_Num_auth_total2)

            Asset_Person_count = 0
            Dim Dtrow_hold1X() As System.Data.DataRow

            ' Holds are counted a second time, using the filter returned by
            ' Find_Duplicate_Assets_Load instead of this asset's own id.
            Dtrow_hold1X = Dtset_S_V3.Tables(0).Select(Asset_Num_Auth_Desc_text)

            Dim Dtrow_hold1 As DataRow


            For Each Dtrow_hold1 In Dtrow_hold1X

                Asset_Person_count = Asset_Person_count + 1

            Next

            If Asset_Person_count > 0 Then
                Asset_Person_Details1 = Asset_Person_count
            Else
                Asset_Person_Details1 = ""
            End If

            ' A record size of 1 or less shows as blank, so a count appears only when more than
            ' one record exists.
            If Asset_record_size > 1 Then
                Asset_Num_auth_total1 = Asset_record_size
            Else
                Asset_Num_auth_total1 = ""
            End If

            Asset_Date_text = Date_Short_Time(DB_Family_View_Single.ViewSV("Date1", i))


            Asset_Comment_text = DB_Family_View_Single.ViewSV("Comment", i)

            ' The order of values must match the column order of the Record grid.
            Record.Rows.Add(i_New, Asset_length_text, Asset_Edition_text, Asset_type_text, Asset_catagory_text, Asset_Status_text, Asset_Title_text, Asset_Author_text, Asset_Status_text_Name, Asset_Loan_Date, Asset_Due_Back, Asset_Num_days, Asset_Num_wait, Asset_Person_Details1, Asset_Num_auth_total1, Asset_Num_auth_total2, Asset_Date_text, Asset_Comment_text)
        Next
        ' The first asset is selected as its row is added, before Mono fills the row's cells: its loan period is read again.
        If Assets_for_loaning_n.CurrentRow IsNot Nothing Then Assets_for_loaning_n_SelectionChanged(Nothing, EventArgs.Empty)


        CommonSub.CursorFree()

    End Sub


    ''' <summary>
    ''' Refreshes the count boxes. chk 1 updates only the on-loan total, and chk 2 updates only the
    ''' on-hold total. Any other value updates the asset, on-hold, on-loan and overdue totals.
    ''' </summary>
    Sub Totals_Update(ByVal chk As Integer)

        CommonSub.CursorBusy()

        ' Cases 1 and 2 are left empty so that only other values recount every asset in the
        ' library.
        Select Case chk

            Case 1

            Case 2

            Case Else

                DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Library_asset] Where [Library_id] =" & library_id & ";")
                If MaxRowSV > -1 Then
                    Total_Assets.Text = MaxRowSV + 1
                Else
                    Total_Assets.Text = 0
                End If

        End Select


        ' Each total is the number of rows the query returns, which is MaxRowSV + 1, with "0" when
        ' MaxRowSV is -1.
        If chk <> 1 Then

            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_on_hold_total] Where [Library_id] =" & library_id & ";")
            If MaxRowSV > -1 Then
                on_hold_total.Text = MaxRowSV + 1
            Else
                on_hold_total.Text = "0"
            End If

        End If


        If chk <> 2 Then

            '----------------------------------------------------------------------------------------------------


            DB_Family_View_Single.OpenSV("SELECT * FROM [qry_library_on_loan_total] Where [Library_id] =" & library_id & ";")
            If MaxRowSV > -1 Then
                on_loan_total.Text = MaxRowSV + 1
            Else
                on_loan_total.Text = "0"
            End If


            ' The overdue count is reached only when chk is neither 1 nor 2. It reads the on-loan
            ' rows still open in DB_Family_View_Single, so no other OpenSV call may come between
            ' the two queries.
            If chk <> 1 Then

                '----------------------------------------------------------------------------------------------------

                Dim day_r2 = Now.Day
                ' Today's date without its time, as a whole OA day number, is used in the same way
                ' as in load_people.
                Dim date_in As Integer = DateSerial(Year(Now()), Month(Now()), day_r2).ToOADate


                Dim Over_Due_Count As Integer = 0
                Dim Loan_date As String
                Dim Num_loan_days As Integer
                Dim due_date As Integer


                For i As Integer = 0 To MaxRowSV


                    Loan_date = DB_Family_View_Single.ViewSV("Loan_date", i)
                    Num_loan_days = DB_Family_View_Single.ViewSV("loan_days", i)

                    Dim Due_back As Date = DateAdd("d", Num_loan_days, Loan_date)

                    day_r2 = Due_back.Day
                    due_date = DateSerial(Year(Due_back), Month(Due_back), day_r2).ToOADate


                    ' A loan counts as overdue only after its due day has passed. A loan due today
                    ' is not counted.
                    If date_in > due_date Then
                        Over_Due_Count = Over_Due_Count + 1
                    End If

                Next


                over_due_total.Text = Over_Due_Count

            End If

        End If


        '----------------------------------------------------------------------------------------------------

        CommonSub.CursorFree()
    End Sub

    ''' <summary>
    ''' Node names starting with "R" are reports, and the rest of the name is read with Val, so
    ''' "R12" selects report 12. Any other node leaves OK at 0, which clears the selection in
    ''' Load_Library_Preview.
    ''' </summary>
    Private Sub Report_tree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles Report_tree.AfterSelect
        '------------------------------------------------------------------
        On Error Resume Next
        '------------------------------------------------------------------
        Dim OK As Integer

        If Left1(e.Node.Name, 1) = "R" Then
            Selected_report_To_run = Val(Right1(e.Node.Name, Len(e.Node.Name) - 1))
            OK = -1
        End If

        Load_Library_Preview(OK)


    End Sub


    ''' <summary>
    ''' A zero fnd shows the cover, resets Selected_report_To_run to 0 and disables Process.
    ''' Otherwise it loads the report's ".Rjg" preview, trying the user preview path before the
    ''' default one.
    ''' </summary>
    Sub Load_Library_Preview(ByVal fnd As Integer)

        Dim image_file As String = ""
        '----------------------------------------------------------------------------------------

        If fnd = 0 Then
            Preview_cover.Visible = True
            Preview_Report.Visible = False

            Selected_report_To_run = 0
            ToolStripButton_Process.Enabled = False
            Exit Sub
        End If

        ToolStripButton_Process.Enabled = True


        ' The file name is the report number plus ".Rjg", so report 12 looks for "12.Rjg" in each
        ' folder.
        image_file = Preview_Path_User & Selected_report_To_run & ".Rjg"
        If Not File.Exists(image_file) Then
            image_file = Preview_Path & Selected_report_To_run & ".Rjg"
        End If


        If File.Exists(image_file) Then

            Try
                Using FS As New FileStream(image_file, FileMode.Open, FileAccess.Read)
                    Using Img As Image = Image.FromStream(FS)
                        ' Image.FromStream needs its stream for the image's whole lifetime, so
                        ' copying into a new Bitmap lets both Using blocks close the file without
                        ' breaking the displayed image.
                        Preview_Report.Image = New Bitmap(Img)
                    End Using
                End Using
            Catch ex As Exception
                ' A preview file that cannot be read falls back to the cover. The Process button
                ' stays enabled, because the report can still run.
                Preview_cover.Visible = True
                Preview_Report.Visible = False
                Preview_Background.Visible = False
                Exit Sub
            End Try


            Preview_cover.Visible = False
            Preview_Report.Visible = True
            Preview_Background.Visible = True


        Else

            '------------------------------------------------------------------------------------------------------------------------------

            Preview_cover.Visible = True
            Preview_Report.Visible = False
            Preview_Background.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Folder nodes, whose names start with "F", switch to image 0 when collapsed; other nodes keep
    ''' their images.
    ''' </summary>
    Private Sub Report_tree_BeforeCollapse(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeCollapse


        Dim Folder_chk As String


        Folder_chk = Left1(e.Node.Name, 1)


        If Folder_chk = "F" Then

            e.Node.ImageIndex = 0
            e.Node.SelectedImageIndex = 0

        End If


    End Sub

    Private Sub Report_tree_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles Report_tree.BeforeExpand


        Dim Folder_chk As String


        Folder_chk = Left1(e.Node.Name, 1)


        ' Image 1 marks an open folder and pairs with image 0 set on collapse.
        If Folder_chk = "F" Then

            e.Node.ImageIndex = 1
            e.Node.SelectedImageIndex = 1

        End If

    End Sub

    Private Sub Report_tree_DoubleClick(sender As Object, e As EventArgs) Handles Report_tree.DoubleClick

        ' Selected_report_To_run is 0 unless a report node is selected, so double-clicking a
        ' folder does nothing.
        If Selected_report_To_run Then

            ToolStripButton_Process_Click(sender, Dummy)

        End If

    End Sub

    ''' <summary>
    ''' Enter is routed through the double-click handler, so it runs the selected report under the
    ''' same rule.
    ''' </summary>
    Private Sub Report_tree_KeyDown(sender As Object, e As KeyEventArgs) Handles Report_tree.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call Report_tree_DoubleClick(sender, Dummy)
        End If

    End Sub

    Private Sub Report_tree_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Report_tree.KeyPress

        ' KeyPress also fires for Enter, so a single Enter press both runs any selected report
        ' through KeyDown and toggles the selected node here.
        If Char.ToUpper(e.KeyChar) = ChrW(Keys.Enter) Then

            If Report_tree.SelectedNode Is Nothing Then Exit Sub
            If Report_tree.SelectedNode.IsExpanded Then
                Report_tree.SelectedNode.Collapse()
            Else
                ' Expanding collapses every other branch first. The selection is saved and
                ' restored because CollapseAll can move it off a node that becomes hidden.
                Dim prevSelectedNode As Object = Report_tree.SelectedNode
                Report_tree.CollapseAll()
                Report_tree.SelectedNode = prevSelectedNode
                Report_tree.SelectedNode.Expand()
            End If

        End If

    End Sub
End Class
