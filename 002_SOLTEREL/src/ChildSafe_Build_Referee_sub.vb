''' <summary>
''' Prints one referee block per record for the person in Report_person_id(0). ReportStart must run
''' first: it gathers the matching referee_id values from the CR9 table into F_key. FetchData then
''' walks F_key with pos, fills the fields from each referee's row and numbers the referees. At the
''' end it clears pos, the counter and every field.
''' </summary>
Public Class ChildSafe_Build_Referee_sub

    ''' <summary>
    ''' Starts at -1 so the first FetchData increment points at index 0.
    ''' </summary>
    Private pos As Integer = -1
    Dim F_key() As Integer
    ''' <summary>
    ''' Counts only referees whose row was found, so each block's number follows the blocks printed.
    ''' </summary>
    Dim referee_Nm As Integer

    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub CarePlus_Build_Procedure_sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim dr As Object
        eArgs.EOF = False
        pos += 1
        ' With an empty F_key, UBound is -1, so the first fetch (pos 0) ends the report at once.
        If pos > UBound(F_key) Then
            eArgs.EOF = True
            pos = -1
            ' The counter and index go back to their starting values here, so another pass through
            ' FetchData numbers from 1 again.
            referee_Nm = 0
            revieved_label.Text = ""
            Referee_Number.Text = ""
            Referee_Date.Text = ""
            Surname_label.Text = ""
            Surname.Text = ""
            Given_label.Text = ""
            Given_Name.Text = ""

            Application_Notes.Text = ""
            Notes_label.Text = ""
            Phone_label.Text = ""
            Phone.Text = ""

            Address.Text = ""
            Address_Label.Text = ""
        Else
            dr = DtsetMV0.Tables("CR9").Select("referee_id=" & F_key(pos))
            If dr.length > 0 Then
                ' For example, ids 5 and 9, both found, print "Referee #1" and then "Referee #2".
                referee_Nm += 1
                Referee_Number.Text = "Referee #" & CStr(referee_Nm)
                Referee_Date.Text = Date_Short_Time(Vrow(dr(0)("referee_date")))
                Given_Name.Text = Vrow(dr(0)("given_name"))
                ' The caption shows only when the value has text, so empty fields print no stray
                ' label.
                If Len(Given_Name.Text) > 0 Then
                    Given_label.Text = "Given Name:"
                Else
                    Given_label.Text = ""
                End If
                Surname.Text = Vrow(dr(0)("surname"))
                If Len(Surname.Text) > 0 Then
                    Surname_label.Text = "Surname:"
                Else
                    Surname_label.Text = ""
                End If
                Phone.Text = Vrow(dr(0)("phone"))
                If Len(Phone.Text) > 0 Then
                    Phone_label.Text = "Phone:"
                Else
                    Phone_label.Text = ""
                End If
                Address.Text = Vrow(dr(0)("address"))
                If Len(Address.Text) > 0 Then
                    Address_Label.Text = "Address:"
                Else
                    Address_Label.Text = ""
                End If
                Application_Notes.Text = Vrow(dr(0)("Notes"))
                If Len(Application_Notes.Text) > 0 Then
                    Notes_label.Text = "Notes:"
                Else
                    Notes_label.Text = ""
                End If
            End If

        End If

    End Sub
    Private Sub CarePlus_Build_Procedure_sub_PageEnd(sender As Object, e As EventArgs) Handles MyBase.PageEnd

    End Sub

    Private Sub CarePlus_Build_Procedure_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' An upper bound of -1 gives an empty array, so the first key added lands at index 0.
        ReDim F_key(-1)

        setup_Sub_Report(Me)

        Dim dr() As DataRow

        'rebuild the array.
        dr = DtsetMV0.Tables("CR9").Select("person_id=" & Report_person_id(0))
        For Each r As DataRow In dr
            ' Grows by one slot per row and keeps earlier keys, in the order Select returned the
            ' rows.
            ReDim Preserve F_key(UBound(F_key) + 1)
            F_key(UBound(F_key)) = Mrow(r, "referee_id")
        Next
    End Sub

End Class
