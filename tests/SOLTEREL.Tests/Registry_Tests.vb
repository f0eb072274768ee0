''' <summary>
''' The Registry (main-menu entry "Registry"), run in Areas_Host from 002's start: weddings entered on the
''' Marriage tab and saved, then found again with Previous.
''' </summary>
Public Class Registry_Tests

    <Fact>
    Public Sub A_wedding_is_refused_without_its_names_then_two_are_saved_stepped_back_to_and_found_by_use()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(39, "marriage",
                "|Peter|White|Sue|01/05/2026|Eve Witness|Fay Witness",
                "Smith|John|Brown|Mary|12/03/2026|Ann Witness|Bob Witness",
                "Jones|Peter|White|Sue|06/20/2026|Cat Witness|Dan Witness") ' month first, as this machine's culture writes dates
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            ' The code refuses a wedding without the groom's surname, and keeps it on screen.
            Assert.Contains("MESSAGE Unable to save this Wedding Record until you have entered a 'Groom's Surname'", output)
            Dim rows = run.Query("SELECT [Groom_Surname], [Bride_Surname], [Witness1], [Witness2] FROM [Tbl_Registry_Marriage_Table] ORDER BY [Marriage_Record_id]")
            Assert.Equal({"Smith Brown Ann Witness Bob Witness", "Jones White Cat Witness Dan Witness"}, rows.Select(Function(r) String.Join(" ", r)))
            Assert.Contains("PREVIOUS Smith & Brown Ann Witness", output)
            ' Typed, saved and found through controls a user can reach (none covered, hidden or off the window).
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("FIND Jones White", output)
            Assert.Contains("FOUND 1 Jones & White Cat Witness", output)
        End Using
    End Sub

    <Fact>
    Public Sub Commitments_and_funerals_are_saved_linked_to_families_stepped_through_and_found()
        Using run As New Areas_Run({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (1, 'Smith')")
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (2, 'Brown')")
            ' Dates as this machine's culture writes them (month first).
            Dim output As String = run.Run(39, "records",
                "C||Peter|05/01/2026|", "C|Smith|John|03/12/2026|John", "C|Brown|Ann|06/20/2026|",
                "F|White|Sue|02/02/2026|", "F|Green|Tom|03/23/2026|Ann")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("MESSAGE Unable to save this Commitment Record until you have entered a 'Surname'", output)
            Assert.Equal({"Smith John", "Brown Ann"}, run.Query("SELECT [Surname], [Given] FROM [Tbl_Registry_Commitment_Table] ORDER BY [Commitment_Record_id]").Select(Function(r) r(0) & " " & r(1)))
            Assert.Equal({"White Sue", "Green Tom"}, run.Query("SELECT [Surname], [Given] FROM [Tbl_Registry_Funeral_Table] ORDER BY [Funeral_Record_id]").Select(Function(r) r(0) & " " & r(1)))
            Assert.Equal(2, run.Query("SELECT * FROM [Tbl_Registry_Family_Link]").Count)
            ' Previous from a new record goes to the last funeral, then the one before; Next comes back.
            Assert.Contains("MOVE Tool_Previous Green Tom Brown", output)
            Assert.Contains("MOVE Tool_Previous White Sue", output)
            Assert.Contains("MESSAGE Unable to Move Back as this is the first Funeral Record", output)
            Assert.Contains("MOVE Tool_Next Green Tom Brown", output)
            Assert.Contains("FIND Smith John", output)
            Assert.Contains("FOUND 0 Smith John Smith", output)
            Assert.Contains("LINKS 03/12/2026;;Smith John;Smith J & M (John);1;1;1", output) ' the family's registry records
        End Using
    End Sub

    <Fact>
    Public Sub Registry_settings_are_typed_into_their_lists_saved_on_close_and_not_on_cancel()
        Using run As New Areas_Run({"Smith", "John"})
            ' An empty entry is typed once: the code adds nothing for it.
            Dim output As String = run.Run(42, "settings", "0|Baptism", "0|  ", "0|Membership", "1|St Test Church", "4|Rest Well Funerals")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("LISTS Baptism,Membership|St Test Church", output)
            Assert.Equal({"Baptism 1", "Membership 2"}, run.Query("SELECT [Commitment], [Position1] FROM [tbl_registry_commitment_setup] ORDER BY [Position1]").Select(Function(r) r(0) & " " & r(1)))
            Assert.Equal("St Test Church", run.Query("SELECT [Location] FROM [tbl_registry_location_setup]").Single()(0))
            Assert.Equal("Rest Well Funerals", run.Query("SELECT [Director] FROM [tbl_registry_director_setup]").Single()(0))
            ' Reopened, the lists are as saved; an entry then cancelled is not kept.
            output = run.Run(42, "settings", "0|Confirmation", "cancel")
            Assert.Contains("OPENED Baptism,Membership|St Test Church", output)
            Assert.Contains("LISTS Baptism,Membership,Confirmation|St Test Church", output)
            Assert.Equal(2, run.Query("SELECT * FROM [tbl_registry_commitment_setup]").Count)
            Assert.Contains("CHOICES Baptism,Membership|St Test Church|Rest Well Funerals", run.Run(39, "choices")) ' the Registry opens with them to choose from
        End Using
    End Sub

    <Fact>
    Public Sub A_funeral_director_moved_down_keeps_its_new_place_after_Close()
        Using run As New Areas_Run({"Smith", "John"})
            Dim output As String = run.Run(42, "settings", "4|Rest Well Funerals", "4|Abbey Funerals")
            Assert.DoesNotContain("EXCEPTION", output)
            ' Reopened, the first director is moved below the second, and Close saves the new order.
            output = run.Run(42, "settings", "down|4|0")
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Equal({"Abbey Funerals", "Rest Well Funerals"}, run.Query("SELECT [Director] FROM [tbl_registry_director_setup] ORDER BY [Position1]").Select(Function(r) r(0)))
        End Using
    End Sub

    <Fact>
    Public Sub A_commitment_keeps_its_lettered_certificate_and_the_first_sponsor_type()
        Using run As New Areas_Run({"Smith", "John"})
            run.Run(42, "settings", "3|Godparent")
            Dim output As String = run.Run(39, "sponsor", "Smith|John|C-1001|Godparent|Ann Smith")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("SPONSOR Godparent Ann Smith", output)
            Assert.Equal("C-1001 1 Ann Smith", String.Join(" ", run.Query("SELECT [Certificate_Number], [Sponsor1_id], [Sponsor1] FROM [Tbl_Registry_Commitment_Table]").Single()))
        End Using
    End Sub

    <Fact>
    Public Sub Find_lists_the_sponsor_types_and_finds_a_commitment_by_one()
        Using run As New Areas_Run({"Smith", "John"})
            run.Run(42, "settings", "3|Godparent", "3|Sponsor")
            Dim output As String = run.Run(39, "registry sponsor find", "Smith|John|C-1|Godparent|Ann Smith", "Brown|Mary|C-2|Sponsor|Bob Brown", "Sponsor")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("UNUSABLE", output)
            Assert.Contains("SPONSOR TYPES |Godparent|Sponsor", output) ' after the blank entry that clears the filter
            Assert.Contains("FIND Sponsor Brown Mary" & vbLf, output.Replace(vbCr, ""))
        End Using
    End Sub

    <Fact>
    Public Sub The_weddings_brief_report_prints_the_weddings_on_its_pages()
        Using run As New Areas_Run({"Smith", "John"})
            For Each w In {New Object() {1, "Smith", "John", "Brown", "Mary", New Date(2026, 3, 12)}, New Object() {2, "Jones", "Peter", "White", "Sue", New Date(2026, 6, 20)}}
                run.Execute("INSERT INTO [Tbl_Registry_Marriage_Table] ([Marriage_Record_id], [Groom_Surname], [Groom_Given], [Bride_Surname], [Bride_Given], [Marriage_Date]) VALUES (?, ?, ?, ?, ?, ?)", w)
            Next
            Dim output As String = run.Run(39, "report", "R1204")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Dim page = output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Single(Function(l) l.StartsWith("PAGE "))
            Assert.Matches("^PAGE 1 .*\|John Smith & Mary Brown\|.*\|Peter Jones & Sue White\|Page: 1$", page)
        End Using
    End Sub

    <Fact>
    Public Sub The_commitment_report_for_a_sponsor_type_lists_it_as_first_or_second_sponsor()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_registry_sponsor_setup] ([Sponsor_id], [Sponsor], [Position1]) VALUES (9, 'Godparent', 1)")
            For Each c In {New Object() {1, "Aldous", 9, 0}, New Object() {2, "Brewer", 0, 9}, New Object() {3, "Coulter", 0, 0}}
                run.Execute("INSERT INTO [Tbl_Registry_Commitment_Table] ([Commitment_Record_id], [Surname], [Given], [Sponsor1_id], [Sponsor2_id]) VALUES (?, ?, 'Ann', ?, ?)", c)
            Next
            Dim output As String = run.Run(39, "report", "R1201", "Godparent")
            Dim page = output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Single(Function(l) l.StartsWith("PAGE "))
            Assert.Contains("Aldous", page)
            Assert.Contains("Brewer", page)
            Assert.DoesNotContain("Coulter", page)
        End Using
    End Sub

    <Fact>
    Public Sub A_found_wedding_is_mapped_at_the_grooms_address()
        Using run As New Areas_Run({"Smith", "John"})
            run.Execute("INSERT INTO [tbl_suburb_setup] ([suburb_id], [suburb], [postcode]) VALUES (7, 'Parramatta', '2150')") ' the registry's suburbs list
            run.Execute("INSERT INTO [Tbl_Registry_Marriage_Table] ([Marriage_Record_id], [Groom_Surname], [Groom_Given], [Groom_Street1], [Groom_Suburb_id], [Bride_Surname], [Bride_Given]) VALUES (1, 'Smith', 'John', '1 Church St', 7, 'Brown', 'Mary')")
            Dim output As String = run.Run(39, "map")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.DoesNotContain("MESSAGE", output.Substring(output.IndexOf("STARTED")).Replace("MESSAGE The map could not be opened in the web browser", "")) ' no record is opened when Find closes after the map (no browser here)
            Assert.Contains("MAP John Smith|1 Church St|Parramatta 2150|NSW|Australia", output)
        End Using
    End Sub

    <Fact>
    Public Sub A_wedding_certificate_letter_is_merged_for_each_wedding()
        Using run As New Areas_Run({"Smith", "John"})
            For Each w In {New Object() {1, "Smith", "John", "Brown", "Mary", "C-101"}, New Object() {2, "Jones", "Peter", "White", "Sue", "C-102"}}
                run.Execute("INSERT INTO [Tbl_Registry_Marriage_Table] ([Marriage_Record_id], [Groom_Surname], [Groom_Given], [Bride_Surname], [Bride_Given], [Certificate_Number]) VALUES (?, ?, ?, ?, ?, ?)", w)
            Next
            IO.File.WriteAllText(run.Data & "Training/Letter/Wedding Certificate.CsL", "Certificate of marriage for [Primary_Adult_Name] [Surname]")
            ' As the letter editor saves it: its don't-print flags (none), A4 in millimetres and its margins.
            IO.File.WriteAllLines(run.Data & "Training/Letter/Wedding Certificate.CsL.settings", {"0,0,0,0,0,0,0", "210", "294", "20", "20", "20", "20"})
            Dim output As String = run.Run(39, "report", "T")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("EXCEPTION", output)
            ' A letter a page, the groom's then the bride's of each wedding (by the groom's surname).
            Dim pages = output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.Contains("Certificate of marriage for")).ToList()
            Assert.Equal({"Peter Jones", "Sue White", "John Smith", "Mary Brown"}, pages.Select(Function(l) Text.RegularExpressions.Regex.Match(l, "Certificate of marriage for ([A-Za-z]+ [A-Za-z]+)").Groups(1).Value))
            Assert.StartsWith("PAGE 1 ", pages(0))
        End Using
    End Sub
End Class
