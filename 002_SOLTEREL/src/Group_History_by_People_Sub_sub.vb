' Shows one person's group history rows. ReportStart collects the Dummy_Key values from table "W"
' for the person at pass4, leaving out rows whose group Suppress_in_group_check flags as nonzero.
' FetchData then steps through those keys and looks each one up in DtsetMV0's "W" table to fill
' the group name and the in and out dates. pos goes back to -1 at the end so the subreport can run
' again for the next person.
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports
Imports System
Imports System.Data
Imports System.Windows.Forms

Public Class Group_History_By_People_sub_sub

    Dim F_key() As Integer
    Dim pos As Integer = -1

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Group_History_By_People_sub_sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False

        pos = pos + 1
        ' With no keys, UBound is -1, so the first fetch ends the data.
        If pos > UBound(F_key) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If
        Dim row = DtsetMV0.Tables("W").Select("dummy_key =" & F_key(pos))

        ' When no row matches, the controls keep their earlier text.
        If row.length > 0 Then

            Group_Name.Text = Vrow(row(0)("group1"))
            Date_In.Text = Date_Short_Time(Vrow(row(0)("Date_In")))
            Date_Out.Text = Date_Short_Time(Vrow(row(0)("Date_out")))
        End If
    End Sub

    Private Sub Group_History_By_People_sub_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)

        ' Empties the array so keys from the previous person are not carried over.
        ReDim F_key(-1)
        For Each row In Family_Table_Data("W", "person_id=" & Report_person_id(pass4))
            If Suppress_in_group_check(Mrow(row, "group_id")) = 0 Then
                ReDim Preserve F_key(UBound(F_key) + 1)
                F_key(UBound(F_key)) = Mrow(row, "Dummy_Key")
            End If
        Next
    End Sub
End Class
