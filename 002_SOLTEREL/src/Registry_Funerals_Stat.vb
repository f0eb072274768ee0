' Builds a report of how many funeral records fall under each director, officiating entry and
' location, shown as three side-by-side columns. ReportStart loads the three lookup lists and the
' funeral table, then counts matching funerals for each list entry. FetchData and Detail1_Format
' then step through the three lists with one shared row index.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class Registry_Funerals_Stat

    Private Record_Item1() As String
    Private Record_Id1() As Integer
    Private Record_Total1() As Integer
    Private Record_Item2() As String
    Private Record_Id2() As Integer
    Private Record_Total2() As Integer
    Private Record_Item3() As String
    Private Record_Id3() As Integer
    Private Record_Total3() As Integer

    ''' <summary>
    ''' mx is the highest row index among the three lists, and pos is the current detail row. pos
    ''' starts at -1 so that the first FetchData moves it to 0.
    ''' </summary>
    Private mx As Integer
    Private pos As Integer = -1

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Call Report_Setup.Setup_Report_Data_Tables()

        Call DB_Family_View_Single.OpenSV("Qry_Registry_Director_list")
        Call DB_Family_View_Single2.OpenSV2("Qry_Registry_Officiating_list")
        Call DB_Family_View_Single3.OpenSV3("Qry_Registry_Location_List")

        ' For example, row maxima of 4, 2 and 6 give mx = 6, so every column array has seven
        ' slots.
        mx = -1
        If (mx < Startup_Shutdown.MaxRowSV) Then mx = Startup_Shutdown.MaxRowSV
        If (mx < Startup_Shutdown.MaxRowSV2) Then mx = Startup_Shutdown.MaxRowSV2
        If (mx < Startup_Shutdown.MaxRowSV3) Then mx = Startup_Shutdown.MaxRowSV3

        ' All nine arrays share one size so Detail1_Format can index them with the same pos. Slots
        ' past a shorter list's end keep Nothing as their item.
        ReDim Record_Item1(mx)
        ReDim Record_Id1(mx)
        ReDim Record_Total1(mx)
        ReDim Record_Item2(mx)
        ReDim Record_Id2(mx)
        ReDim Record_Total2(mx)
        ReDim Record_Item3(mx)
        ReDim Record_Id3(mx)
        ReDim Record_Total3(mx)

        For i = 0 To Startup_Shutdown.MaxRowSV
            Record_Item1(i) = DB_Family_View_Single.ViewSV("Director", i)
            Record_Id1(i) = DB_Family_View_Single.ViewSV("Director_id", i)
        Next

        For i = 0 To Startup_Shutdown.MaxRowSV2
            Record_Item2(i) = DB_Family_View_Single2.ViewSV2("Officiating", i)
            Record_Id2(i) = DB_Family_View_Single2.ViewSV2("Officiating_id", i)
        Next

        For i = 0 To Startup_Shutdown.MaxRowSV3
            Record_Item3(i) = DB_Family_View_Single3.ViewSV3("Location", i)
            Record_Id3(i) = DB_Family_View_Single3.ViewSV3("Location_id", i)
        Next


        ' The PassH text is appended after the table name, so it decides which funeral rows the
        ' totals count.
        DB_Family_View_Single4.OpenSV4("SELECT * FROM [Tbl_Registry_Funeral_Table] " & Startup_Shutdown.PassH & ";")

        For i = 0 To Startup_Shutdown.MaxRowSV
            ' Each total is the number of loaded funeral rows whose id column equals that list
            ' entry's id.
            Record_Total1(i) = Startup_Shutdown.Dtset_S_V4.Tables(0).Select("Funeral_Directors_Id=" & Record_Id1(i)).Count
        Next

        For i = 0 To Startup_Shutdown.MaxRowSV2
            Record_Total2(i) = Startup_Shutdown.Dtset_S_V4.Tables(0).Select("Officating_id=" & Record_Id2(i)).Count
        Next

        For i = 0 To Startup_Shutdown.MaxRowSV3
            Record_Total3(i) = Startup_Shutdown.Dtset_S_V4.Tables(0).Select("Location_id=" & Record_Id3(i)).Count
        Next

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' One detail row per fetch, ending once pos passes mx, which gives mx + 1 rows. If every
        ' list is empty, mx stays -1 and the first fetch ends the report.
        pos += 1
        If pos > mx Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        Call Report_Setup.Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        Directors_Label.Text = Record_Item1(pos)
        ' Len of Nothing is 0, so padding rows of a shorter list show a blank name and total
        ' rather than 0.
        If Len(Record_Item1(pos)) > 0 Then
            Directors_Total.Text = Record_Total1(pos)
        Else
            Directors_Total.Text = ""
        End If

        Officiating_label.Text = Record_Item2(pos)
        If Len(Record_Item2(pos)) > 0 Then
            Officiating_Total.Text = Record_Total2(pos)
        Else
            Officiating_Total.Text = ""
        End If

        Location_Label.Text = Record_Item3(pos)
        If Len(Record_Item3(pos)) > 0 Then
            Location_Total.Text = Record_Total3(pos)
        Else
            Location_Total.Text = ""
        End If

    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
