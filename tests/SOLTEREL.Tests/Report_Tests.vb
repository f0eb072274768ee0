Imports SOLTEREL

''' <summary>
''' Issue 22: reports, worked in Areas_Host (Report_Steps) on 002 started as the installation leaves it, with the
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
    ''' Issue 60: Print > Report, OK in the viewer prints the report on the default printer (build/desktop.sh's "PDF" queue,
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
            Dim printed As String = ""
            For second As Integer = 1 To 30 ' the queue writes the PDF after the program has handed the job on
                For Each pdf In New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/PDF").GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= started)
                    Dim text As Process = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Dim read As String = text.StandardOutput.ReadToEnd()
                    text.WaitForExit()
                    If read.Contains("Brown") AndAlso read.Contains("John & Mary") Then printed = read
                Next
                If printed <> "" Then Exit For
                Threading.Thread.Sleep(1000)
            Next
            Assert.Equal("Brown|Ann|Smith|John & Mary|Page: 1", String.Join("|", printed.Split({vbLf, vbFormFeed}, StringSplitOptions.RemoveEmptyEntries))) ' before: no text, only the header's rule
        End Using
    End Sub

    ''' <summary>
    ''' Issue 66: Quenby (Osric, Maren) and Thorsell (Leif, Ingrid) added in the Editor, each adult with his email, mobile and
    ''' individual date (Baptism, Confirmation, named in Setup > Family File), the family's street, phone, email and other contact;
    ''' issue 75: and each adult the individual group of <paramref name="groups"/> (named in Setup > Family File too).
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
    ''' Issue 75: Osric given Bell Choir and Leif Hiking Club in the Editor; Group Members with All Details heads each page with
    ''' its own group and shows each member with the family's phone and street.
    ''' </summary>
    <Fact>
    Public Sub Group_Members_with_All_Details_heads_each_page_with_its_group_and_shows_each_members_phone_and_street()
        Using run = Manual_Families(groups:={"Bell Choir", "Hiking Club"})
            Dim output As String = run.Run(9, "create", "Group Members with All Details")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1: Bell Choir|Osric Quenby|17 Wattle Grove|0295551234|Home Phone:", output) ' before: headed "Group Active", no street or phone
            Assert.Contains("PAGE 2: Hiking Club|Leif Thorsell|9 Banksia Lane|0295559876|Home Phone:", output) ' before: headed "Bell Choir"
        End Using
    End Sub

    ''' <summary>Issue 75: Group Members with Leader 1 lists the groups that the Editor gave, each with its leader (typed in Setup > Family File's Group Details window) and its members.</summary>
    <Fact>
    Public Sub Group_Members_with_Leader_1_lists_each_group_with_its_leader_and_members()
        Using run = Manual_Families(groups:={"Bell Choir", "Hiking Club"})
            run.Run(0, "legend setup", "Group Details|Bell Choir|Ann Lee|0400 111 222")
            Dim output As String = run.Run(9, "create", "Group Members with Leader 1")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1: Bell Choir|Leader: Ann Lee 0400 111 222   Assistant Leader:     Host:  |Osric Quenby|17 Wattle Grove|", output) ' before: "Teams with Personal Information" and no one; then no leader
            Assert.Contains("PAGE 2: Hiking Club|Leif Thorsell|9 Banksia Lane|", output)
        End Using
    End Sub

    ''' <summary>Issue 66: the Manual report shows for both families what is ticked in its settings window and nothing else; of the Individual Dates only the one ticked.</summary>
    <Fact>
    Public Sub The_manual_report_shows_what_is_ticked_in_its_settings_for_each_family()
        Using run = Manual_Families()
            Dim output As String = run.Run(9, "manual", "Personal Email|Personal Mobile|Residential Address|Phone|Family Email|Other Contacts")
            Assert.DoesNotContain("ERROR", output)
            Assert.Contains("PAGE 1: Quenby|Osric|Maren|Osric: osric@quenby.test, 0411 222 333  0295551234, home@quenby.test  17 Wattle Grove|Neighbour Jo|0299990000|" &
                            "Thorsell|Leif|Ingrid|Leif: leif@thorsell.test, 0422 333 444  0295559876, home@thorsell.test  9 Banksia Lane|Aunt Bea|0299991111|Page: 1" & vbLf, output) ' before: the names only
            Assert.DoesNotContain("OVERLAP", output) ' Other Contacts below the Details' lines
            output = run.Run(9, "manual", "Family Condition|Family File Created & Last Edit Date|Person ID|Baptism")
            Dim made As String = Today.ToString("MM/dd/yyyy")
            Assert.Contains("PAGE 1: Quenby|Osric|Maren|Osric: ID 1  Maren: ID 2  Active  Created " & made & ", Last Edit " & made & "|Osric|Baptism|03/15/2004|" &
                            "Thorsell|Leif|Ingrid|Leif: ID 3  Ingrid: ID 4  Active  Created " & made & ", Last Edit " & made & "|Page: 1" & vbLf, output) ' Leif's Confirmation not ticked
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
            Assert.Contains("DIALOG Report_Startup", output) ' the startup and save dialogs show and end (Mono threw on them)
            Assert.Contains("SAVED Names.CsR", output) ' Surname, Primary Adult Name and the page header chosen
            Assert.Contains("MESSAGE Please enter the amount of families", output) ' a preview run with no amount
            Assert.Contains("PAGE 1 Brown|Ann|Smith|John", output)
        End Using
    End Sub

    ''' <summary>
    ''' Issue 56: a custom report with a finance field is listed in Financial Records' Custom Receipts and its Full Display;
    ''' run there as a receipt, the preview saved in its viewer is shown in the report tree and opened in full from it.
    ''' </summary>
    <Fact>
    Public Sub A_custom_report_with_a_finance_field_is_listed_in_the_financial_records_custom_receipts()
        Using run = Families({"Smith", "John"})
            Assert.Contains("SAVED Giving.CFR", run.Run(22, "custom report", "Giving", "Receipt Amount"))
            ' the finance project made in Setup first, John's P.I.N. and his giving of today
            Dim output As String = run.Run(0, "custom receipts", "1|Offering", Date.Today.ToString("yyyy-MM-dd"), "101|20")
            Assert.Contains("CUSTOM RECEIPTS Full Display|Giving" & vbLf, output) ' before: Full Display only
            Assert.Contains("FULL DISPLAY Giving" & vbLf, output) ' before: none
            Assert.Contains("PAGE 1: Smith|John|$20.00", output)
            Assert.True(IO.File.Exists(run.Data & "Local_settings/Report_Preview_User/Giving.CFp")) ' before: beside the data folder, named with its backslashes
            Assert.Contains("PREVIEW True ", output) ' before: False none
            Assert.Matches("FULL PREVIEW [0-9]+x[0-9]+", output) ' before: no full preview (.Cfp)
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
