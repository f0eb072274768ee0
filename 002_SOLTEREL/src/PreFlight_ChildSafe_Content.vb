''' <summary>
''' The Child Safe report dialogs that choose a report's content besides its filters: the filters of
''' PreFlight_Statistics_Filters (compliance, risk, status, review, incident, procedures) with, beside them,
''' the personal details, flags, procedures, events and comments to print and the options of each report.
''' The report modules read the choices through their Access_CarePlus_* field, which each dialog sets on load.
''' </summary>
Public MustInherit Class PreFlight_ChildSafe_Content
    Inherits PreFlight_Statistics_Filters

    Friend WithEvents custom_personal As New CheckedListBox With {.CheckOnClick = True}
    Friend WithEvents custom_flags As New CheckedListBox With {.CheckOnClick = True}
    Friend WithEvents custom_procedure As New CheckedListBox With {.CheckOnClick = True}
    Friend WithEvents custom_events As New CheckedListBox With {.CheckOnClick = True}
    Friend WithEvents custom_comments As New CheckedListBox With {.CheckOnClick = True}
    Protected ReadOnly Options As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoSize = True}

    ''' <summary>The personal details a report can print; the ids are the active_areas slots the reports test.</summary>
    Private Shared ReadOnly Personal_Areas() As String = {"Address", "Family phone", "Family email", "Family mobile and fax", "Birth date", "Title",
        "Middle name", "Personal email", "Mobile", "Business phone", "Business email", "Business fax", "Occupation", "School year", "Other surname", "Preferred name"}

    Public Sub New()
        MyBase.New()
        Dim left As Integer = ClientSize.Width + 10
        Dim lists() As CheckedListBox = {custom_personal, custom_flags, custom_procedure, custom_events, custom_comments}
        Dim titles() As String = {"Personal details", "Flags", "Procedures", "Events", "Comments"}
        For i As Integer = 0 To lists.Length - 1
            Controls.Add(New Label With {.Text = titles(i), .Location = New Point(left + (i Mod 3) * 190, 8 + (i \ 3) * 170), .AutoSize = True})
            lists(i).SetBounds(left + (i Mod 3) * 190, 26 + (i \ 3) * 170, 180, 140)
            Controls.Add(lists(i))
        Next
        Options.Location = New Point(left + 2 * 190, 178)
        Controls.Add(Options)
        ClientSize = New Size(left + 3 * 190 + 10, Math.Max(ClientSize.Height, 360))
        For i As Integer = 0 To Personal_Areas.Length - 1
            ListBuild(custom_personal, Personal_Areas(i), i + 1)
        Next
        ListBuild(custom_flags, "Risk", 1)
        ListBuild(custom_flags, "Status", 2)
        ListBuild(custom_flags, "Review", 3)
    End Sub

    Protected Function Add_Option(text As String) As CheckBox
        Dim c As New CheckBox With {.Text = text, .AutoSize = True}
        Options.Controls.Add(c)
        Return c
    End Function

    ''' <summary>The compliance's procedures, events and comments to choose from.</summary>
    Private Sub Content_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        If Project.SelectedIndex = -1 Then Exit Sub
        Dim id As String = CStr(ComboItemD(Project, Project.SelectedIndex))
        custom_procedure.Items.Clear()
        custom_events.Items.Clear()
        custom_comments.Items.Clear()
        OpenSV("SELECT * FROM [qry_careplus_load_procedure] WHERE [compliance_id]=" & id & ";")
        For x As Integer = 0 To MaxRowSV
            ListBuild(custom_procedure, ViewSV("procedure1", x), ViewSV("procedure_id", x))
        Next
        OpenSV("SELECT * FROM [qry_careplus_load_event] WHERE [compliance_id]=" & id & ";")
        For x As Integer = 0 To MaxRowSV
            ListBuild(custom_events, ViewSV("event", x), ViewSV("event_id", x))
        Next
        OpenSV("SELECT * FROM [qry_careplus_load_comment] WHERE [compliance_id]=" & id & ";")
        For x As Integer = 0 To MaxRowSV
            ListBuild(custom_comments, ViewSV("comment", x), ViewSV("comment_id", x))
        Next
    End Sub
End Class

