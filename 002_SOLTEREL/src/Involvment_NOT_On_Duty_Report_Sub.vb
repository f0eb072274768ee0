' Lists, one row per duty, the selected duties that have rostered people but no matching
' participation records. ReportStart caches the duty count, then each FetchData call advances the
' shared index until it finds such a duty or runs out.
Imports GrapeCity.ActiveReports

Public Class Involvment_NOT_On_Duty_Report_Sub
    ''' <summary>
    ''' Starts at -1 so the first increment reaches 0, and is reset on exit so a rerun starts over.
    ''' </summary>
    Dim pos As Integer = -1
    Dim duty_count As Integer
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData

        Dim strWords As String
        Dim current_duty_pos As Integer
        Dim duty_id As Integer

        Do
            pos = pos + 1
            ' Indices 0 through duty_count inclusive are tried; for example, a count of 3 checks
            ' indices 0 to 3.
            If pos > duty_count Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            Else
                eArgs.EOF = False

                ' -1 is VB True, so only selected duties are queried.
                If PreFlight_Involvment_duty_Selected(pos) = -1 Then
                    ' OUTPUT
                    current_duty_pos = pos
                    duty_id = PreFlight_Involvment_duty_Item_Data(current_duty_pos)
                    strWords = "SELECT * FROM [qry_roster_load_people] WHERE [duty_id] = " & duty_id & PassC & ";"
                    OpenSV2(strWords)
                    If MaxRowSV2 > -1 Then
                        PassD = " AND [Duty_id]=" & duty_id
                        strWords = "SELECT * FROM [qry_roster_participation_sub] WHERE (" & PassB & ")" & PassA & PassD & PassC & ";"
                        OpenSV3(strWords)
                        ' Stopping here emits a row; any other outcome moves on to the next index.
                        If MaxRowSV3 = -1 Then
                            Exit Do
                        End If
                    End If
                End If
            End If
        Loop Until eArgs.EOF = True


        ' Labels the row with the duty at the index the loop stopped on.
        Event_text.Text = PreFlight_Involvment_duty_In_Play(pos)

    End Sub

    Private Sub Roster_Build_Report_Sub_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        duty_count = PreFlight_Involvment_duty_Count()

    End Sub


End Class
