''' <summary>
''' Prints one date and currency amount per row of DB_Family_View_Single. FetchData advances pos
''' before each detail section is formatted, and Detail1_Format reads that same row, so both depend
''' on the shared pos.
''' </summary>
Public Class Finance_Individual_Analysis_sub
    ''' <summary>
    ''' Starts at -1 so that the first FetchData moves it to row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        t_Date.Text = Common_Dates.Date_Short_Time((DB_Family_View_Single.ViewSV("finance_date", pos)))
        t_Amount.Text = FormatCurrency(Val(DB_Family_View_Single.ViewSV("data", pos)), , , TriState.True, TriState.True)

    End Sub

    Private Sub Finance_Individual_Analysis_sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        pos = pos + 1
        If pos > MaxRowSV Then
            eArgs.EOF = True : Exit Sub
        End If

        eArgs.EOF = False
    End Sub

End Class
