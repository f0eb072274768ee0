' Builds a report listing each adult in Master_Table who passes the classroom tagging filter and
' has a pickup ID, showing their surname, name and that ID. ReportStart lays out the report and
' loads the data tables. FetchData then moves the shared cursor pos forward and leaves the found
' ID in Projector. Detail1_Format reads pos and Projector to fill each detail line, so it relies
' on FetchData having run first.
Imports GrapeCity.ActiveReports

Public Class Pickup_Projector_Report
    ''' <summary>
    ''' Starts at -1 so the first increment lands on row 0. It is reset to -1 at end of data, so a
    ''' rerun starts from the top.
    ''' </summary>
    Dim pos As Int32 = -1
    Dim Projector As String
    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Call Setup_Report_Data_Tables()

        If Sign_Class_Filter_Type = 0 Then
            Report_Name.Text = "Pickup P.I.N. Report - '" & Sign_Class_Name & "'"
        End If

        Table_Switch(8) = -1
        Table_Switch(15) = -1
        Call Setup_Class_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Dim A_Id As Int32
        Dim rowsX

        ' Repeats until a row yields a non-empty pickup ID or the table runs out. Rows rejected by
        ' the filter jump to Not_Found_Projector and try the next row.
        Do
            Projector = ""

            pos = pos + 1

            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            Else
                eArgs.EOF = False
            End If

            A_Id = Val(Master_Table.Rows(pos).Item("adult_Id"))

            If Class_Room_Tagging_filter_find(A_Id) = False Then GoTo Not_Found_Projector


            ' Mode 1 searches table "P" and any other Mode searches "I". Only the first matching
            ' row is used. For A_Id 12, Str$ gives " 12", so the filter is "adult_id= 12".
            If CInt(Master_Table.Rows(pos).Item("Mode")) = 1 Then
                rowsX = DtsetMV0.Tables("P").Select("adult_id=" & Str$(A_Id))

                If rowsX.length > 0 Then
                    If Len(Vrow(rowsX(0).Item("Pickup_ID"))) > 0 Then Projector = Vrow(rowsX(0).Item("Pickup_ID"))
                End If
            Else
                rowsX = DtsetMV0.Tables("I").Select("adult_id=" & Str$(A_Id))

                If rowsX.length > 0 Then
                    If Len(Vrow(rowsX(0).Item("Pickup_ID"))) > 0 Then Projector = Vrow(rowsX(0).Item("Pickup_ID"))
                End If
            End If

            ' Leaving the loop with EOF False hands this row to the report.
            If Len(Projector) > 0 Then Exit Do

Not_Found_Projector:
        Loop

#Region "Scalling"
#End Region


    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Projector_Detail.Text = ""
        Class_Student.Text = ""

        If pos <> -1 Then 'If Currently Processing new student record and not the Do Loop exit condition
            Class_Student.Text = Master_Table.Rows(pos).Item("Surname") & " " & Master_Table.Rows(pos).Item("Name")
            Projector_Detail.Text = Projector

        End If
    End Sub

End Class
