' Prints one detail row per person in the shared Report_person_id array, with a nested sub-report,
' and skips people whose existence lookup returns 0. Format advances the pos2 index and FetchData
' checks the same index to end the data. pos2 is reset to -1 at report end or EOF, so the next run
' starts again at index 0.
Partial Public Class Individual_Date_sub
    ''' <summary>
    ''' -1 means no row yet; the first Format raises it to 0.
    ''' </summary>
    Dim pos2 As Integer = -1
    Dim in_dateSubSubReport As Individual_Date_Sub_Sub = Nothing
    Dim turn_off As Integer

    Private Sub Individual_Date_sub_ReportEnd(sender As Object, e As EventArgs) Handles MyBase.ReportEnd
        pos2 = -1
    End Sub

    Private Sub indiviudal_sub_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        Report_Setup.Setup_Sub_Report(Me)

        in_dateSubSubReport = New Individual_Date_Sub_Sub
        SubReport1.Report = in_dateSubSubReport

        ' Only in this mode are the header labels and lines shown, and turn_off is cleared so
        ' Label1 shows on the first detail row.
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

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        If All_Data_Report = -1 Then
            ' The first print leaves Label1 visible and sets turn_off, so every later row hides
            ' it.
            If turn_off = -1 Then
                Me.Label1.Visible = False
            Else
                turn_off = -1
            End If
        Else
            Me.Label1.Visible = False
        End If
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim AA As Integer
' Each pass tries the next person until one is found or the array runs out.
CONTINUE_LOOP:
        pos2 = pos2 + 1

        ' Past the last index, the section is blanked and FetchData then signals EOF.
        If pos2 > UBound(Report_person_id) Then
            Make_All_Objects_Invisible(Me)
            Exit Sub
        End If
        If Manual_Report_Active = 0 Then
            If Find_Individual_Date_specific_person_exists(Report_person_id(pos2)) = 0 Then
                GoTo CONTINUE_LOOP
            End If
        Else
            If Manual_Find_Individual_Date_specific_person_exists(Report_person_id(pos2)) = 0 Then
                GoTo CONTINUE_LOOP
            End If
        End If

        Make_All_Objects_visible(Me)

        ' The matched index is stored in the shared pass4.
        pass4 = pos2

        If Manual_Report_Active = 0 Then
            Add_To_Email_SMS_Transfer_List(AA, -1)
        End If

        Me.Personal_Name.Text = Report_Given_Name(pos2)
    End Sub

    Private Sub individual_date_sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Format has moved past the last person, so the data ends and the index is reset for a
        ' rerun.
        If pos2 > UBound(Report_person_id) Then
            eArgs.EOF = True
            pos2 = -1
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        Exit Sub        'Do not use
    End Sub

    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        Exit Sub        'Do not use
    End Sub

End Class
