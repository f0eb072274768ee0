''' <summary>
''' Lists the Output_Name of every Master_Table row whose Activity is 4, one per report record, and
''' shows their count in a total label.
''' </summary>
Public Class Students_Status_4
    Dim pos As Integer = -1

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub

    ''' <summary>
    ''' Each call moves pos past rows with any other Activity, so for Activity values 4, 2, 4 the
    ''' calls return rows 0 and 2, then set EOF.
    ''' </summary>
    Private Sub Directory_family_details_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

        Do
            Me.Students.Text = ""

            pos = pos + 1
            If pos > Master_Table.Rows.Count - 1 Then
                eArgs.EOF = True
                Exit Sub
            End If

            eArgs.EOF = False

        Loop Until Master_Table.Rows(pos).Item("Activity") = 4

        Me.Students.Text = CStr(Master_Table.Rows(pos).Item("Output_Name"))

    End Sub

    Private Sub Directory_family_details_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Dim i, total As Integer
        total = 0
        For i = 0 To Master_Table.Rows.Count - 1
            If Master_Table.Rows(i).Item("Activity") = 4 Then
                total = total + 1
            End If
        Next i
        Me.Label_Total.Text = "Total = " & total

    End Sub
End Class
