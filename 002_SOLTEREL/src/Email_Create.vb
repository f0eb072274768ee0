Imports System.IO
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf.Section

''' <summary>
''' The window that makes the queued emails of the main and flexible email windows (its designer name is
''' C_Flexible_Email_Create's): C_Flexible_Email_Create's work on the rows ticked in Datagridview_Global.
''' Those windows' grids are Email_Load_Progress's table (Send, Type, Surname, Given, Email Address, ...
''' or, by family, Send, Type, Family, Email Address, ...) or columns of those headers, so while it runs
''' Datagridview_Global is a copy in the order C_Flexible_Email_Create reads (Send, Surname, Given, Email),
''' then the family and person ids that follow Email Address in every caller's grid (Family ID and Person ID, or
''' hidden Blank columns in a family's email window), which its attachments are made for;
''' the caller's grid is put back on close. pass10 is -1 when cancelled.
''' </summary>
Public Class Email_Create
    Inherits C_Flexible_Email_Create

    Private Callers_Grid As DataGridView
    Private Ordered As New DataGridView With {.AllowUserToAddRows = False}

    Private Sub Email_Create_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Callers_Grid = Datagridview_Global
        ' The callers' columns are found by their headers: Surname (or Family), Given and Email Address.
        Dim surname_col As Integer = -1, given_col As Integer = -1, email_col As Integer = -1
        For Each c As DataGridViewColumn In Callers_Grid.Columns
            Select Case c.HeaderText
                Case "Surname", "Family" : surname_col = c.Index
                Case "Given" : given_col = c.Index
                Case "Email Address" : email_col = c.Index
            End Select
        Next
        Ordered.Columns.Add("Send", "Send")
        Ordered.Columns.Add("Surname", "Surname")
        Ordered.Columns.Add("Given", "Given")
        Ordered.Columns.Add("Email", "Email")
        Ordered.Columns.Add("Family ID", "Family ID")
        Ordered.Columns.Add("Person ID", "Person ID")
        For Each r As DataGridViewRow In Callers_Grid.Rows
            If r.IsNewRow Then Continue For
            Ordered.Rows.Add(Equals(r.Cells(0).Value, True), If(surname_col > -1, r.Cells(surname_col).Value & "", ""),
                             If(given_col > -1, r.Cells(given_col).Value & "", ""), If(email_col > -1, r.Cells(email_col).Value & "", ""),
                             If(email_col > -1, Val(r.Cells(email_col + 1).Value & ""), 0), If(email_col > -1, Val(r.Cells(email_col + 2).Value & ""), 0))
        Next
        Datagridview_Global = Ordered
    End Sub

    Private Sub Email_Create_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Callers_Grid IsNot Nothing Then Datagridview_Global = Callers_Grid
        Ordered.Dispose()
    End Sub

    ''' <summary>
    ''' What the callers ask for each recipient, exported to PDF and attached in place of the last recipient's (as
    ''' Email_Roster_create attaches a roster): with pass14 = -1 the letter PassH merged for the recipient's family, as the
    ''' Custom Letter Writer's Preview merges it in the Report Viewer; with pass13 = -1 the personal details report
    ''' (Manual_Report, with the options set in Pre_Flight_Manual_Report) for the recipient: the person a row with a given
    ''' name is for, else the family; with the email window's Exchange Prayer ticked, that month's prayer calendar
    ''' (Prayer_Report) addressed to the recipient as the email is.
    ''' </summary>
    Protected Overrides Sub Create_Email_attachments(mailer As MailBee.SmtpMail.Smtp, x As Integer)
        Format_Family_Mode = -1
        If pass14 = -1 Then
            Custom_Report_to_run = PassH
            Using viewer As New Report_Viewer
                viewer.load_custom_letter()
            End Using
            Attach_Report(mailer, New Custom_Leter_Report, "surname_id=" & Datagridview_Global.Item(4, x).Value, PassH & ".pdf")
        End If
        If pass13 = -1 Then
            Attach_Report(mailer, New Manual_Report, If(Len(Datagridview_Global.Item(2, x).Value) > 0, "person_id=" & Datagridview_Global.Item(5, x).Value, "surname_id=" & Datagridview_Global.Item(4, x).Value), "Personal_Details.pdf")
        End If
        If Exchange_Prayer_Active = -1 Then
            Exchange_Prayer_People = Trim(Datagridview_Global.Item(2, x).Value & " " & Datagridview_Global.Item(1, x).Value)
            Attach_Report(mailer, New Prayer_Report, "surname_id=" & Datagridview_Global.Item(4, x).Value, "Prayer_Calendar.pdf")
        End If
    End Sub

    ''' <summary>Runs the report for the living people that rows selects (Run_Custom_Preview's way) and attaches its PDF as file_name.</summary>
    Private Sub Attach_Report(mailer As MailBee.SmtpMail.Smtp, report As SectionReport, rows As String, file_name As String)
        Setup_master_table(0)
        DB_Family_View_Single.OpenSV("SELECT * FROM [qry_custom_preview] ;")
        For Each Drow As DataRow In Dtset_S_V.Tables("QRY_1").Select(rows)
            If Mrow(Drow, "decease") = False Then Master_Table.Rows.Add(Mrow(Drow, "Surname"), Mrow(Drow, "Name"), Mrow(Drow, "Surname_id"), Mrow(Drow, "person_id"), Mrow(Drow, "position1"))
        Next
        alpha_position_memory = ""
        ReDim Table_Switch(50)
        Table_Switch(20) = TypeOf report Is Prayer_Report ' the calendar names its families from the family table (A)
        Report_Pre_Setup()
        report.Run()
        Dim path1 As String = local_setting_path & file_name
        If File.Exists(path1) Then File.Delete(path1)
        Call New PdfExport().Export(report.Document, path1)
        mailer.Message.Attachments.Remove(file_name)
        If File.Exists(path1) Then mailer.AddAttachment(path1)
        report.Dispose()
        Close_Logo_Images()
    End Sub
End Class
