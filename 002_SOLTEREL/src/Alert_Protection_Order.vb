Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Alert_Protection_Order
    Private pos As Integer = -1
    Dim nm As String
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Name_P.Text = nm
    End Sub

    Private Sub Alert_Medical_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        Name_P.Text = ""


        ' Skip rows outside the classroom selection or without the Protection flag; running past the
        ' last row ends the report.
        Do
            pos = pos + 1
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                ' Reset so a later run of this report starts again from the first row.
                pos = -1
                Exit Sub
            Else
                eArgs.EOF = False
            End If

        Loop Until Class_Room_Tagging_filter_find(CInt(Val(Master_Table.Rows(pos)("Student_Id")))) <> 0 AndAlso Master_Table.Rows(pos)("Protection") <> 0

        nm = Master_Table.Rows(pos)("Surname") & " " & Master_Table.Rows(pos)("Name")
    End Sub

    Private Sub Alert_Medical_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        total.Text = pass23

        Detail1.KeepTogether = False
    End Sub
End Class
