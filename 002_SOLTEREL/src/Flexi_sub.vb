Partial Public Class Flexi_sub
    Private pos2 As Integer = -1
    Private FlexiSubSubReport As Flexi_Sub_Sub = Nothing

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Without this reset, running the same instance again would start past the end and print
    ''' nothing.
    ''' </summary>
    Private Sub Individual_Date_sub_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
        'reset global variables to defaults
        pos2 = -1
    End Sub

    Private Sub indiviudal_sub_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        Call Setup_Sub_Report(Me)

        FlexiSubSubReport = New Flexi_Sub_Sub
        SubReport1.Report = FlexiSubSubReport

        'following code is for rptPersonal
        If All_Data_Report = -1 Then
            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            Line2.Visible = True
            Line1.Visible = True
            Label1.Visible = True
            turn_off = 0
        End If
    End Sub

    Private turn_off As Integer
    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        If All_Data_Report = -1 Then
            ' turn_off is 0 only until the first detail has printed, so the "Flexi Field:" caption
            ' shows beside the first person alone.
            If turn_off = -1 Then
                Label1.Visible = False
            Else
                turn_off = -1
            End If
        Else
            Label1.Visible = False
        End If
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
regetnext:
        ' pos2 is advanced before it is checked, so its starting value of -1 makes index 0 the
        ' first person. People without custom fields jump back here and are never printed.
        pos2 += 1
        'Is the bottom of the data?
        If pos2 > UBound(Report_person_id) Then
            'all data printed so make all objects invisible
            Make_All_Objects_Invisible(Me)
            ' The row after the last person still formats with everything hidden; FetchData then
            ' sees pos2 past the end and stops the report.
            Exit Sub
        End If
        'is memonum selected by user to report
        If Manual_Report_Active = 0 Then
            If Find_Individual_Flexi_person_exists(Report_person_id(pos2)) = 0 Then GoTo regetnext ' get next record
        Else
            If Manual_Find_Flexi_person_exists(Report_person_id(pos2)) = 0 Then GoTo regetnext
        End If

        'make visible all objects on page if currently invisible
        Make_All_Objects_visible(Me)

        'put in below so memnum can be used in fetch and format of sub and sub-sub reports
        pass4 = pos2

        If Manual_Report_Active = 0 Then
            ' Only automatic reports add printed people to the e-mail/SMS list.
            Call Add_To_Email_SMS_Transfer_List(pos2, -1)
        End If

        Personal_Name.Text = Report_Given_Name(pos2)

    End Sub


    Private Sub individual_date_sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        'add below code to filtered reports
        If pos2 > UBound(Report_person_id) Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupHeader1.Format
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter1.Format
    End Sub

End Class
