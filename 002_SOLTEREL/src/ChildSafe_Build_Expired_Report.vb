''' <summary>
''' Expiring events (905): the people of the selection (a person a row) whose latest event of the kind chosen
''' in Preflight_Expired_Events (Retrieve_Care_plus_Expired_Events_setup: compliance, event, analysis date,
''' days) falls due within that many days of the analysis date or before it, with the date and how many days
''' are left or have passed; the events come from the compliance's stored events (Table_Switch 29, "CR5").
''' </summary>
Public Class ChildSafe_Build_Expired_Report
    Inherits People_List_Report

    Private Event_id As Integer
    Private As_At As Date
    Private Days As Integer

    Public Sub New()
        MyBase.New(2, 1, New Integer() {0, 1, 2, 21})
    End Sub

    Protected Overrides Sub Open_Tables()
        Dim project As Integer, dt As String = "", compliance_name As String = "", event_name As String = ""
        Retrieve_Care_plus_Expired_Events_setup(project, Event_id, dt, Days, compliance_name, event_name)
        As_At = CDate(dt).Date
        Report_Name.Text = event_name & " (" & compliance_name & ") due within " & Days & " days of " & Date_Short_Time(CStr(As_At))
        CarePlus_Report_Compliance = project
        CarePlus_Report_Event_date = ""
        Table_Switch(29) = -1
        Load_CarePlus_Data = -1
        MyBase.Open_Tables()
        Load_CarePlus_Data = 0
    End Sub

    Protected Overrides Function Next_Row() As Boolean
        Do
            If Not MyBase.Next_Row() Then Return False
            Dim latest As Date = Date.MinValue
            For Each row As DataRow In DtsetMV0.Tables("CR5").Select("person_id=" & Report_person_id(0) & " AND event_id=" & Event_id)
                If IsDate(row("event_date")) AndAlso CDate(row("event_date")) > latest Then latest = CDate(row("event_date"))
            Next
            If latest = Date.MinValue OrElse latest.Date > As_At.AddDays(Days) Then Continue Do
            Dim left As Integer = (latest.Date - As_At).Days
            Details.Text = Date_Short_Time(CStr(latest)) & "    " & If(left < 0, "expired " & -left & " days ago", "due in " & left & " days")
            Return True
        Loop
    End Function
End Class
