' Lists the CR8 applications of the first entry in Startup_Shutdown.Report_person_id, one detail
' record each. ReportStart collects their application_id values into F_key; each FetchData
' advances pos, looks that key up in CR8 again and fills the labels, numbering found applications
' from 1.
Imports GrapeCity.ActiveReports
Public Class ChildSafe_Build_Application_sub
    Dim pos As Integer = -1
    ''' <summary>
    ''' Application ids gathered at ReportStart in CR8 row order; FetchData walks them by pos.
    ''' </summary>
    Dim F_key() As Integer
    ''' <summary>
    ''' Running count of found applications, reset to 0 at end of data so a rerun numbers from 1
    ''' again.
    ''' </summary>
    Dim Application_Nm As Integer
    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub CarePlus_Build_Procedure_sub_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        pos += 1
        ' With keys {a,b,c} UBound is 2, so the fourth fetch (pos 3) ends the data; with no keys
        ' UBound is -1 and the first fetch ends it, and the text boxes are blanked either way.
        If pos > UBound(F_key) Then eArgs.EOF = True : Application_Nm = 0 : pos = -1 : revieved_label.Text = "" : Application_Number.Text = "" : Application_Date.Text = "" : approval_text.Text = "" : approval.Text = "" : approval_label.Text = "" : Application_approved.Text = "" : Application_Notes.Text = "" : Notes_label.Text = "" : Exit Sub
        Dim CR8 As Object = Startup_Shutdown.DtsetMV0.Tables("CR8").Select("application_id=" & F_key(pos))
        If CR8.length > 0 Then
            Application_Nm += 1
            Application_Number.Text = "Application #" & Application_Nm
            Application_Date.Text = Common_Dates.Date_Short_Time(DB_Common.Vrow(CR8(0).Item("application_date")))
            Application_approved.Text = DB_Common.Vrow(CR8(0).Item("approved_by"))
            ' Caption labels are set only when their value is non-empty, so blank fields print
            ' without a caption.
            If Len(Application_approved.Text) > 0 Then approval_label.Text = "Approved By:" Else approval_label.Text = ""
            Application_Notes.Text = DB_Common.Vrow(CR8(0).Item("Notes"))
            If Len(Application_Notes.Text) > 0 Then Notes_label.Text = "Notes:" Else Notes_label.Text = ""
            ' Both boxes start blank, so a value outside 0 to 3 matches no case and leaves them blank.
            approval.Text = "" : approval_text.Text = ""
            Select Case CInt(DB_Common.Vrow(CR8(0).Item("approval")))
                Case 0
                    approval.Text = ""
                Case 1
                    approval.Text = "Yes" : approval_text.Text = "Approval:"
                Case 2
                    approval.Text = "No" : approval_text.Text = "Approval:"
                Case 3
                    approval.Text = "Pending" : approval_text.Text = "Approval:"
            End Select

        End If

    End Sub

    Private Sub CarePlus_Build_Procedure_sub_PageEnd(sender As Object, e As EventArgs) Handles Me.PageEnd

    End Sub

    Private Sub CarePlus_Build_Procedure_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Starts F_key empty (UBound -1) so the loop below grows it by one slot per matching row.
        ReDim F_key(-1)
        Report_Setup.Setup_Sub_Report(Me)
        For Each CR8_row As DataRow In Startup_Shutdown.DtsetMV0.Tables("CR8").Select("person_id=" & Startup_Shutdown.Report_person_id(0))
            ReDim Preserve F_key(UBound(F_key) + 1)
            F_key(UBound(F_key)) = DataRow_Retrieve_Data.Mrow(CR8_row, "application_id")
        Next
    End Sub
End Class
