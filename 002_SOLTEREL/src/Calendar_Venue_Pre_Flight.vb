''' <summary>
''' Filters of the calendar booking reports (1301-1303, 1315-1317): venue, rooms, administrator,
''' event, alerts and a date range. Process hands them on in the shared Pass variables that
''' Report_Calendar_Retrieve reads, as Venue_Month_Display.Get_Variables does for the month on
''' screen; Cancel sets pass1 = -1.
''' </summary>
Public Class Calendar_Venue_Pre_Flight
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Calendar_Venue_Pre_Flight_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Calendar_Venue_Pre_Flight_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass1 = -1
        Venue_Project.Items.Clear()
        OpenSV("Qry_Venue_Load_Project")
        For i As Integer = 0 To MaxRowSV
            ComboBuild(Venue_Project, ViewSV("Venue_project_Name", i), ViewSV("Venue_project_id", i))
        Next
        If Venue_Project.Items.Count > 0 Then Project_Listbox_Postion.Retrieve_Project_Position(1, Venue_Project)
    End Sub

    Private Sub Venue_Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Venue_Project.SelectedIndexChanged
        If Venue_Project.SelectedIndex = -1 Then Exit Sub
        Dim id As Integer = ComboItemD(Venue_Project, -1)
        Administrator_List.Items.Clear()
        Administrator_List.Items.Add("All Administrators")
        OpenSV("SELECT * FROM [Qry_Venue_Load_Administrator] WHERE [Venue_Project_Id]=" & id & ";")
        For i As Integer = 0 To MaxRowSV
            ComboBuild(Administrator_List, ViewSV("Administrator_Name", i), ViewSV("Administrator_Id", i))
        Next
        Administrator_List.SelectedIndex = 0
        Event_List.Items.Clear()
        OpenSV("SELECT * FROM [Qry_Venue_Load_Event] WHERE [Venue_Project_Id]=" & id & ";")
        For i As Integer = 0 To MaxRowSV
            ComboBuild(Event_List, ViewSV("Event_Name", i), ViewSV("Event_Id", i))
        Next
        Room_list.Items.Clear()
        Load_Venue_Room_with_ID(Room_list, id)
        For i As Integer = 0 To Room_list.Items.Count - 1
            Room_list.SetItemChecked(i, True)
        Next
        Project_Listbox_Postion.Save_Project_Position(1, Venue_Project)
        btn_Process.Enabled = True
    End Sub

    ''' <summary>The first and last day the report covers.</summary>
    Protected Overridable Sub Report_Range(ByRef first As Date, ByRef last As Date)
        first = IIf(Date_To.Value < Date_From.Value, Date_To.Value, Date_From.Value).Date
        last = IIf(Date_To.Value < Date_From.Value, Date_From.Value, Date_To.Value).Date
    End Sub

    Private Sub btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        If Room_list.CheckedItems.Count = 0 Then
            MsgBox("Before Running a Report you need to first choose the Room(s) you wish to load.", vbInformation, Pc)
            Exit Sub
        End If
        Dim project As Integer = ComboItemD(Venue_Project, -1)
        Dim first, last As Date
        Report_Range(first, last)
        Dim rooms As String = ""
        If Room_list.CheckedItems.Count < Room_list.Items.Count Then
            For i As Integer = 0 To Room_list.Items.Count - 1
                If Room_list.GetItemChecked(i) Then rooms = rooms & IIf(rooms = "", "", " OR ") & "Room_ID = " & ListItemD(Room_list, i)
            Next
            rooms = " AND (" & rooms & ")"
        End If
        Dim admin As String = If(Administrator_List.SelectedIndex > 0, " AND [Administrator_ID]= " & ComboItemD(Administrator_List, -1), "") ' If: IIf would read the "All Administrators" text as an item
        ' The range is written as Get_Variables writes it for the month on screen.
        Dim s As String = first.Month & "/" & first.Day & "/" & first.Year & " 00:00:01 AM"
        Dim f As String = last.Month & "/" & last.Day & "/" & last.Year & " 11:59:59 PM"
        PassA = "SELECT * FROM [Qry_Venue_Load_Records] WHERE [Booking_Type] = 1 AND [Venue_Project_ID] =" & project &
                " AND (([Booking_Start]>= #" & s & "# AND [Booking_Start]<=  #" & f & "#) OR ([Booking1_Date_To]>= #" & s & "# AND [Booking1_Date_To]<=  #" & f & "#) OR ([Booking_Start]<= #" & s & "# AND [Booking1_Date_To]>= #" & f & "#))" & admin & ";"
        PassF = "SELECT * FROM [Qry_Venue_Load_Records] WHERE ([Booking_Type] = 2 OR [Booking_Type] = 3) AND [Venue_Project_ID] =" & project & admin & ";"
        PassB = rooms
        pass4 = project
        pass5 = IIf(event_F_match.Checked, -1, 0)
        PassC = UCase(Trim(Event_List.Text))
        Passj = ""
        PassK = ""
        PassD = first
        PassE = last
        PassG = ComboDesc(Venue_Project, -1) & " " & Date_Short_Time(first) & " - " & Date_Short_Time(last)
        pass6 = -1
        pass7 = IIf(rooms = "", 0, -1)
        Venue_Alert_Reminder = Alert_Reminder.Checked
        pass1 = 0
        Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Close()
    End Sub
End Class
