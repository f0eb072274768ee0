''' <summary>
''' The people behind a figure of the dashboard's roll tab, as Dashboard_People lists them for its other
''' tabs: pass3 the roll project, pass2 the roll date; pass5 1 those at event pass4, 2 those absent for
''' reason pass4, 3 the Other row pass1 (0 no record, 1 at any event, 2 at every event of the day), 4
''' those whose attendance between Report_lower_Date and Report_Upper_Date over the ticked events
''' (Analysis_service) falls in the 5% band of row pass1, worked out as Dash_Date_Analysis counts it.
''' People are Dash_Master_Table's; Group_people holds them as the email and SMS loaders read it
''' (ItemData5: name, surname id, person id).
''' </summary>
Public Class Dashboard_People_Roll
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Dashboard_People_Roll_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Stat.Text = PassA
        total.Text = PassB
        Roll_Date_Label.Text = PassC
        Change_To_Arial_10_Font(Group_people)
    End Sub

    ''' <summary>The attendance rows of the roll project, the project as a parameter.</summary>
    Private Function Attendance_Rows() As DataTable
        Dim ds As New DataSet
        Dim command As New OleDb.OleDbCommand("SELECT * FROM [qry_roll_load_attendance] WHERE [roll_project_id]=?;", adoconnection)
        command.Parameters.AddWithValue("@roll_project_id", pass3)
        Dim adapter As New OleDb.OleDbDataAdapter(command)
        adapter.Fill(ds, "QRY_1")
        Return ds.Tables("QRY_1")
    End Function

    Private Sub Dashboard_People_Roll_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            CursorBusy()
            Dim rows As DataTable = Attendance_Rows()
            Dim service_name(11) As String, service_active(11) As Integer, location(11) As Integer
            Dim date_id As Integer = pass2
            pass2 = pass3
            load_in_Roll_attendance_Details(service_name, service_active, location)
            pass2 = date_id
            Dim services As Integer = 0
            For j = 1 To 7
                If Analysis_service(j) = -1 Then services += 1
            Next
            For Each person As DataRow In Dash_Master_Table.Rows
                Dim person_id As Integer = Val(person(3) & "")
                Dim found() As DataRow
                If pass5 = 4 Then
                    found = rows.Select("person_id=" & person_id).Where(Function(r) CDate(r("roll_date")) >= CDate(Report_lower_Date) AndAlso CDate(r("roll_date")) <= CDate(Report_Upper_Date)).ToArray()
                Else
                    found = rows.Select("person_id=" & person_id & " AND roll_date_id=" & date_id)
                End If
                Dim listed As Boolean = False
                Dim flags(11) As Integer
                Select Case pass5
                    Case 1, 2
                        For Each r As DataRow In found
                            convert_roll_from_decimal(flags, Val(r("attendance") & ""))
                            If flags(pass4) = -1 Then listed = True
                        Next
                    Case 3
                        If pass1 = 0 Then listed = found.Length = 0
                        For Each r As DataRow In found
                            convert_roll_from_decimal(flags, Val(r("attendance") & ""))
                            Dim any As Boolean = False, every As Boolean = True
                            For j = 1 To 7
                                If flags(j) = -1 Then any = True
                                If service_active(j) = -1 AndAlso flags(j) <> -1 Then every = False
                            Next
                            If (pass1 = 1 AndAlso any) OrElse (pass1 = 2 AndAlso every) Then listed = True
                        Next
                    Case 4
                        If found.Length > 0 AndAlso services > 0 Then
                            Dim counted As Integer = 0
                            For Each r As DataRow In found
                                convert_roll_from_decimal(flags, Val(r("attendance") & ""))
                                For j = 1 To 11
                                    If j < 8 Then
                                        If Analysis_service(j) = -1 AndAlso flags(j) = -1 Then counted += 1
                                    ElseIf flags(j) = -1 AndAlso include_as_full(j - 8) = -1 Then
                                        counted += services
                                    End If
                                Next
                            Next
                            Dim figure As Single = counted / (found.Length * services) * 100
                            Dim band As Integer = 19
                            For i = 0 To 19
                                If figure <= 5 * (i + 1) Then band = i : Exit For
                            Next
                            listed = band = pass1
                        End If
                End Select
                If listed Then ListBuild2(Group_people, person(0) & " " & person(1), Val(person(2) & ""), person_id)
            Next
            Total_people.Text = "People found = " & Group_people.Items.Count
        Catch ex As Exception
            err("Dashboard Roll People", ex, "", 0)
        End Try
        CursorFree()
    End Sub

    Private Sub btn_group_email_Click(sender As Object, e As EventArgs) Handles btn_group_email.Click
        If Secure_Test(11) > 0 Then Exit Sub
        If Group_people.Items.Count = 0 Then
            MsgBox("No people exist in this group for sending an email to.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        pass1 = 0
        Email_Mode = 11
        B_Flexible_Email_Control.ShowDialog()
    End Sub

    Private Sub btn_group_sms_Click(sender As Object, e As EventArgs) Handles btn_group_sms.Click
        If Secure_Test(10) > 0 Then Exit Sub
        If Group_people.Items.Count = 0 Then
            MsgBox("No people exist in this group for sending a SMS message to.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        pass1 = 0
        Sms_Mode = 9
        B_Flexible_Sms_Control.ShowDialog()
    End Sub

    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Close()
    End Sub

    Private Sub Dashboard_People_Roll_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub
End Class
