Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' The layout and run that the report launchers' list reports share, built as the reports beside them
''' (Church_Directory_10, BarCode_01): a report header with the title, logo and report name, one detail row
''' per family or person from Master_Table (Retrieve_Report_Names2 in the given mode, with the surname, adult
''' and children names and the alphabetical label), the report's own sub reports below the names, and a page
''' footer with the page number. The sub reports read the row's people from Report_person_id,
''' Report_Given_Name and Report_surname_id, which Retrieve_Report_Names2 fills. Table_Switches names the
''' data tables (Setup_Report_Data_Tables) that the sub reports read. A report whose rows come from elsewhere
''' (registry, asset, roster, class room records) overrides Open_Tables and Next_Row; a statistics or group
''' members report fills Stat_Rows (Add_Stat, Group_Members_By) and prints a row each.
''' </summary>
Public Class People_List_Report
    Inherits SectionReport

    Protected WithEvents ReportHeader1 As New ReportHeader With {.Name = "ReportHeader1", .Height = 0.8!}
    Protected WithEvents PageHeader1 As New PageHeader With {.Name = "PageHeader1", .Height = 0!}
    Protected WithEvents Detail1 As New Detail With {.Name = "Detail1", .Height = 0.45!, .CanShrink = True}
    Protected WithEvents PageFooter1 As New PageFooter With {.Name = "PageFooter1", .Height = 0.35!}
    Protected WithEvents ReportFooter1 As New ReportFooter With {.Name = "ReportFooter1", .Height = 0!}

    Protected Title As New TextBox With {.Name = "Title", .Top = 0.05!, .Width = 5.5!, .Height = 0.3!}
    Protected Report_Name As New TextBox With {.Name = "Report_Name", .Top = 0.4!, .Width = 5.5!, .Height = 0.25!}
    Protected Logo As New Picture With {.Name = "Logo", .Left = 5.6!, .Width = 1.5!, .Height = 0.7!}
    Protected Header_line As New Line With {.Name = "Header_line", .Top = 0.75!, .Width = 7.2!, .X2 = 7.2!, .Y1 = 0.75!, .Y2 = 0.75!}
    Protected Alpha_Label As New TextBox With {.Name = "Alpha_Label", .Width = 0.4!, .Height = 0.2!}
    Protected surname As New TextBox With {.Name = "surname", .Left = 0.4!, .Width = 2.2!, .Height = 0.2!}
    Protected Adult_name As New TextBox With {.Name = "Adult_name", .Left = 2.6!, .Width = 4.6!, .Height = 0.2!}
    Protected children_Name As New TextBox With {.Name = "children_Name", .Left = 2.6!, .Top = 0.2!, .Width = 4.6!, .Height = 0.2!}
    Protected Page_Number As New Label With {.Name = "Page_Number", .Left = 6.2!, .Top = 0.1!, .Width = 1!, .Height = 0.2!}
    Protected thin_line As New Line With {.Name = "thin_line", .Width = 7.2!, .X2 = 7.2!}
    Protected thick_line As New Line With {.Name = "thick_line", .Top = 0.03!, .Width = 7.2!, .X2 = 7.2!, .Y1 = 0.03!, .Y2 = 0.03!, .LineWeight = 3}
    Protected Footer_vision As New TextBox With {.Name = "Footer_vision", .Top = 0.1!, .Width = 6!, .Height = 0.2!}
    ''' <summary>What a report without sub reports shows of the row beneath its names (Fill_Row).</summary>
    Protected Details As New TextBox With {.Name = "Details", .Left = 0.4!, .Top = 0.4!, .Width = 6.8!, .Height = 0.2!}

    ''' <summary>Row index that Retrieve_Report_Names2 moves on; -1 before the first row.</summary>
    Protected pos As Integer = -1
    Protected Landscape As Integer
    ''' <summary>Whether each row's people join the email/SMS send list (Retrieve_Report_Names2's rows do).</summary>
    Protected Adds_To_Send_List As Boolean = True
    Protected Name_Mode As Integer
    ''' <summary>The row's name boxes that its sub report prints from PassA to PassC (Next_Row sets them); left blank in the row.</summary>
    Protected Names_In_Sub_Report As TextBox() = {}
    Protected Table_Switches As Integer()
    Private ReadOnly Sub_Report_Makers As Func(Of SectionReport)()
    Private ReadOnly Sub_Report_Controls As New List(Of SubReport)

    ''' <param name="name_mode">Retrieve_Report_Names2's mode: 1 a family a row (adults, then children), 2 a person a row.</param>
    ''' <param name="columns">Detail columns across the page.</param>
    ''' <param name="table_switches">Table_Switch entries that the rows' sub reports read.</param>
    ''' <param name="sub_reports">Each makes one of the sub reports that every row shows, in order.</param>
    Public Sub New(name_mode As Integer, columns As Integer, table_switches As Integer(), ParamArray sub_reports As Func(Of SectionReport)())
        MyBase.New()
        Me.Name_Mode = name_mode
        Me.Table_Switches = table_switches
        Sub_Report_Makers = sub_reports
        Detail1.ColumnCount = columns
        Dim top As Single = 0.62!
        For Each maker In sub_reports
            Dim holder As New SubReport With {.Name = "SubReport" & (Sub_Report_Controls.Count + 1), .Left = 0.4!, .Top = top, .Width = 6.8!, .Height = 0.2!}
            Sub_Report_Controls.Add(holder)
            top += 0.22!
        Next
        If sub_reports.Length > 0 Then Detail1.Height = top
        ReportHeader1.Controls.AddRange(New ARControl() {Title, Report_Name, Logo, Header_line})
        Detail1.Controls.AddRange(New ARControl() {Alpha_Label, surname, Adult_name, children_Name, Details})
        Detail1.Controls.AddRange(Sub_Report_Controls.ToArray())
        PageFooter1.Controls.AddRange(New ARControl() {thin_line, thick_line, Footer_vision, Page_Number})
        Sections.Add(ReportHeader1)
        Sections.Add(PageHeader1)
        Sections.Add(Detail1)
        Sections.Add(PageFooter1)
        Sections.Add(ReportFooter1)
    End Sub

    Private Sub People_List_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Report(Me, Landscape, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Open_Tables()
    End Sub

    ''' <summary>Loads Master_Table and the tables that Table_Switches names.</summary>
    Protected Overridable Sub Open_Tables()
        For Each i In Table_Switches
            Table_Switch(i) = -1
        Next
        Setup_Report_Data_Tables()
    End Sub

    ''' <summary>Moves to the next family or person of Master_Table and shows its names; False past the last.</summary>
    Protected Overridable Function Next_Row() As Boolean
        If Stat_Rows IsNot Nothing Then
            pos += 1
            If pos > Stat_Rows.Count - 1 Then Return False
            surname.Text = Stat_Rows(pos)(0)
            Adult_name.Text = Stat_Rows(pos)(1) & "    " & Stat_Rows(pos)(2)
            children_Name.Text = ""
            If Stat_Rows(pos).Length > 3 Then Details.Text = Stat_Rows(pos)(3)
            Return True
        End If
        If Retrieve_Report_Names2(0, 0, pos, Name_Mode, surname, Detail1, Alpha_Label, Adult_name, children_Name) = -1 Then Return False
        ' The family-detail sub reports read the row's position from pass1, and its names from PassA to PassC (Portrait_details).
        pass1 = pos
        If Names_In_Sub_Report.Length > 0 Then PassA = surname.Text : PassB = Adult_name.Text : PassC = children_Name.Text
        For Each box In Names_In_Sub_Report
            box.Text = ""
        Next
        Return True
    End Function

    Protected Delegate Sub Person_Retrieve(p_id As Integer, ByRef dat As String)

    ''' <summary>The row's people a line each with what retrieve gives for them (Family_Data_Reports); those with nothing are left out.</summary>
    Protected Function Person_Lines(retrieve As Person_Retrieve) As String
        Dim lines As New List(Of String)
        For i = 0 To UBound(Report_person_id)
            Dim dat As String = ""
            retrieve(Report_person_id(i), dat)
            If Len(dat) > 0 Then lines.Add(Report_Given_Name(i) & ": " & dat)
        Next
        Return String.Join(vbCrLf, lines)
    End Function

    ''' <summary>The rows of a family table (alias) for the row's family, a line each from the given columns.</summary>
    Protected Function Family_Lines(alias_name As String, ParamArray columns As String()) As String
        Dim lines As New List(Of String)
        For Each row As DataRow In Family_Table_Data(alias_name, "surname_id=" & Report_surname_id)
            lines.Add(String.Join(" ", columns.Select(Function(c) CStr(Mrow(row, c)))))
        Next
        Return String.Join(vbCrLf, lines)
    End Function

    ''' <summary>For statistics reports: the rows to print (label, count, per cent of total) in place of Master_Table's.</summary>
    Protected Stat_Rows As List(Of String())

    ''' <summary>Adds a statistics row: the count and its share of total (Percentage_Calc).</summary>
    Protected Sub Add_Stat(label As String, count As Integer, total As Integer)
        Stat_Rows.Add(New String() {label, CStr(count), Percentage_Calc(count, total) & "%"})
    End Sub

    ''' <summary>
    ''' For the group member reports: a row per value of a data table (alias, value column) that the selection's
    ''' people hold, by their person id or, with by_family, their family's surname id, with the count and their
    ''' names; values whose type (id column) suppress does not pass (0) are left out, as the retrieves do.
    ''' </summary>
    Protected Sub Group_Members_By(alias_name As String, id_column As String, value_column As String, suppress As Func(Of Integer, Integer), Optional filter As String = "", Optional by_family As Boolean = False)
        Dim members As New SortedDictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
        For Each master As DataRow In Master_Table.Rows
            Dim key As String = If(by_family, "surname_id=" & master.Item(2), "person_id=" & master.Item(3))
            For Each row As DataRow In Family_Table_Data(alias_name, key & filter)
                If suppress(Mrow(row, id_column)) <> 0 Then Continue For
                Dim value As String = Trim(CStr(Mrow(row, value_column)))
                If Not members.ContainsKey(value) Then members(value) = New List(Of String)
                members(value).Add(Trim(master.Item(1) & " " & master.Item(0)))
            Next
        Next
        Stat_Rows = New List(Of String())
        For Each member In members
            Stat_Rows.Add(New String() {member.Key, CStr(member.Value.Count), "", String.Join(", ", member.Value)})
        Next
    End Sub

    ''' <summary>Fills the report's own fields of the row just retrieved (pos).</summary>
    Protected Overridable Sub Fill_Row()
    End Sub

    Private Sub People_List_Report_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        If Not Next_Row() Then
            eArgs.EOF = True
            Exit Sub
        End If
        eArgs.EOF = False
        Fill_Row()
        ' The sub reports that list people add each to the send list themselves.
        If Sub_Report_Makers.Length = 0 AndAlso Stat_Rows Is Nothing AndAlso Adds_To_Send_List Then Add_To_Email_SMS_Transfer_List(500, -1)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        For i = 0 To Sub_Report_Makers.Length - 1
            Sub_Report_Controls(i).Report = Sub_Report_Makers(i)()
        Next
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub
End Class
