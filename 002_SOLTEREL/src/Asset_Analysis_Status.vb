' Builds a section report that summarises assets by status. When the report starts, it loads the
' asset rows, filtered by the WHERE text in PassA if one is set. For each status in the status
' list, it counts the matching rows that also contain every non-empty PassB–PassE text, and stores
' per-status counts, value totals and compliance counts in parallel arrays along with grand
' totals. FetchData then steps pos through those arrays, Detail1_Format prints the current entry,
' and the report header prints the grand totals.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Asset_Analysis_Status
    ''' <summary>
    ''' Index shared by FetchData and Detail1_Format; -1 means there is no current entry.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Parallel arrays with one entry per status, all read at the same index.
    ''' </summary>
    Dim Group_Name() As String
    Dim Group_Count() As Integer
    Dim Group_Value() As Decimal
    Dim Group_Value_Count() As Integer
    Dim Group_Compliance_Count() As Integer
    Dim Total_Value As Decimal
    Dim Total_Value_Count As Integer
    Dim Total_Assets_Found As Integer
    Dim Compliance_Value_Count_Total As Integer
    Private Sub PC_Analysis_Report_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        ' Sizing to -1 leaves each array empty with UBound -1, so the first ReDim Preserve below
        ' creates index 0.
        ReDim Group_Name(-1)
        ReDim Group_Count(-1)
        ReDim Group_Value(-1)
        ReDim Group_Value_Count(-1)
        ReDim Group_Compliance_Count(-1)
        Call Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Dim AssPass As Integer = 0
        Dim UsedPass As Integer = 0
        Dim SerPass As Integer = 0
        Dim AssTagPass As Integer = 0
        Dim Group_ID As Integer

        Dim Status_name As String
        Dim n1 As Integer
        Dim Value As Decimal
        Dim Value_Count As Integer
        Dim Compliance_Value_Count As Integer
        Dim test_v As Decimal

        ' The flags are Integers, so assigning True stores -1, which the later "= True" tests
        ' still match.
        If Len(PassB) > 0 Then AssPass = True
        If Len(PassC) > 0 Then UsedPass = True
        If Len(PassD) > 0 Then SerPass = True
        If Len(PassE) > 0 Then AssTagPass = True

        If Len(PassA) = 0 Then
            Call OpenSV("Qry_Asset_load")
        Else
            Call OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & ";")
        End If
        Total_Value = 0
        Total_Value_Count = 0
        Total_Assets_Found = 0
        Compliance_Value_Count_Total = 0
        Call OpenSV2("SELECT * FROM [Qry_Asset_Status_List];")
        For x = 0 To MaxRowSV2
            Group_ID = ViewSV2("Status_id", x)
            Status_name = ViewSV2("Status", x)
            n1 = 0
            Value = 0
            Value_Count = 0
            Compliance_Value_Count = 0
            ' Takes only the loaded asset rows for this status. Each column is upper-cased before
            ' the InStr search, and a row missing any active filter text is skipped.
            For Each row As DataRow In Dtset_S_V.Tables(0).Select("Status_id=" & Group_ID)
                If AssPass = True Then
                    If InStr(UCase(Mrow(row, "Asset")), PassB) = 0 Then Continue For
                End If
                If UsedPass = True Then
                    If InStr(UCase(Mrow(row, "Used_by")), PassC) = 0 Then Continue For
                End If
                If SerPass = True Then
                    If InStr(UCase(Mrow(row, "Serial")), PassD) = 0 Then Continue For
                End If
                If AssTagPass = True Then
                    If InStr(UCase(Mrow(row, "Asset_Tag")), PassE) = 0 Then Continue For
                End If
                ' A row counts as compliant when its compliance field holds any text, whatever the
                ' value.
                If Len(Mrow(row, "compliance")) > 0 Then Compliance_Value_Count += 1 : Compliance_Value_Count_Total += 1
                n1 += 1
                Total_Assets_Found += 1
                test_v = Mrow(row, "Asset_Value")
                ' Only positive values are summed. For example, values 100, 0 and 50 give Value
                ' 150 and Value_Count 2, while n1 is 3.
                If test_v > 0 Then
                    Value += test_v
                    Value_Count += 1
                    Total_Value += test_v
                    Total_Value_Count += 1
                End If
            Next
            ' Every status gets an entry even when no rows match, so it still prints a detail line
            ' with zero counts.
            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
            ReDim Preserve Group_Value(UBound(Group_Value) + 1)
            ReDim Preserve Group_Value_Count(UBound(Group_Value_Count) + 1)
            ReDim Preserve Group_Compliance_Count(UBound(Group_Compliance_Count) + 1)
            Group_Name(Group_Name.GetUpperBound(0)) = Status_name
            Group_Count(Group_Count.GetUpperBound(0)) = n1
            Group_Value(Group_Value.GetUpperBound(0)) = Value
            Group_Value_Count(Group_Value_Count.GetUpperBound(0)) = Value_Count
            Group_Compliance_Count(Group_Compliance_Count.GetUpperBound(0)) = Compliance_Value_Count
        Next
    End Sub
    Private Sub PC_Analysis_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        pos += 1
        ' Past the last entry, EOF ends the detail rows and pos returns to -1, so the format code
        ' blanks the fields and a rerun starts again at 0.
        If pos > UBound(Group_Name) Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub
    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Call Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Call Setup_Report_Header(Title, Logo, Header_line)
    End Sub
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' The two True arguments keep a leading zero for fractions and show negative amounts
            ' in parentheses.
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
    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        ' These totals are already complete because ReportStart finishes all counting before any
        ' section is formatted.
        R_Total.Text = Total_Assets_Found
        Report_Total_Value.Text = FormatCurrency(Total_Value, , , True, True)
        Report_Items_Added.Text = Total_Value_Count
        Report_Compliance_Added.Text = Compliance_Value_Count_Total
    End Sub
End Class
