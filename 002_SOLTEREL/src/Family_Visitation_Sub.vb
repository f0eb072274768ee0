''' <summary>
''' Prints one detail row for each visitation record of the current surname. ReportStart collects
''' each record's Dummy_Key into F_key. FetchData then steps pos through those keys, looks up each
''' record in the "V" table, skips records that fail the month or age filter, and fills the date,
''' requester, visitor and note fields. Once pos passes the last key, FetchData signals end of data
''' and resets pos to -1, so a later run starts over. When visitation labels are enabled, turn_off
''' keeps Label4 on the first detail section only.
''' </summary>
Public Class Family_Visitation_Sub
    Dim pos As Integer = -1
    Dim F_key() As Integer
    Dim turn_off As Integer
    Private Sub Family_event_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        Dim Frow1 As Object
        Dim vDate As Date
        Dim showdate As String
        Dim Days_Ago As Integer
' Skipped records jump back here, so the fields are cleared again before the next key is tried.
next_ones:
        Post_Note.Text = ""
        Pre_Note.Text = ""
        R_date.Text = ""
        R_Requested.Text = ""
        R_Assigned.Text = ""
        pos = pos + 1
        If pos > UBound(F_key) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        Frow1 = dtsetMV0.tables("V").Select("dummy_key =" & F_key(pos))
        ' If no row matches the key, the section still prints, with blank fields.
        If Frow1.length > 0 Then
            vDate = Vrow(Frow1(0).item("date1"))
            ' A year of 1, the Date default, counts as no date and shows blank.
            If vDate.Year > 1 Then showdate = Date_Short_Time(vDate) Else showdate = ""
            ' Filter type 1 keeps only dates in Sort_month. Type 4 keeps Workout_Age results from
            ' Sort_Age_From to Sort_Age_To inclusive and drops undated records.
            If Post_Sort_Filtering_type = 1 Then If vDate.Month <> Sort_month Then GoTo next_ones
            If Post_Sort_Filtering_type = 4 Then
                If Len(showdate) > 0 Then
                    Days_Ago = Workout_Age(showdate, Now())
                    If Days_Ago > Sort_Age_To Or Days_Ago < Sort_Age_From Then GoTo next_ones
                Else
                    GoTo next_ones
                End If
            End If
            ' Date text containing "1800" has its last four characters replaced by "XXXX".
            If InStr(1, showdate, "1800") > 0 Then showdate = Left1(showdate, Len(showdate) - 4) & "XXXX"
            R_date.Text = showdate
            R_Requested.Text = Vrow(Frow1(0).item("Requested_by"))
            R_Assigned.Text = Vrow(Frow1(0).item("visitor"))


            ' -1 is True in VB.
            If pre_visit_notes = -1 Or post_visit_notes = -1 Then
                Dim comments As String
                Dim comments1 As String
                If pre_visit_notes = -1 Then
                    comments = Trim(Vrow(Frow1(0).item("Pre_Comments")))
                    If Len(comments) > 0 Then
                        Pre_Note.Text = "(Pre Visit Note - " & comments & ")"
                    End If
                End If
                If post_visit_notes = -1 Then
                    comments1 = Trim(Vrow(Frow1(0).item("Comments")))
                    If Len(comments1) > 0 Then
                        Post_Note.Text = "(Post Visit Note - " & comments1 & ")"
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub Family_visitation_Sub_PageStart(sender As Object, e As EventArgs) Handles Me.PageStart
    End Sub
    Private Sub Family_Visitation_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
        Post_Note.Text = ""
        Pre_Note.Text = ""
        ' A bound of -1 gives an empty array, so with no records FetchData ends on its first call.
        ReDim F_key(-1)

        For Each row As Object In Family_Table_Data("V", "surname_id=" & Report_surname_id)
            ReDim Preserve F_key(UBound(F_key) + 1)
            F_key(UBound(F_key)) = Mrow(row, "Dummy_Key")
        Next

        If All_Data_Report = -1 Or Activate_Visitation_lables = -1 Then
            Line2.Visible = True
            Label4.Visible = True
            turn_off = 0
        End If

    End Sub

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        If All_Data_Report = -1 Or Activate_Visitation_lables = -1 Then
            ' The first BeforePrint only sets the flag, so Label4 stays visible there and is
            ' hidden on every later section.
            If turn_off = -1 Then
                Label4.Visible = False
            Else
                turn_off = -1
            End If
        Else
            Label4.Visible = False
        End If
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object,
      ByVal e As System.EventArgs) Handles Detail1.Format
    End Sub

End Class
