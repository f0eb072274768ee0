Imports SOLTEREL

''' <summary>
''' Reports, worked in Areas_Host (Report_Steps) on 002 started as the installation leaves it, with the
''' families' surname records and the installation's custom report and template folders.
''' </summary>
Public Class Report_Tests

    Friend Shared Function Families(ParamArray given As String()()) As Areas_Run
        Dim run As New Areas_Run(given)
        ' The export folder setting (Global Settings, Export) points at the saved reports' folder beside the program's.
        Directory.CreateDirectory(run.Root & "RDFs")
        Dim global_file As String = run.Data & "Training/Global/" & Global_DB
        IO.File.Copy(run.App & "master/" & Global_DB, global_file)
        Using con As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & global_file)
            con.Open()
            Start_Tests.Run(con, "UPDATE [tbl_startup] SET [Export_Path_Option] = ?, [Export_Path] = ?", "1", run.Root & "RDFs")
        End Using
        For i As Integer = 0 To given.Length - 1
            run.Execute("INSERT INTO [tbl_surname] ([Surname_ID], [Surname]) VALUES (?, ?)", i + 1, given(i)(0))
        Next
        Return run
    End Function

    <Fact>
    Public Sub Create_Reports_runs_the_chosen_report_on_the_filtered_families_and_saves_its_document()
        Using run = Families({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            Dim saved As String = run.Root & "RDFs/names.rdf"
            Dim output As String = run.Run(9, "create", "Names Report", "names.rdf")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGES 1", output)
            Assert.Contains("PAGE 1: Brown|Ann|Smith|John & Mary|Page: 1", output) ' a family a row, a couple on one line
            Assert.Contains("MESSAGE The report has been saved to " & saved, output)
            Assert.True(IO.File.Exists(saved))
        End Using
    End Sub

    ''' <summary>
    ''' Print > Report, OK in the viewer prints the report on the default printer (build/desktop.sh's "PDF" queue,
    ''' which writes each job as a PDF in the printing user's ~/PDF); with no print server the program says so.
    ''' </summary>
    <Fact>
    Public Sub Create_Reports_prints_the_report_to_the_printer_and_says_when_none_is_installed()
        Using run = Families({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            run.No_Printer = True
            Assert.Contains("MESSAGE Currently No Printers are installed to print this report", run.Run(9, "print", "Names Report"))
            run.No_Printer = False
            Dim started As Date = Date.Now.AddSeconds(-1)
            Dim output As String = run.Run(9, "print", "Names Report")
            Assert.DoesNotContain("ERROR", output)
            Assert.DoesNotContain("MESSAGE Currently No Printers", output)
            Assert.Contains("PRINTED Pastoral Care Document", output)
            Assert.Equal("Brown|Ann|Smith|John & Mary|Page: 1", String.Join("|", Read("pdftotext", Printed(started, "John & Mary")).Split({vbLf, vbFormFeed}, StringSplitOptions.RemoveEmptyEntries)))
        End Using
    End Sub

    ''' <summary>What a poppler tool (pdftotext, pdfinfo) reads from every page of the PDF.</summary>
    Private Shared Function Read(tool As String, pdf As String) As String
        Dim p As Process = Process.Start(New ProcessStartInfo(tool, "-f 1 -l 99 """ & pdf & """" & If(tool = "pdftotext", " -", "")) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Read = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
    End Function

    ''' <summary>The PDF that the default printer wrote since started with <paramref name="word"/> in its text (the queue writes it after the program has handed the job on).</summary>
    Private Shared Function Printed(started As Date, word As String) As String
        For second As Integer = 1 To 30
            For Each pdf In New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/PDF").GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= started)
                If Read("pdftotext", pdf.FullName).Contains(word) Then Return pdf.FullName
            Next
            Threading.Thread.Sleep(1000)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Quenby (Osric, Maren) and Thorsell (Leif, Ingrid) added in the Editor, each adult with his email, mobile and
    ''' individual date (Baptism, Confirmation, named in Setup > Family File), the family's street, phone, email and other contact;
    ''' and each adult the individual group of <paramref name="groups"/> (named in Setup > Family File too).
    ''' </summary>
    Friend Shared Function Manual_Families(Optional setup As Action(Of Areas_Run) = Nothing, Optional groups As String() = Nothing) As Areas_Run
        Dim run As New Areas_Run()
        setup?.Invoke(run)
        groups = If(groups, {})
        run.Run(0, {"legend setup", "Individual Dates|Baptism", "Individual Dates|Confirmation"}.Concat(groups.Select(Function(g) "Individual Groups|" & g)).ToArray())
        Dim i As Integer = 0
        For Each family In {"Quenby|Osric|Maren|osric@quenby.test|0411 222 333|17 Wattle Grove|0295551234|home@quenby.test|Baptism|03/15/2004|Neighbour Jo|0299990000",
                            "Thorsell|Leif|Ingrid|leif@thorsell.test|0422 333 444|9 Banksia Lane|0295559876|home@thorsell.test|Confirmation|06/20/2005|Aunt Bea|0299991111"}
            Assert.DoesNotContain("UNUSABLE", run.Run(1, "manual family", family & If(i < groups.Length, "|" & groups(i), "")))
            i += 1
        Next
        Return run
    End Function

    ''' <summary>
    ''' Osric given Bell Choir and Leif Hiking Club in the Editor; Group Members with All Details heads each page with
    ''' its own group and shows each member with the family's phone and street.
    ''' </summary>
    <Fact>
    Public Sub Group_Members_with_All_Details_heads_each_page_with_its_group_and_shows_each_members_phone_and_street()
        Using run = Manual_Families(groups:={"Bell Choir", "Hiking Club", "Chess", "Drama", "Garden", "Youth"})
            Dim output As String = run.Run(9, "create", "Group Members with All Details")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1: Bell Choir|Osric Quenby|17 Wattle Grove|0295551234|Home Phone:", output)
            Assert.Contains("PAGE 2: Hiking Club|Leif Thorsell|9 Banksia Lane|0295559876|Home Phone:", output)
            Assert.Contains("PAGE 6: Youth", output) ' six groups, four people
            Assert.DoesNotContain("PAGE 7:", output) ' a page a group, and none more
        End Using
    End Sub

    ''' <summary>Group Members with All Details (landscape, a page a group) printed: each sheet lies wide, unturned, whole to its last column and "Page: n".</summary>
    <Fact>
    Public Sub A_printed_landscape_report_comes_out_whole_and_wide_on_every_page()
        Using run = Manual_Families(groups:={"Bell Choir", "Hiking Club"})
            Dim started As Date = Date.Now.AddSeconds(-1)
            Assert.Contains("PRINTED Pastoral Care Document", run.Run(9, "print", "Group Members with All Details"))
            Dim pdf As String = Printed(started, "Hiking Club")
            Dim pages = Read("pdftotext", pdf).Split(vbFormFeed)
            Assert.Matches("Bell Choir[\s\S]*osric@quenby.test[\s\S]*Page: 1", pages(0))
            Assert.Matches("Hiking Club[\s\S]*leif@thorsell.test[\s\S]*Page: 2", pages(1))
            Assert.DoesNotMatch("\d size: *(?! |841 x 595 )|rot: *[1-9]", Read("pdfinfo", pdf)) ' A4 landscape, unturned
        End Using
    End Sub

    ''' <summary>Group Members with Leader 1 lists the groups that the Editor gave, each with its leader (typed in Setup > Family File's Group Details window) and its members.</summary>
    <Fact>
    Public Sub Group_Members_with_Leader_1_lists_each_group_with_its_leader_and_members()
        Using run = Manual_Families(groups:={"Bell Choir", "Hiking Club"})
            run.Run(0, "legend setup", "Group Details|Bell Choir|Ann Lee|0400 111 222")
            Dim output As String = run.Run(9, "create", "Group Members with Leader 1")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1: Bell Choir|Leader: Ann Lee 0400 111 222   Assistant Leader:     Host:  |Osric Quenby|17 Wattle Grove|", output)
            Assert.Contains("PAGE 2: Hiking Club|Leif Thorsell|9 Banksia Lane|", output)
        End Using
    End Sub

    ''' <summary>The Manual report shows for both families what is ticked in its settings window and nothing else; of the Individual Dates only the one ticked.</summary>
    <Fact>
    Public Sub The_manual_report_shows_what_is_ticked_in_its_settings_for_each_family()
        Using run = Manual_Families()
            Dim output As String = run.Run(9, "manual", "Personal Email|Personal Mobile|Residential Address|Phone|Family Email|Other Contacts")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1: Quenby|Osric|Maren|Osric: osric@quenby.test, 0411 222 333  0295551234, home@quenby.test  17 Wattle Grove|Neighbour Jo|0299990000|" &
                            "Thorsell|Leif|Ingrid|Leif: leif@thorsell.test, 0422 333 444  0295559876, home@thorsell.test  9 Banksia Lane|Aunt Bea|0299991111|Page: 1" & vbLf, output)
            Assert.DoesNotContain("OVERLAP", output) ' Other Contacts below the Details' lines
            output = run.Run(9, "manual", "Family Condition|Family File Created & Last Edit Date|Person ID|Baptism")
            Dim made As String = Today.ToString("MM/dd/yyyy")
            Assert.Contains("PAGE 1: Quenby|Osric|Maren|Osric: ID 1  Maren: ID 2  Active  Created " & made & ", Last Edit " & made & "|Osric|Baptism|03/15/2004|" &
                            "Thorsell|Leif|Ingrid|Leif: ID 3  Ingrid: ID 4  Active  Created " & made & ", Last Edit " & made & "|Page: 1" & vbLf, output) ' Leif's Confirmation not ticked
        End Using
    End Sub

    ''' <summary>
    ''' Okonkwo, whose Chidi is given a birth date, an occupation and a medical entry (named in Setup > Family File), and Castellano
    ''' with neither, added in the Editor with their residential and postal streets and a file memo.
    ''' </summary>
    Friend Shared Function Subject_Families() As Areas_Run
        Dim run As New Areas_Run()
        run.Run(0, "legend setup", "Occupation|Beekeeper", "Medical|Peanut Allergy")
        For Each family In {"Okonkwo|Chidi|Amara|4 Acacia Road|PO Box 12|Keeps bees behind the hall|Beekeeper|Peanut Allergy|03/15/1980",
                            "Castellano|Lucia|Dario|8 Olive Street|PO Box 34|Visits in the evening|||"}
            Assert.DoesNotContain("UNUSABLE", run.Run(1, "subject family", family))
        Next
        Return run
    End Function

    ''' <summary>All Family Information, the first report run, with its addresses left ticked and the memo ticked: Chidi's age as at today.</summary>
    <Fact>
    Public Sub All_Family_Information_shows_the_ticked_addresses_and_memo_and_only_the_subjects_a_family_has()
        Using run = Subject_Families()
            Dim output As String = run.Run(9, "all information", "Family File Memo")
            Assert.DoesNotContain("EXCEPTION", output)
            Dim age As Integer = Today.Year - 1980 - If(Today < New Date(Today.Year, 3, 15), 1, 0)
            Assert.Contains("PAGE 1: Castellano|Lucia|Dario|8 Olive Street  PO Box 34  Visits in the evening|Okonkwo|Chidi|Amara|4 Acacia Road  PO Box 12  " &
                            "Keeps bees behind the hall|03/15/1980|Chidi|" & age & "|Beekeeper|Chidi|Occupation:|Peanut Allergy |Chidi|Medical:|Page: 1" & vbLf, output)
        End Using
    End Sub

    ''' <summary>A subject report shows the subject under the family that has it and nothing under the other.</summary>
    <Fact>
    Public Sub A_subject_report_shows_nothing_under_a_family_without_the_subject()
        Using run = Subject_Families()
            Dim output As String = run.Run(9, "create", "Occupation")
            Assert.Contains("PAGE 1: Castellano|Lucia|Dario|Okonkwo|Chidi|Amara|Beekeeper|Chidi|Page: 1" & vbLf, output)
        End Using
    End Sub

    ''' <summary>Church Directory 1, after the Birth Date report has set PassB to its as-at date: each family's block shows its own adult and child once, with its address.</summary>
    <Fact>
    Public Sub Church_Directory_1_shows_each_familys_own_names_once_in_its_block()
        Using run = Manual_Families()
            Dim output As String = run.Run(9, "create", "Birth Date|Church Directory 1")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1: Quenby|Osric|Maren|17 Wattle Grove|Thorsell|Leif|Ingrid|9 Banksia Lane|Page: 1" & vbLf, output)
        End Using
    End Sub

    ''' <summary>Church Directory 9 on families made by Add a Family, whose people have no details: its personal details sub report prints nothing, not its designer's "Name".</summary>
    <Fact>
    Public Sub Church_Directory_9_prints_nothing_for_people_without_details()
        Using run As New Areas_Run()
            Dim output As String = run.Run(0, "families", "Smith|John|Mary|smith@church.test", "Brown|Ann|Tom|brown@church.test")
            output &= run.Run(9, "create", "Church Directory 9")
            Assert.Contains("PAGE 1: Brown|Ann|Tom|Smith|John|Mary|Page: 1" & vbLf, output)
        End Using
    End Sub

    ''' <summary>Portrait Directory 12 (listed with the exchange reports, Exchange_Church.dat) shows each family's names in its portrait details, not the designer's placeholders.</summary>
    <Fact>
    Public Sub Portrait_Directory_12_shows_each_familys_names()
        Using run As New Areas_Run()
            IO.File.WriteAllText(run.Data & "Local_settings/Exchange_Church.dat", "")
            Dim output As String = run.Run(0, "families", "Smith|John|Mary|smith@church.test", "Brown|Ann|Tom|brown@church.test")
            output &= run.Run(9, "create", "Portrait Directory 12")
            Assert.Contains("PAGE 1: Brown|Ann|Tom|Smith|John|Mary|Page: 1" & vbLf, output)
        End Using
    End Sub

    ''' <summary>In Manual Report Settings, after Clear, ticking an individual date enables Date Filter again.</summary>
    <Fact>
    Public Sub The_manual_reports_date_filter_follows_a_date_ticked_after_Clear()
        Using run = Manual_Families()
            Assert.Contains("DATE FILTER True", run.Run(9, "manual", "Clear|Baptism"))
        End Using
    End Sub

    ''' <summary>Analysis > Family File > Birth Date on two families whose adults' birth dates are typed in Add a Family.</summary>
    <Fact>
    Public Sub Birth_Date_statistics_counts_the_typed_birth_dates_by_age()
        Using run As New Areas_Run()
            run.Run(1, "alert family", "Corbett|Clara|Colin|" & Today.AddYears(-37).ToString("MM/dd/yyyy"))
            run.Run(1, "alert family", "Dunmore|Dora|Dylan|" & Today.AddYears(-47).ToString("MM/dd/yyyy"))
            Dim output As String = run.Run(9, "create", "S138") ' the Birth Date node under Analysis, Family File
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains(" 30-35: 0; 35-40: 1; 40-45: 0; 45-50: 1; 50-55: 0;", output) ' the chart's values
            Assert.Contains("|Average Adult Age =|Unknown Dates =|Total People Found =|42.0|2|4|", output) ' the children have no birth date
        End Using
    End Sub

    ''' <summary>Analysis > Mapping > Map Density on families given a map number in Add a Family (Lindqvist none), each with a child.</summary>
    <Fact>
    Public Sub Map_Density_counts_the_adults_and_children_of_each_map_number()
        Using run As New Areas_Run()
            run.Run(0, "families", "Varga|Imre|Zsofia|v@church.test|12", "Quispe|Rosa|Mateo|q@church.test|7", "Lindqvist|Nils|Ida|l@church.test")
            Dim output As String = run.Run(9, "create", "Map Density")
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("|People not attached to a map:|6|4 (66.7%)|2 (33.3%)|", output) ' Lindqvist's two not attached
            Assert.Contains("|Map #|Adult Amount|%|7|1|16.7|1|16.7|12|1|16.7|1|16.7|Page: 1|", output) ' each map's adult and child
        End Using
    End Sub

    ''' <summary>
    ''' Osric's Baptism (Manual_Families) tagged in his family file, and an Individual Format email list saved in the
    ''' Email Manager: Group Analysis Individual Date, Individual Date Tagged and Email List count them.
    ''' </summary>
    <Fact>
    Public Sub Group_Analysis_counts_the_people_with_each_individual_date_its_tag_and_email_list()
        Using run = Manual_Families()
            Assert.DoesNotContain("UNUSABLE", run.Run(0, "date tag", "Quenby"))
            Assert.Contains("MESSAGE The New List 'Parish Emails' has been saved", run.Run(0, "email list", "Parish Emails", "individual"))
            Dim output As String = run.Run(9, "create", "S121|S127|S124") ' the Individual Date, Individual Date Tagged and Email List nodes under Group Analysis
            Assert.Contains("People with Individual Date:|People without Individual Date:|4|2 (50%)|2 (50%)|Amount|%|Amount|%|Individual Date|Baptism|1|25|Confirmation|1|25|", output)
            Assert.Contains("People with Tag:|People without Tag:|4|1 (25%)|3 (75%)|Amount|%|Amount|%|Individual Date|Baptism|1|25|Confirmation|0|0|", output)
            Assert.Contains("People with Email List:|People without Email List:|4|4 (100%)|0 (0%)|Amount|%|Amount|%|Email list|Parish Emails|4|100|", output)
        End Using
    End Sub

    ''' <summary>
    ''' A layout typed in Global Settings' Position Legend (map 7, then map 3 beside it) is saved and shown again at
    ''' the next start, where the grid typed before the legend is opened (2 km squares, K, 12) is saved with it; Map Distance
    ''' Density from map 7, B3 places each family.
    ''' </summary>
    <Fact>
    Public Sub Map_Distance_Density_places_the_families_by_the_Position_Legend_saved_in_Global_Settings()
        Using run As New Areas_Run()
            run.Run(0, "families", "Ashcombe|Alan|Amy|a@church.test|7|B3", "Carrington|Carl|Cleo|c@church.test|3|B3")
            Assert.Contains("LEGEND ||" & vbLf, run.Run(33, "legend", "7|3"))
            Assert.Contains("LEGEND 7|3|" & vbLf, run.Run(33, "legend"))
            Dim output As String = run.Run(9, "create", "Map Distance Density")
            Assert.DoesNotContain("EXCEPTION", output)
            Assert.Contains("|0 - 1 km|1|25|1|25|", output) ' Ashcombe's adult and child on map 7 at B3 itself
            Assert.Contains("|22 - 23 km|1|25|1|25|", output) ' Carrington's at B3 of map 3: 11 squares of 2 km along
            Assert.Contains("|22.0km|0.0km|11.0km|", output) ' the longest, shortest and average distances
        End Using
    End Sub

    <Fact>
    Public Sub View_Saved_Reports_opens_a_saved_report_with_its_pages()
        Using run = Families({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            run.Run(9, "create", "Names Report", "names.rdf")
            Dim output As String = run.Run(13, "saved", "names.rdf")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("VIEWING View Saved Reports - names print True", output)
            Assert.Contains("PAGE 1: Brown|Ann|Smith|John & Mary|Page: 1", output)
        End Using
    End Sub

    <Fact>
    Public Sub A_report_on_no_families_is_stopped_with_a_message_and_no_viewer()
        Using run = Families()
            Dim output As String = run.Run(9, "create", "Names Report")
            Assert.Contains("MESSAGE No people found for placing on the report", output)
            Assert.DoesNotContain("DIALOG Report_Viewer", output)
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub

    <Fact>
    Public Sub Custom_Report_Designer_saves_the_designed_report_and_runs_it_on_the_families()
        Using run = Families({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            Dim output As String = run.Run(22, "custom report", "Names")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("DIALOG Report_Startup", output) ' the startup and save dialogs show and end
            Assert.Contains("SAVED Names.CsR", output) ' Surname, Primary Adult Name and the page header chosen
            Assert.Contains("MESSAGE Please enter the amount of families", output) ' a preview run with no amount
            Assert.Contains("PAGE 1 Brown|Ann|Smith|John", output)
        End Using
    End Sub

    ''' <summary>New on a designed report not yet saved, Yes to saving it and its save window cancelled: the design stays.</summary>
    <Fact>
    Public Sub Custom_Report_Designer_keeps_the_design_when_its_save_is_cancelled_on_New()
        Using run = Families({"Smith", "John"})
            Dim output As String = run.Run(22, "custom new")
            Assert.Contains("MESSAGE The current 'Custom Report' has not had its alterations saved.", output)
            Assert.Contains("AFTER NEW 0|2|101" & vbLf, output)
        End Using
    End Sub

    ''' <summary>A family of two adults and a child, made in Add a Family, is listed once by its adults in the custom report's preview, and run once.</summary>
    <Fact>
    Public Sub Custom_report_preview_lists_a_family_with_a_child_once()
        Using run = Families()
            run.Run(1, "family members", "Ashford|Peter|Mary|Sam")
            Dim output As String = run.Run(22, "custom report", "Names", "Adult Names Combined")
            Assert.Contains("PREVIEW LIST Ashford Peter & Mary" & vbLf, output)
            Assert.Contains("PAGE 1 Ashford|Peter|Peter & Mary" & vbLf, output)
        End Using
    End Sub

    ''' <summary>
    ''' A custom report with a finance field is listed in Financial Records' Custom Receipts and its Full Display;
    ''' run there as a receipt, the preview saved in its viewer is shown in the report tree and opened in full from it.
    ''' </summary>
    <Fact>
    Public Sub A_custom_report_with_a_finance_field_is_listed_in_the_financial_records_custom_receipts()
        Using run = Families({"Smith", "John"})
            Assert.Contains("SAVED Giving.CFR", run.Run(22, "custom report", "Giving", "Receipt Amount"))
            ' the finance project made in Setup first, John's P.I.N. and his giving of today
            Dim output As String = run.Run(0, "custom receipts", "1|Offering", Date.Today.ToString("yyyy-MM-dd"), "101|20")
            Assert.Contains("CUSTOM RECEIPTS Full Display|Giving" & vbLf, output)
            Assert.Contains("FULL DISPLAY Giving" & vbLf, output)
            Assert.Contains("PAGE 1: Smith|John|$20.00", output)
            Assert.True(IO.File.Exists(run.Data & "Local_settings/Report_Preview_User/Giving.CFp"))
            Assert.Contains("PREVIEW True ", output)
            Assert.Matches("FULL PREVIEW [0-9]+x[0-9]+", output)
            Assert.DoesNotContain("ERROR", output)
        End Using
    End Sub

    <Fact>
    Public Sub Custom_Directory_Designer_saves_the_designed_directory_and_runs_it_on_the_families()
        Using run = Families({"Smith", "John", "Mary"}, {"Brown", "Ann"})
            Dim output As String = run.Run(17, "custom directory", "Families")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("SAVED Families.CsD", output) ' Surname and Adult Names Combined chosen at its startup
            Assert.Contains("PAGE 1 Brown|Ann|Smith|John & Mary|Page: 1", output)
        End Using
    End Sub
End Class
