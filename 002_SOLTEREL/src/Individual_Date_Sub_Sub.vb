''' <summary>
''' Lists one person's date entries as detail rows. ReportStart fills F_key with Dummy_Key values,
''' and FetchData walks them with pos, looking each one up in table N of DtsetMV0. Outside manual
''' mode the keys come from the person at index Pass4 whose in_date_id passes
''' Suppress_in_date_check; otherwise Find_Manual_Groups supplies them.
''' </summary>
Public Class Individual_Date_Sub_Sub
    Dim F_key() As Int32
    Dim pos As Int32 = -1

    Private Sub Individual_Date_Sub_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        eArgs.EOF = False
        pos = pos + 1
        If pos > UBound(F_key) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        Dim db_row = DtsetMV0.Tables("N").Select("dummy_key =" & F_key(pos))
        ' A key with no matching row still produces a detail row, but this call sets none of its
        ' fields.
        If db_row.length > 0 Then
            If Quick_Date_Active_Report = 0 Then
                Date_Description.Text = Vrow(db_row(0)("Date_Description"))
            Else
                Date_Description.Text = ""
            End If
            Dim t_date As String = Date_Short_Time(Vrow(db_row(0)("In_Date")))
            ' Any date string containing 1800 has its last four characters replaced, so 01/02/1800
            ' becomes 01/02/XXXX.
            If InStr(1, t_date, "1800") > 0 Then t_date = Left1(t_date, Len(t_date) - 4) & "XXXX"
            Date_Date.Text = t_date

            If Vrow(db_row(0)("In_Date_Tagged")) = True Then
                Tag.Visible = True
            Else
                Tag.Visible = False
            End If
        End If
    End Sub

    Private Sub Individual_Date_Sub_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
        ' ReDim to -1 empties the array, so UBound is -1 and FetchData ends at once if no key gets
        ' added.
        ReDim F_key(-1)
        If Manual_Report_Active = 0 Then
            For Each r As Object In Family_Table_Data("N", "person_id=" & report_person_id(Pass4))
                If Suppress_in_date_check(Mrow(r, "in_date_id")) = 0 Then
                    ReDim Preserve F_key(UBound(F_key) + 1)
                    F_key(UBound(F_key)) = Mrow(r, "Dummy_Key")
                End If
            Next
        Else
            Find_Manual_Groups(F_key)

        End If
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

End Class
