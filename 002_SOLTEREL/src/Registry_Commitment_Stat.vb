' Builds a three-column summary report of commitment records, counted by commitment type, by
' officiating and by location. ReportStart loads the three lookup lists and sizes nine parallel
' arrays to the longest list. It stores each item's name and id, then counts the matching rows of
' the commitment table for each id. FetchData walks a shared row index pos from 0 to mx, and
' Detail1_Format prints the names and counts at that index, so the arrays must be filled before
' any row is fetched.
Imports System.Data.OleDb
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Registry_Commitment_Stat
    ''' <summary>
    ''' Each group of three arrays is indexed alike and holds the name, id and row count of one
    ''' lookup item.
    ''' </summary>
    Dim Record_Item1() As String
    Dim Record_Id1() As Integer
    Dim Record_Total1() As Integer

    Dim Record_Item2() As String
    Dim Record_Id2() As Integer
    Dim Record_Total2() As Integer

    Dim Record_Item3() As String
    Dim Record_Id3() As Integer
    Dim Record_Total3() As Integer

    ''' <summary>
    ''' mx is the highest row index over all three lists; pos starts at -1 so the first FetchData
    ''' moves it to 0.
    ''' </summary>
    Dim mx As Integer
    Dim pos As Integer = -1
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision,
                                  Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
        DB_Family_View_Single.OpenSV("Qry_Registry_Comittment_list")
        DB_Family_View_Single2.OpenSV2("Qry_Registry_Officiating_list")
        DB_Family_View_Single3.OpenSV3("Qry_Registry_Location_List")
        ' Starting at -1 means that if all three lists are empty, the arrays get no slots and
        ' FetchData ends the report at once.
        mx = -1
        If mx < MaxRowSV Then mx = MaxRowSV
        If mx < MaxRowSV2 Then mx = MaxRowSV2
        If mx < MaxRowSV3 Then mx = MaxRowSV3

        ' All nine arrays share one size. For example, lists with last indexes 4, 2 and 7 give mx
        ' = 7 and eight rows, and the shorter columns leave their later slots unset.
        ReDim Record_Item1(mx), Record_Id1(mx), Record_Total1(mx),
           Record_Item2(mx), Record_Id2(mx), Record_Total2(mx),
           Record_Item3(mx), Record_Id3(mx), Record_Total3(mx)

        For i = 0 To MaxRowSV
            Record_Item1(i) = CStr(DB_Family_View_Single.ViewSV("Commitment", i))
            Record_Id1(i) = CInt(DB_Family_View_Single.ViewSV("Commitment_id", i))
        Next
        For i = 0 To MaxRowSV2
            Record_Item2(i) = CStr(DB_Family_View_Single2.ViewSV2("Officiating", i))
            Record_Id2(i) = CInt(DB_Family_View_Single2.ViewSV2("Officiating_id", i))
        Next
        For i = 0 To MaxRowSV3
            Record_Item3(i) = CStr(DB_Family_View_Single3.ViewSV3("Location", i))
            Record_Id3(i) = CInt(DB_Family_View_Single3.ViewSV3("Location_id", i))
        Next
        'Go Open the Table for Reading
        DB_Family_View_Single4.OpenSV4("SELECT * FROM [Tbl_Registry_Commitment_Table] " + PassH + ";")

        For i = 0 To MaxRowSV
            ' Select returns the rows whose column equals this id, and Count gives their number,
            ' so an item with no rows gets 0.
            Record_Total1(i) = Dtset_S_V4.Tables(0).Select("Commitment_Type=" + CStr(Record_Id1(i))).Count
        Next

        For i = 0 To MaxRowSV2
            Record_Total2(i) = Dtset_S_V4.Tables(0).Select("Officating_id=" + CStr(Record_Id2(i))).Count
        Next

        For i = 0 To MaxRowSV3
            Record_Total3(i) = Dtset_S_V4.Tables(0).Select("Location_id=" + CStr(Record_Id3(i))).Count
        Next
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        pos += 1
        ' One detail row is produced for each index from 0 to mx, and the fetch after mx ends the
        ' report.
        If (pos > mx) Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Commitment_Label.Text = Record_Item1(pos)
        ' Slots past the end of a list are Nothing, which Len treats as length 0, so both that
        ' label and its total print blank instead of 0.
        If Len(Record_Item1(pos)) > 0 Then
            Commitment_Total.Text = CStr(Record_Total1(pos))
        Else
            Commitment_Total.Text = ""
        End If
        Officiating_label.Text = Record_Item2(pos)
        If Len(Record_Item2(pos)) > 0 Then
            Officiating_Total.Text = CStr(Record_Total2(pos))
        Else
            Officiating_Total.Text = ""
        End If
        Location_Label.Text = Record_Item3(pos)
        If Len(Record_Item3(pos)) > 0 Then
            Location_Total.Text = CStr(Record_Total3(pos))
        Else
            Location_Total.Text = ""
        End If
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
