''' <summary>
''' Helpers for library assets: opening a web ISBN search, recording that one asset duplicates
''' another, copying an asset's details and categories into caller variables and a checklist, and
''' building filter strings that cover an asset's whole duplicate group. Writes go through
''' DB_Family_Edit_Single and reads through DB_Family_View_Single, whose shared row counters
''' MaxRowSE and MaxRowSV are checked after each query. Find_Duplicate_Assets opens
''' tbl_library_duplicate itself before searching. Find_Duplicate_Assets_Load opens nothing and
''' reads whatever LRow4 and Dtset_S_V4 already hold when it is called.
''' </summary>
Module Library_Module
    Public Sub Run_Library_Search(ByVal isbn As String)
        Try
            ' The ISBN is appended to the search URL as it is, and the URL is passed to
            ' Process.Start; if that throws, the user sees a message and no exception leaves the
            ' sub.
            System.Diagnostics.Process.Start("http://books.google.com/books?vid=ISBN" & isbn)
        Catch ex As Exception
            MsgBox("Unable to activate the web site for doing a library search of the current ISBN", MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Public Sub Save_Library_Duplicate(ByVal primary_id As Integer, ByVal copy_id As Integer)
        ' Save the duplicate relationship information
        DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_library_duplicate] WHERE [asset_id]=" & primary_id & " AND [duplicate_asset_id]=" & copy_id & ";")
        ' An existing row for this exact primary/copy pair ends the call, so the pair is stored
        ' once and no second cloud entry is made.
        If MaxRowSE > -1 Then Exit Sub
        ' The new row reaches the table only after UpdateRowSE and then SaveSE run, in that order.
        DB_Family_Edit_Single.AddRowSE()
        DB_Family_Edit_Single.RowDataSE("asset_id", primary_id)
        DB_Family_Edit_Single.RowDataSE("duplicate_asset_id", copy_id)
        DB_Family_Edit_Single.UpdateRowSE()
        DB_Family_Edit_Single.SaveSE()

        ' Create a cloud library entry
        Create_Cloud_Library("2☺" & primary_id & "☺" & copy_id)
    End Sub

    ''' <summary>
    ''' Copies one asset's fields into the caller's ByRef variables and ticks its categories in
    ''' Asset_Category; when no asset row matches primary_id, every argument is left as passed in,
    ''' including the existing ticks.
    ''' </summary>
    Public Sub Save_Library_Copy_Information(ByVal primary_id As Integer, ByRef title As String, ByRef author As String, ByRef resource_id As Integer, ByRef comment As String, ByRef loan_days As Integer, ByRef ISBN As String, ByRef Asset_Category As CheckedListBox)
        DB_Family_View_Single.OpenSV("SELECT * FROM [Tbl_Library_asset] WHERE [asset_id]=" & primary_id & ";")
        If MaxRowSV > -1 Then
            title = DB_Family_View_Single.ViewSV("Title", 0)
            author = DB_Family_View_Single.ViewSV("Author", 0)
            resource_id = DB_Family_View_Single.ViewSV("resource_id", 0)
            comment = DB_Family_View_Single.ViewSV("Comment", 0)
            loan_days = DB_Family_View_Single.ViewSV("loan_days", 0)
            ISBN = DB_Family_View_Single.ViewSV("isbn", 0)

            ' This query replaces the asset row in the shared view, so every field must be copied
            ' out above before it runs.
            DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_library_asset_catagory] WHERE [asset_id]=" & primary_id & ";")

            ' All ticks are cleared first so categories from a previously shown asset don't stay
            ' checked.
            For S = 0 To Asset_Category.Items.Count - 1
                Asset_Category.SetItemChecked(S, False)
            Next
            ' Each category row ticks the first item whose ListItemD value equals its catagory_id;
            ' a category with no matching item is skipped.
            For RR = 0 To MaxRowSV
                For SS = 0 To Asset_Category.Items.Count - 1
                    If ListItemD(Asset_Category, SS) = DB_Family_View_Single.ViewSV("catagory_id", RR) Then
                        Asset_Category.SetItemChecked(SS, True)
                        Exit For
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the duplicate group of id_found: a primary plus its copies, a copy's primary plus all
    ''' that primary's copies, or id_found alone. srh is an OR filter for the group. without_id is
    ''' the same filter minus id_found, in parentheses. asset_number lists the other ids, each
    ''' followed by a comma, and how_many is the group size.
    ''' </summary>
    Public Sub Find_Duplicate_Assets(ByRef srh As String, ByVal id_found As Integer, ByRef without_id As String, ByRef how_many As Integer, ByRef asset_number As String)
        Dim tid As String
        Dim temp As Object
        Dim found_them As Integer, primary_id As Integer
        Dim the_row As Integer, real_id As Integer
        Dim R As System.Data.DataRow()
        Dim K As Integer
        Dim srh_asset(100) As String, assnumber(100) As Integer

        how_many = 0
        without_id = ""
        asset_number = ""

        ' Str puts a leading space before positive numbers, so it is trimmed to match the trimmed
        ' id text read back out of each term below.
        tid = Trim(Str(id_found))

        DB_Family_View_Single.OpenSV("SELECT * FROM [tbl_library_duplicate] ;")

        ' found_them starts at 0 and becomes -1 once a relationship is found; this first checks
        ' whether id_found is itself a primary.
        temp = DataRow_Retrieve_Data.LRow("asset_id=" & id_found)
        If temp.length > 0 Then
            found_them = -1
            primary_id = id_found
        End If
        If found_them = 0 Then
            temp = DataRow_Retrieve_Data.LRow("duplicate_asset_id=" & id_found)
            If temp.length > 0 Then
                ' A copy is mapped to the primary of its first matching row, and the group is then
                ' built around that primary.
                primary_id = Vrow(temp(0)("asset_id"))
                found_them = -1
            End If
        End If
        If found_them = 0 Then
            srh_asset(the_row) = "asset_id = " & id_found
            assnumber(the_row) = id_found
            the_row = the_row + 1
        Else
            srh_asset(the_row) = "asset_id = " & primary_id
            assnumber(the_row) = primary_id
            the_row = the_row + 1

            ' When id_found is a copy, it comes back here among the primary's copies and gets its
            ' own term.
            R = Dtset_S_V.Tables(0).Select("asset_id=" & primary_id)
            For Each row As DataRow In R

                real_id = Mrow(row, "duplicate_asset_id")
                srh_asset(the_row) = "asset_id =" & real_id
                assnumber(the_row) = real_id
                the_row = the_row + 1
            Next
        End If

        ' Example: 7 is a copy of primary 3, whose copies are 7 and 9. Terms are "asset_id = 3",
        ' "asset_id =7" and "asset_id =9". srh joins all three, without_id becomes "(asset_id = 3
        ' OR asset_id =9)", asset_number becomes " 3, 9," and how_many is 3.
        For K = 0 To the_row - 1
            If K = 0 Then
                srh = srh_asset(K)
                ' found_them is reused as the position of "=", so the id text after it can be
                ' compared with tid; the trim covers both spacings of the term forms.
                found_them = InStr(srh_asset(K), "=")
                If Trim(Mid(srh_asset(K), found_them + 1, Len(srh_asset(K)))) <> tid Then
                    without_id = srh_asset(K)
                    asset_number = asset_number & Str(assnumber(K)) & ","
                End If
            Else
                srh = srh & " OR " & srh_asset(K)
                found_them = InStr(srh_asset(K), "=")
                If Trim(Mid(srh_asset(K), found_them + 1, Len(srh_asset(K)))) <> tid Then
                    If Len(without_id) = 0 Then
                        without_id = srh_asset(K)
                        asset_number = asset_number & Str(assnumber(K)) & ","
                    Else
                        without_id = without_id & " OR " & srh_asset(K)
                        asset_number = asset_number & Str(assnumber(K)) & ","
                    End If
                End If
            End If
        Next K

        ' The count includes id_found's own term, so a lone asset gives 1.
        how_many = the_row

        ' Parentheses keep the OR terms together when the caller joins them to other conditions;
        ' for a lone asset without_id stays empty.
        If Len(without_id) > 0 Then
            without_id = "(" & without_id & ")"
        End If
    End Sub
    ''' <summary>
    ''' Same grouping and outputs as Find_Duplicate_Assets, but no query is opened here, so LRow4
    ''' and Dtset_S_V4 must already hold the duplicate-relationship rows when this is called.
    ''' </summary>
    Public Sub Find_Duplicate_Assets_Load(ByRef srh As String, ByVal id_found As Integer, ByRef without_id As String, ByRef how_many As Integer, ByRef asset_number As String)
        Dim tid As String
        Dim temp As Object
        Dim found_them As Integer, primary_id As Integer
        Dim the_row As Integer, real_id As Integer
        Dim R As System.Data.DataRow()
        Dim K As Integer
        Dim srh_asset(100) As String, assnumber(100) As Integer

        how_many = 0
        without_id = ""
        asset_number = ""

        tid = Trim(Str(id_found))

        temp = DataRow_Retrieve_Data.LRow4("asset_id=" & id_found)
        If temp.length > 0 Then
            found_them = -1
            primary_id = id_found
        End If
        If found_them = 0 Then
            temp = DataRow_Retrieve_Data.LRow4("duplicate_asset_id=" & id_found)
            If temp.length > 0 Then
                primary_id = Vrow(temp(0)("asset_id"))
                found_them = -1
            End If
        End If
        If found_them = 0 Then
            srh_asset(the_row) = "asset_id = " & id_found
            assnumber(the_row) = id_found
            the_row = the_row + 1
        Else
            srh_asset(the_row) = "asset_id = " & primary_id
            assnumber(the_row) = primary_id
            the_row = the_row + 1

            ' Copies are selected from whatever Dtset_S_V4 holds at call time.
            R = Dtset_S_V4.Tables(0).Select("asset_id=" & primary_id)
            For Each row As DataRow In R

                real_id = Mrow(row, "duplicate_asset_id")
                srh_asset(the_row) = "asset_id =" & real_id
                assnumber(the_row) = real_id
                the_row = the_row + 1
            Next
        End If

        For K = 0 To the_row - 1
            If K = 0 Then
                srh = srh_asset(K)
                found_them = InStr(srh_asset(K), "=")
                If Trim(Mid(srh_asset(K), found_them + 1, Len(srh_asset(K)))) <> tid Then
                    without_id = srh_asset(K)
                    asset_number = asset_number & Str(assnumber(K)) & ","
                End If
            Else
                srh = srh & " OR " & srh_asset(K)
                found_them = InStr(srh_asset(K), "=")
                If Trim(Mid(srh_asset(K), found_them + 1, Len(srh_asset(K)))) <> tid Then
                    If Len(without_id) = 0 Then
                        without_id = srh_asset(K)
                        asset_number = asset_number & Str(assnumber(K)) & ","
                    Else
                        without_id = without_id & " OR " & srh_asset(K)
                        asset_number = asset_number & Str(assnumber(K)) & ","
                    End If
                End If
            End If
        Next K

        how_many = the_row

        If Len(without_id) > 0 Then
            without_id = "(" & without_id & ")"
        End If
    End Sub
End Module