''' <summary>The content of a built Child Safe report (900), read by Build_Report_Module.</summary>
Public Class PreFlight_Build_ChildSafe_Report
    Inherits PreFlight_ChildSafe_Content

    Friend Include_Application As CheckBox = Add_Option("Include applications")
    Friend Include_Referee As CheckBox = Add_Option("Include referees")
    Friend Include_incident As CheckBox = Add_Option("Include incidents")
    Friend Include_Notes As CheckBox = Add_Option("Include notes")
    Friend Allow_page_break As CheckBox = Add_Option("Allow page breaks")
    Friend page_break_individuals As CheckBox = Add_Option("Page break between people")

    Private Sub Build_Load(sender As Object, e As EventArgs) Handles Me.Load
        Text = "Child Safe Report"
        Access_CarePlus_Build_Report = Me
    End Sub
End Class

''' <summary>The content of a Child Safe column report (901), read by Build_Column_Module.</summary>
Public Class PreFlight_Columns_Report
    Inherits PreFlight_ChildSafe_Content

    Friend Use_Narrow_Font As CheckBox = Add_Option("Use a narrow font")
    Friend Font_Size As CheckBox = Add_Option("Small font size")
    Friend design_choice As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 170}

    Public Sub New()
        MyBase.New()
        ' The index picks ChildSafe_Column1_Report to ChildSafe_Column10_Report (ChildSafe_Report_To_Launch).
        For i As Integer = 1 To 10
            design_choice.Items.Add("Column layout " & i)
        Next
        design_choice.SelectedIndex = 0
        Options.Controls.Add(design_choice)
    End Sub

    Private Sub Columns_Load(sender As Object, e As EventArgs) Handles Me.Load
        Text = "Child Safe Column Report"
        Access_CarePlus_Column = Me
    End Sub

    ''' <summary>The columns chosen, list by list, for place_flat_variables: Global_listbox items with the id, then the kind (1 personal, 2 flag, 3 procedure, 4 event, 5 comment).</summary>
    Private Sub Columns_Chosen(sender As Object, e As EventArgs) Handles btn_Process.Click
        Global_listbox.Items.Clear()
        Dim lists() As CheckedListBox = {custom_personal, custom_flags, custom_procedure, custom_events, custom_comments}
        For kind As Integer = 1 To lists.Length
            For Each i As Integer In lists(kind - 1).CheckedIndices
                ListBuild2(Global_listbox, ListDesc(lists(kind - 1), i), ListItemD(lists(kind - 1), i), kind)
            Next
        Next
    End Sub
End Class

''' <summary>The filters and flags of a Child Safe export (903), read by Build_Export_Module.</summary>
Public Class PreFlight_Export_Report
    Inherits PreFlight_ChildSafe_Content

    Private Sub Export_Load(sender As Object, e As EventArgs) Handles Me.Load
        Text = "Child Safe Export"
        Access_CarePlus_Export = Me
    End Sub
End Class

''' <summary>The duties of the roster involvement reports (1103 to 1105): the event-duty dialog, whose Duty list
''' Involvment_Not_Module reads through Access_Form_PreFlight_Involment, with the From and To lists of the ticked events'
''' dates beside it, as the Church Roster's options have them: the reports print Roster_Start_Date to Roster_Finish_Date.</summary>
Public Class Pre_Flight_Roster_Involvment
    Inherits Pre_Flight_Event_Duty

    Friend start As New ListBox
    Friend Finish As New ListBox

    Public Sub New()
        MyBase.New()
        Dim left As Integer = ClientSize.Width
        Dim lists() As ListBox = {start, Finish}
        Dim titles() As String = {"From", "To"}
        For i As Integer = 0 To 1
            Controls.Add(New Label With {.Text = titles(i), .Font = Label3.Font, .Location = New Point(left + i * 116, 10), .AutoSize = True})
            lists(i).Font = Label3.Font
            lists(i).SetBounds(left + i * 116, 29, 110, 293)
            Controls.Add(lists(i))
        Next
        ClientSize = New Size(left + 2 * 116 + 4, ClientSize.Height)
    End Sub

    Private Sub Involvment_Load(sender As Object, e As EventArgs) Handles Me.Load
        Access_Form_PreFlight_Involment = Me
        ClientSize = New Size(ClientSize.Width, btn_Process.Bottom + 8) ' the event-duty Load's fixed height leaves Continue outside where Mono's fonts enlarge the form
    End Sub

    ''' <summary>The ticked events' dates, newest first, in both lists.</summary>
    Private Sub Event_Dates(sender As Object, e As ItemCheckEventArgs) Handles Project.ItemCheck
        Dim ticked As New List(Of Integer)
        For i As Integer = 0 To Project.Items.Count - 1
            If If(i = e.Index, e.NewValue = CheckState.Checked, Project.GetItemChecked(i)) Then ticked.Add(CInt(ListItemD(Project, i)))
        Next
        Dim dates As New SortedSet(Of Date)
        OpenSV("tbl_roster_date")
        For i As Integer = 0 To MaxRowSV
            If ticked.Contains(CInt(ViewSV("Roster_Project_Id", i))) AndAlso Len(ViewSV("Date1", i)) > 0 Then dates.Add(CDate(ViewSV("Date1", i)))
        Next
        start.Items.Clear()
        Finish.Items.Clear()
        For Each d As Date In dates.Reverse()
            start.Items.Add(Date_Short_Time(d))
            Finish.Items.Add(Date_Short_Time(d))
        Next
    End Sub

    ''' <summary>Continue takes the dates chosen as the reports' range, and without them the options stay open; Cancel (pass1 -1) leaves them.</summary>
    Private Sub Involvment_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If pass1 = -1 Then Exit Sub
        If start.SelectedIndex = -1 Then
            MsgBox("Please Select a From date before continuing", MsgBoxStyle.Information, PC)
            e.Cancel = True
        ElseIf Finish.SelectedIndex = -1 Then
            MsgBox("Please Select a To date before continuing", MsgBoxStyle.Information, PC)
            e.Cancel = True
        Else
            Roster_Start_Date = ListDesc(start, -1)
            Roster_Finish_Date = ListDesc(Finish, -1)
        End If
    End Sub
End Class
