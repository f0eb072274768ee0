Imports GrapeCity.ActiveReports
Imports System.Math
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Data
Imports System.Data.OleDb
Imports GrapeCity.ActiveReports.Document.Section


Public Class Roll_Last_Attendance_Details_Report
    Dim pos As Integer = -1
    Dim attendance_found(11) As Integer
    Dim attend_Name(11) As String
    Dim attend_active(11) As Integer
    Dim Roll_location(11) As Integer
    Dim dt As Date
    Dim first_time As Integer
    Dim Family_id_Memory As Integer
    'variables for aligning the data
    Dim sur_id As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        'First Load in the details about columns, locations and active status
        Roll_Module.load_in_Roll_attendance_Details(attend_Name, attend_active, Roll_location)

        'set up standard fonts

        Setup_Report(Me, 1, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        'set up the text connection
        Setup_Report_Data_Tables()
        Table_Switch(0) = -1

        Table_Switch(2) = -1

        ' The switches are set between the two setup calls, so only the second call sees them.
        Table_Switch(21) = -1
        Setup_Report_Data_Tables()

        ' ****begin here to load in the the two info tables for this report

        Date_Range.Text = "Report search starting from " + Report_lower_Date

        ' Date_Range was filled before this call, so the header shows the date as entered.
        ' Report_lower_Date keeps the database form from here on.
        Report_lower_Date = DB_Date_Format(Report_lower_Date)

        ' # delimits a date literal in Access SQL. Both queries share the same project and date
        ' bound so their rows line up.
        OpenSV("SELECT * FROM [qry_roll_last_at_church] " & "WHERE [roll_project_id]=" & pass2 & " AND ([roll_date] <=" & "#" & Report_lower_Date & "#" & ");")

        OpenSV2("SELECT * FROM [Qry_roll_load_dates] " & "WHERE [roll_project_id]=" & pass2 & " AND ([roll_date] <=" & "#" & Report_lower_Date & "#" & ");")

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' pos starts at -1, so this test is -1 > -1 on an empty Master_Table and one more fetch
        ' still runs. EOF is raised only once pos has moved past the last row index.
        If pos > Master_Table.Rows.Count - 1 Then 'test to see if the end of the table has been reached and if it has stop because that is all of the records reached.
            eArgs.EOF = True
            Exit Sub
        End If
        eArgs.EOF = False
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        'Show report Header

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    ''' <summary>
    ''' Sets the divider drawn above each row. The first row never gets one. On a new family it uses
    ''' weight 1 when pass5=0 and pass6=-1, weight 4 when both are -1, and weight 1 when pass5=-1
    ''' and pass6=0. Within a family it uses weight 1 only when pass6=-1.
    ''' </summary>
    Sub Manage_line()
        Divider_line.Visible = False
        If first_time = -1 Then

             If sur_id <> Family_id_Memory Then 'This is a new family show the thick line
                If pass5 = 0 And pass6 = -1 Then ' this is no indiviuals that live away
                    Divider_line.LineWeight = 1
                    Divider_line.Visible = True
                End If

                If pass5 = -1 Then 'Show people listed as living away
                    If pass6 = 0 Then 'Only show the thin line
                        Divider_line.LineWeight = 1
                    Else
                        Divider_line.LineWeight = 4 'Show both lines
                    End If
                    Divider_line.Visible = True
                End If

            Else
                'This person is part of the same family so does not need a think line unless Show individuals is turned on.
                If pass6 = -1 Then ' Individual record required so there needs to be a line shown
                    Divider_line.LineWeight = 1 ' Put in a light line so that this individual is clear
                    Divider_line.Visible = True
                End If
            End If
        Else
            first_time = -1
        End If
        ' This is updated on the first row too, so the second row has a family to compare against.
        Family_id_Memory = sur_id
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim loading_status As Integer
        Dim attendance_val As Integer
        Dim Identity_Row As Object
        Dim family_mem_id As Integer
        Dim family_surname_id As Integer
        'Dim variables used down below
        Dim attended As Integer
        Dim I As Integer
        Dim X As Integer
        Dim attend_List As String

        ' Repeats until a row is fit to show. When MaxRowSV is -1 the body only fetches the next
        ' name, so the loop ends only through loading_status -1.
        Do
            loading_status = Retrieve_Report_Names2(family_mem_id, family_surname_id, pos, 2, surname, Detail1, Alpha_Label, Adult_name, Children_name)

            If loading_status = -1 Then
                Make_All_Objects_Invisible(Me)
                Exit Sub
            End If

            If MaxRowSV > -1 Then ' There is information in the report

                ' Column 3 is used as the person id and column 2 as the family surname id.
                attendance_val = Val(Master_Table.Rows(pos).Item(3))
                sur_id = Val(Master_Table.Rows(pos).Item(2))

                'This section has been changed to find all of the people for this particular date.
                Identity_Row = LRow("person_id=" & attendance_val)

                Add_Contact_Details(attendance_val)

                If Identity_Row.length > 0 Then
                    attended = -1
                    dt = Vrow(Identity_Row(0)("roll_date"))
                    'Work out which column item was found on.
                    For I = 0 To MaxRowSV2

                        ' attended becomes the row index of the matching date in the loaded date
                        ' list, and it is shown as weeks absent. A match on row 3 shows 3. A match
                        ' on row 0 leaves 0, and no match leaves -1.
                        If dt = ViewSV2("roll_date", I) Then
                            attended = I
                            Exit For
                        End If
                    Next
                Else
                    If pass4 = -1 Then 'Check the attendance
                        Continue Do
                    End If
                    Manage_line()

                    weeks_Absence.Text = ""
                    attend.Text = "No Record of any Attendance"
                    roll_date.Text = ""

                    ' With pass4 off, a person with no attendance record is still listed
                    ' and queued.
                    Add_To_Email_SMS_Transfer_List(500, -1)

                    Exit Sub
                End If

                If pass4 = -1 Then 'Check the attendance
                    ' The skipped person's contact details were already written and are
                    ' overwritten by the next row.
                    If attended = -1 Then ' This person has not attended ever so can be ignored
                        Continue Do
                    End If
                End If
                Exit Do
            End If
        Loop
        Manage_line()

        roll_date.Text = Date_Short_Time(Vrow(Identity_Row(0)("roll_date")))
        attendance_val = Val(Vrow(Identity_Row(0)("attendance")))

        ' After this, attendance_found(X) is -1 for each column recorded on that date.
        convert_roll_from_decimal(attendance_found, attendance_val)

        'covert attendances into the right format
        attend_List = ""
        ' Names are grouped by roll location 1 to 7. A column whose location is outside that range
        ' is never listed, and index 0 of each array is unused.
        For I = 1 To 7 ' This is because there is a possibility that there can be 7 different roll projects. The current and the six earlier projects.
            For X = 1 To 11
                'If this is a present and active column that relates to the this Roll project in the active Reports on all pages add it to the list.
                If Roll_location(X) = I Then

                    If attend_active(X) = -1 Then

                        If attendance_found(X) = -1 Then ' This is the latest attendane column that matches
                            If Len(attend_List) = 0 Then ' This is the first time that this has either been reset or started
                                attend_List = attend_Name(X)
                            Else
                                attend_List = attend_List & ", " & attend_Name(X)
                            End If
                        End If
                    End If
                End If
            Next
        Next

        ' Display the attendance that was found that matches the current project id number
        ' If there are no matches then show 
        If Len(attend_List) > 0 Then 'Someone has only been away the one week 
            attend.Text = attend_List
            weeks_Absence.Text = attended
        Else
            'The person has been away longer than the current project that is being solved into
            weeks_Absence.Text = ""

            attend.Text = "No Record of any Attendance"
            roll_date.Text = ""

        End If

        'This is the new section that works out who to send the SMS and Email to and which number to take.

        Add_To_Email_SMS_Transfer_List(500, -1)

    End Sub


    ''' <summary>
    ''' Email precedence is personal, then family, then business. Mobile precedence is personal,
    ''' then family mobile, then business phone. Home comes only from the family row. Hidden entries
    ''' are left out, and a missing value gives an empty box.
    ''' </summary>
    Sub Add_Contact_Details(Person_id As Integer)
        Dim Home As String = ""
        Dim Email As String = ""
        Dim Mobile As String = ""
        Dim personal_email As String = ""
        Dim personal_Mobile_phone As String = ""
        Dim personal_business_phone As String = ""
        Dim personal_buss_email As String = ""
        Dim spouse_email As String = ""
        Dim spouse_Home_phone As String = ""
        Dim spouse_Mobile_phone As String = ""

        ' Person_id must have rows in tables B and C. Table D is optional.
        Dim Table As Object = DtsetMV0.Tables("B").Select("person_id=" & Person_id)
        Dim SM_id As Integer

        ' SM_id stays 0 when surname_id is empty, and the family lookup then uses surname_id=0.
        If Len(Vrow(Table(0)("surname_id"))) > 0 Then
            SM_id = Vrow(Table(0)("surname_id"))
        End If

        'Work out the personal details
        Table = DtsetMV0.Tables("C").Select("person_id=" & Person_id)

        If Vrow(Table(0)("email_hidden")) = False Then
            If Len(Vrow(Table(0)("Personal_email"))) > 0 Then personal_email = Vrow(Table(0)("Personal_email"))
        End If
        If Vrow(Table(0)("mobile_hidden")) = False Then
            If Len(Vrow(Table(0)("Mobile_phone"))) > 0 Then personal_Mobile_phone = Vrow(Table(0)("Mobile_phone"))
        End If
        If Vrow(Table(0)("Bussiness_phone_hidden")) = False Then
            If Len(Vrow(Table(0)("business_phone"))) > 0 Then personal_business_phone = Vrow(Table(0)("business_phone"))
        End If
        If Vrow(Table(0)("bussiness_email_hidden")) = False Then
            If Len(Vrow(Table(0)("business_email"))) > 0 Then personal_buss_email = Vrow(Table(0)("business_email"))
        End If

        'Work out the family details
        Table = DtsetMV0.Tables("D").Select("surname_id=" & SM_id)
        If Table.Length > 0 Then
            ' Family values are taken without a length check, unlike the personal ones.
            If Vrow(Table(0)("Phone_hidden")) = False Then
                spouse_Home_phone = Vrow(Table(0)("Phone"))
            End If
            If Vrow(Table(0)("Family_Email_hidden")) = False Then
                spouse_email = Vrow(Table(0)("Family_Email"))
            End If
            If Vrow(Table(0)("Family_mobile_hidden")) = False Then
                spouse_Mobile_phone = Vrow(Table(0)("family_mobile"))
            End If
        End If


        If Len(personal_email) > 0 Then
            Email = personal_email
        ElseIf Len(spouse_email) > 0 Then
            Email = spouse_email
        ElseIf Len(personal_buss_email) > 0 Then
            Email = personal_buss_email
        End If

        If Len(personal_Mobile_phone) > 0 Then
            Mobile = personal_Mobile_phone
        ElseIf Len(spouse_Mobile_phone) > 0 Then
            Mobile = spouse_Mobile_phone
        ElseIf Len(personal_business_phone) > 0 Then
            Mobile = personal_business_phone
        End If

        Home = spouse_Home_phone

        If Len(Home) > 0 Then
            Home_Out.Text = Home
        Else
            Home_Out.Text = ""
        End If

        If Len(Mobile) > 0 Then
            Mobile_Out.Text = Mobile
        Else
            Mobile_Out.Text = ""
        End If

        If Len(Email) > 0 Then
            Email_out.Text = Email
        Else
            Email_out.Text = ""
        End If

    End Sub


    Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
