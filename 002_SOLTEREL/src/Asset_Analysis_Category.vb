''' <summary>
''' Builds per-category asset totals once when the report starts, then feeds them to the report one
''' category at a time. ReportStart loads the asset rows and the category list and fills five
''' parallel arrays, where index i in each array describes the same category. It also fills the
''' grand totals. FetchData moves pos through those arrays, Detail1_Format prints the entry at pos,
''' and the report header prints the grand totals. ReportStart must run before FetchData because pos
''' indexes the arrays it fills.
''' </summary>
Public Class Asset_Analysis_Category

    '' Asset analysis by category 

    Dim pos As Integer = -1

    ''' <summary>
    ''' Parallel arrays with one entry per row of the category list, all kept the same length.
    ''' </summary>
    Dim Group_Name() As String
    Dim Group_Count() As Integer
    Dim Group_Value() As Decimal
    Dim Group_Value_Count() As Integer
    Dim Group_Compliance_Count() As Integer
    ''' <summary>
    ''' Grand totals across every category; the value total and its count take in only assets with a
    ''' positive value.
    ''' </summary>
    Dim Total_Value As Decimal
    Dim Total_Value_Count As Integer
    Dim Total_Assets_Found As Integer
    Dim Compliance_Value_Count_Total As Integer

    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' A bound of -1 gives empty arrays with UBound -1, so the first ReDim Preserve below grows
        ' each one to a single element; this also drops the results of an earlier run.
        ReDim Group_Name(-1)
        ReDim Group_Count(-1)
        ReDim Group_Value(-1)
        ReDim Group_Value_Count(-1)
        ReDim Group_Compliance_Count(-1)

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, _
        Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Dim CV_B As Integer = 0
        Dim CV_C As Integer = 0
        Dim CV_D As Integer = 0
        Dim CV_E As Integer = 0

        ' Each flag becomes -1 only when its filter text is non-empty, which turns on the matching
        ' substring test in the loop below.
        If Len(PassB) > 0 Then CV_B = -1
        If Len(PassC) > 0 Then CV_C = -1
        If Len(PassD) > 0 Then CV_D = -1
        If Len(PassE) > 0 Then CV_E = -1

        ' When PassA is non-empty, its text becomes the WHERE condition of the asset query.
        If Len(PassA) = 0 Then
            Call OpenSV("Qry_Asset_load")
        Else
            Call OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & ";")
        End If

        Dim Test_Category As String

        Dim ID_Lookup As Integer
        Dim Group_Total As Integer
        Dim Asset_Value As Decimal
        Dim Value_Total As Decimal
        Dim Value_Total_Count As Integer
        Dim Compliance_Count As Integer


        Total_Value = 0
        Total_Value_Count = 0
        Total_Assets_Found = 0
        Compliance_Value_Count_Total = 0
        Call OpenSV2("SELECT * FROM [Qry_Asset_Category_List];")
        ' records loop
        For row_num2 = 0 To MaxRowSV2
            ID_Lookup = ViewSV2("category_id", row_num2)

            Test_Category = ViewSV2("category", row_num2)

            ' count records for each ID

            Group_Total = 0
            Value_Total = 0
            Value_Total_Count = 0
            Compliance_Count = 0

            Dim dr As DataRow
            ' Each selected asset row has this category's id; it must pass every active filter,
            ' and the first failing one skips it. A filter passes only if its text occurs in the
            ' upper-cased field.
            For Each dr In Dtset_S_V.Tables(0).Select("category_id=" & ID_Lookup)
                'test filters
                If CV_B = -1 Then If InStr(UCase(Mrow(dr, "Asset")), PassB) = 0 Then Continue For
                If CV_C = -1 Then If InStr(UCase(Mrow(dr, "Used_by")), PassC) = 0 Then Continue For
                If CV_D = -1 Then If InStr(UCase(Mrow(dr, "Serial")), PassD) = 0 Then Continue For
                If CV_E = -1 Then If InStr(UCase(Mrow(dr, "Asset_Tag")), PassE) = 0 Then Continue For

                ' conditions met
                If Len(Mrow(dr, "compliance")) > 0 Then
                    Compliance_Count = Compliance_Count + 1
                    Compliance_Value_Count_Total = Compliance_Value_Count_Total + 1
                End If

                Group_Total = Group_Total + 1

                Total_Assets_Found = Total_Assets_Found + 1
                Asset_Value = Mrow(dr, "Asset_Value")
                ' Assets with a value of zero or less are still counted but not summed. For values
                ' 100, 0 and 50, Group_Total is 3, Value_Total is 150 and Value_Total_Count is 2.
                If Asset_Value > 0 Then
                    Value_Total = Value_Total + Asset_Value
                    Value_Total_Count = Value_Total_Count + 1

                    Total_Value = Total_Value + Asset_Value
                    Total_Value_Count = Total_Value_Count + 1
                End If

            Next

            ' resize arrays

            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
            ReDim Preserve Group_Value(UBound(Group_Value) + 1)
            ReDim Preserve Group_Value_Count(UBound(Group_Value_Count) + 1)
            ReDim Preserve Group_Compliance_Count(UBound(Group_Compliance_Count) + 1)

            ' add values to arrays

            Group_Name(Group_Name.GetUpperBound(0)) = Test_Category
            Group_Count(Group_Count.GetUpperBound(0)) = Group_Total
            Group_Value(Group_Value.GetUpperBound(0)) = Value_Total
            Group_Value_Count(Group_Value_Count.GetUpperBound(0)) = Value_Total_Count
            Group_Compliance_Count(Group_Compliance_Count.GetUpperBound(0)) = Compliance_Count

        Next row_num2

    End Sub

    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' pos starts at -1, so with three categories the calls give 0, 1 and 2, and the fourth
        ' call gives 3, which ends the data. Resetting pos to -1 lets a later run start again from
        ' the first category.
        pos = pos + 1
        If pos > UBound(Group_Name) Then
            eArgs.EOF = True
            pos = -1
        Else
            ' find the data and add it
            eArgs.EOF = False
        End If
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' At -1 there is no current category, so the fields are blanked.
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' The two True arguments show negative sums in parentheses and group the digits.
            Group_Value_total.Text = FormatCurrency(Group_Value(pos), , , True, True)
            Items_With_Value.Text = Group_Value_Count(pos)
            report_Compliance.Text = Group_Compliance_Count(pos)
        Else
            Total.Text = ""
            Group_Active.Text = ""
            Group_Value_total.Text = ""
            Items_With_Value.Text = ""
            report_Compliance.Text = ""
        End If
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format
        ' Shows the grand totals that ReportStart built up across all categories.
        R_Total.Text = Total_Assets_Found
        Report_Total_Value.Text = FormatCurrency(Total_Value, , , True, True)
        Report_Items_Added.Text = Total_Value_Count
        Report_Compliance_Added.Text = Compliance_Value_Count_Total
    End Sub
End Class
