' Produces a section report with one detail row per Master_Table record, showing surname and name
' and hosting portrait, pickup-detail and student subreports. ReportStart creates the subreports,
' turns on Table_Switch entries according to the pass flags and then prepares the data tables.
' FetchData moves the shared row index pos through Master_Table, skipping rows the classroom
' tagging filter rejects, and Detail1_Format reads the row at that index. ReportEnd disposes
' whatever subreports ReportStart created.
Imports GrapeCity.ActiveReports

Public Class A_Pickup_Student_Report
    ''' <summary>
    ''' Current Master_Table row index, shared by FetchData and Detail1_Format; -1 means no current
    ''' row, and it returns to -1 at end of data so the report can run again.
    ''' </summary>
    Dim pos As Integer = -1

    'Portrait
    Dim Portrait_SubReport As Pickup_1_Portrait = Nothing

    'Contact Information 
    Dim Pickup_SubReport As B_Pickup_Details = Nothing

    'Student Detail 
    Dim Student_SubReport As C_Student_Control = Nothing


    ''' <summary>
    ''' The portrait subreport exists only when pass20 was set at start, so its disposal is guarded
    ''' by the same flag; On Error Resume Next lets the later Dispose calls run even if an earlier
    ''' one fails.
    ''' </summary>
    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        On Error Resume Next
        If pass20 = True Then
            Portrait_SubReport.Document.Dispose()
            Portrait_SubReport.Dispose()
            Portrait_SubReport = Nothing
        End If

        Pickup_SubReport.Document.Dispose()
        Pickup_SubReport.Dispose()
        Pickup_SubReport = Nothing

        Student_SubReport.Document.Dispose()
        Student_SubReport.Dispose()
        Student_SubReport = Nothing

    End Sub
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' Each subreport is created and attached to its control before Setup_Report and the data
        ' table setup run.
        Pickup_SubReport = New B_Pickup_Details
        PickupDetails.Report = Pickup_SubReport

        If pass20 = True Then
            Portrait_SubReport = New Pickup_1_Portrait
            SubReport_Portrait.Report = Portrait_SubReport
            SubReport_Portrait.Visible = True
        End If

        Student_SubReport = New C_Student_Control
        Student_Detail.Report = Student_SubReport

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Setup_Report_Data_Tables()

        ' Only filter type 0 adds the class name to the title, e.g. "Pickup / Student Report -
        ' 'Name'".
        If Sign_Class_Filter_Type = 0 Then
            Report_Name.Text = "Pickup / Student Report" & " - " & "'" & Sign_Class_Name & "'"
        End If

        OpenSV3("Qry_Sign_Contact_Parent_OnLine")
        OpenSV4("Qry_Sign_SMS_Email_Load")
        OpenSV6("Qry_Sign_Contact_Parent_OffLine")
        OpenSE("Qry_Sign_Contact_Student_OffLine")

        ' Switches are only ever set to True here, never cleared, so the options add up; for
        ' example pass13 alone turns on 8, 15, 21 and 3. All switches are set before
        ' Setup_Class_Report_Data_Tables is called.
        If pass27 = True Or pass28 = True Or pass29 = True Or pass30 = True Then
            Table_Switch(1) = True 'students
            Table_Switch(2) = True 'contact
        End If

        If pass29 = True Then
            Table_Switch(3) = True 'Sibling table
            Table_Switch(21) = True 'Student details
        End If

        If pass32 = True Then
            Table_Switch(5) = True 'Class_room_tagging
            Table_Switch(6) = True 'Class list report
            Table_Switch(7) = True 'class room class report
        End If

        If pass25 = True Or pass18 = True Then
            Table_Switch(1) = True 'students
            Table_Switch(2) = True 'contact
            Table_Switch(8) = True 'class_pickup
            Table_Switch(21) = True 'Student details

        End If

        If pass11 = True Or pass10 = True Or pass13 = True Or pass21 = True Then
            Table_Switch(8) = True 'class_pickup
            Table_Switch(15) = True 'pickup
        End If

        If pass13 = True Then
            Table_Switch(21) = True 'Student details
            Table_Switch(3) = True 'Sibling table
            Table_Switch(8) = True 'class_pickup
        End If

        If pass12 = True Then
            Table_Switch(21) = True 'Student details
            Table_Switch(8) = True 'class_pickup
            Table_Switch(3) = True 'Sibling table
            Table_Switch(4) = True 'Sms_email
        End If

        If pass31 = True Then
            Table_Switch(21) = True 'Student details
            Table_Switch(1) = True 'students
            Table_Switch(3) = True 'Sibling table
            Table_Switch(4) = True 'Sms_email
        End If

        If pass33 = True Or pass26 = True Then 'Flagged Students report
            Table_Switch(0) = True 'Flags
            Table_Switch(1) = True 'students
        End If

        If pass35 = True Then
            Table_Switch(22) = True 'Alert
        End If

        Setup_Class_Report_Data_Tables()

        If Pass32 = True Then
            Load_Report_Class_List()
        End If

        Me.Detail1.KeepTogether = False

    End Sub

    ''' <summary>
    ''' Each call advances pos to the next row the filter accepts. With three rows where the filter
    ''' returns 0 for row 1: the first call gives 0, the second skips 1 and gives 2, and the third
    ''' reaches 3, signals EOF and resets pos.
    ''' </summary>
    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Do
            pos += 1

            ' The bounds check runs before the loop condition reads Rows(pos), and Exit Sub skips
            ' that condition, so no row past the end is indexed.
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            Else
                eArgs.EOF = False
            End If

        Loop While Class_Room_Tagging_filter_find(CInt(Val(Master_Table.Rows(pos).Item("adult_Id")))) = 0


    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' The name is cleared first so a call with pos at -1 shows nothing stale.
        Pickup_Name.Text = ""
        Dim invent_text As String = ""

        If pos <> -1 Then

            ' Counts one step per formatted detail row.
            progress_bar += 1
            Dim tag_id As Integer = Master_Table.Rows(pos).Item("Adult_Id")
            Dim student_id As Integer = Master_Table.Rows(pos).Item("Person_Id")
            Dim Mode As Integer = Master_Table.Rows(pos).Item("Mode")

            ' invent_text stays empty unless pass18 is set, and it is placed between surname and
            ' name.
            If pass18 = True Then
                Find_Current_pickup_Title(tag_id, student_id, Mode, invent_text)
            End If


            Dim t As String = Master_Table.Rows(pos).Item("Surname") & " " & invent_text & Master_Table.Rows(pos).Item("Name")
            Pickup_Name.Text = t

            ' Exposes the current row index to code outside this class.
            Class_Room_Report_Position = pos
            Student_Detail.Visible = True
        End If

    End Sub

End Class
