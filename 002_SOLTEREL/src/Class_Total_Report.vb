' Builds a section report listing each sign class with a count of the link rows that refer to it.
' ReportStart applies the layout and loads the class rows, optionally filtered by department and
' class filter, along with two link tables. FetchData advances a shared row index through the
' class rows and totals the matching rows from both link tables into fields. Detail1_Format then
' prints those field values.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Public Class Class_Total_Report
    ''' <summary>
    ''' Index of the current class row; -1 means no current row, and it is reset at the end so a
    ''' rerun starts again from row 0.
    ''' </summary>
    Dim pos As Integer = -1

    Dim Current_Class As String

    Dim Current_Class_Id As Integer


    Dim Total As Integer

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) _
           Handles Me.ReportStart
        Dim Dept_Filter As Integer

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, _
                     ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)


        Setup_Report_Data_Tables()

        Dim SQtext As String = ""
        Dim WLtext As String = ""


        If Sign_Department_Id > -1 Then

            ' Marks that a department clause exists, so the class filter at 38 must be joined with
            ' " AND ", e.g. "Department_ID=3 AND " followed by the filter.
            Dept_Filter = -1
            SQtext = " Department_ID=" & Sign_Department_Id
        Else
            SQtext = ""
        End If

        If Len(Sign_Class_Filter) > 0 Then

            If Dept_Filter = 0 Then
                WLtext = Sign_Class_Filter
            Else
                WLtext = " AND " & Sign_Class_Filter
            End If

        End If

        ' With neither clause present, the query name is opened directly and unfiltered.
        If Len(WLtext) > 0 Or Len(SQtext) > 0 Then

            OpenSV("SELECT * FROM [Qry_Sign_Class_load] Where " + SQtext + WLtext + ";")

        Else
            OpenSV("Qry_Sign_Class_load")

        End If

        OpenSV3("Tbl_Sign_Link_Class1")
        OpenSV4("Tbl_Sign_Link_Class2")



    End Sub
    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport. _
        FetchEventArgs) Handles Me.FetchData


        Dim Carray As DataRow()

        Total = 0

        pos = pos + 1
        ' Rows 0 through MaxRowSV are read; the row after that ends the data.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            pos = -1

            Exit Sub
        End If
        eArgs.EOF = False

        Current_Class = ViewSV("Class_G", pos)
        Current_Class_Id = ViewSV("Class_id", pos)

        Carray = Dtset_S_V3.Tables(0).Select("Class_id=" + Str(Current_Class_Id))

        ' Each loop adds one per matching row, so Total ends as the sum of both match counts.
        For k As Integer = 0 To Carray.Length - 1

            Total = Total + 1

        Next

        Dim Carray2 As DataRow()

        Carray2 = Dtset_S_V4.Tables(0).Select("Class_id=" + Str(Current_Class_Id))

        For k As Integer = 0 To Carray2.Length - 1

            Total = Total + 1

        Next

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                        Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) _
                        Handles ReportHeader1.BeforePrint

        Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Detail1.Format

        Class_Name.Text = ""
        T_Total.Text = ""

        ' Fields stay blank when there is no current row.
        If Not (pos = -1) Then

            Class_Name.Text = Current_Class
            T_Total.Text = Total

        End If

    End Sub

End Class
