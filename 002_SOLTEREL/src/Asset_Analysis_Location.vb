''' <summary>
''' Builds a per-location asset summary report from a location list and an asset query, then streams
''' it as an unbound report. ReportStart does all of the work up front. For each location it counts
''' the assets that pass up to four optional text filters, totals their positive values, counts
''' compliance entries, and appends the results to parallel arrays while also building report-wide
''' totals. FetchData then walks those arrays with the pos cursor, Detail1_Format renders the row at
''' pos, and the header shows the totals, so ReportStart must complete before any fetch.
''' </summary>
Public Class Asset_Analysis_Location
    ''' <summary>
    ''' Cursor into the group arrays; -1 means before the first row.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' The five Group_ arrays are parallel: index i of each describes the same location, in the
    ''' order of the location list.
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

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Emptying each array to an upper bound of -1 makes the first ReDim Preserve below create
        ' index 0, and it keeps a rerun from appending to the old rows.
        ReDim Group_Name(-1)
        ReDim Group_Count(-1)
        ReDim Group_Value(-1)
        ReDim Group_Value_Count(-1)
        ReDim Group_Compliance_Count(-1)
        Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        ' A flag becomes -1 only when its filter text is non-empty. When a flag is left at 0, the
        ' matching test below short-circuits to true, so that filter is ignored.
        Dim ba_Qes As Integer = 0
        Dim bb_QES As Integer = 0
        Dim bc_qes As Integer = 0
        Dim be_qes As Integer = 0
        If Len(PassB) > 0 Then
            ba_Qes = -1
        End If
        If Len(PassC) > 0 Then
            bb_QES = -1
        End If
        If Len(PassD) > 0 Then
            bc_qes = -1
        End If
        If Len(PassE) > 0 Then
            be_qes = -1
        End If
        ' An empty PassA loads every asset; otherwise PassA is added as the WHERE clause.
        If Len(PassA) = 0 Then
            OpenSV("Qry_Asset_load")
        Else
            OpenSV("SELECT * FROM [Qry_Asset_load] Where " + PassA + ";")
        End If
        ' Totals are reset here so repeated report runs don't accumulate.
        Total_Value = 0
        Total_Value_Count = 0
        Total_Assets_Found = 0
        Compliance_Value_Count_Total = 0
        Dim group_name_item As String
        Dim Group_Name_ID As Integer
        Dim Local_Group_Value As Decimal
        Dim Group_Value_item_count As Integer
        Dim Compliance_Value_Count As Integer
        Dim Local_Group_Count As Integer
        OpenSV2("SELECT * FROM [Qry_Asset_Location_List];")
        ' One output row is added per location, even if no assets match, in which case its counts
        ' and value are zero.
        For k = 0 To MaxRowSV2
            Group_Name_ID = ViewSV2("location_id", k)
            group_name_item = ViewSV2("location", k)
            Local_Group_Count = 0
            Local_Group_Value = 0
            Group_Value_item_count = 0
            Compliance_Value_Count = 0
            ' Only assets whose location_id equals this location's id are examined.
            For Each Asset_Row As DataRow In Dtset_S_V.Tables(0).Select("location_id=" + CStr(Group_Name_ID))
                ' Each filter passes when it is inactive or when its value appears in the
                ' upper-cased column. All four must pass for an asset to count.
                If (ba_Qes <> -1) OrElse (InStr(UCase(Mrow(Asset_Row, "Asset")), PassB) <> 0) Then
                    If (bb_QES <> -1 OrElse InStr(UCase(Mrow(Asset_Row, "Used_by")), PassC) <> 0) Then
                        If (bc_qes <> -1) OrElse (InStr(UCase(Mrow(Asset_Row, "Serial")), PassD) <> 0) Then
                            If (be_qes <> -1) OrElse (InStr(UCase(Mrow(Asset_Row, "Asset_Tag")), PassE) <> 0) Then
                                ' Any non-empty compliance text counts once, whatever its content.
                                If Len(Mrow(Asset_Row, "compliance")) > 0 Then
                                    Compliance_Value_Count = Compliance_Value_Count + 1
                                    Compliance_Value_Count_Total = Compliance_Value_Count_Total + 1
                                End If
                                Local_Group_Count = Local_Group_Count + 1
                                Total_Assets_Found = Total_Assets_Found + 1
                                Dim Asset_Value_temp As Decimal = Mrow(Asset_Row, "Asset_Value")
                                ' Only positive values add to the value totals. For example,
                                ' assets valued 100, 0 and 50 give a count of 3, a value of 150
                                ' and an items-with-value count of 2.
                                If Asset_Value_temp > 0 Then
                                    Local_Group_Value = Local_Group_Value + Asset_Value_temp
                                    Group_Value_item_count = Group_Value_item_count + 1
                                    Total_Value = Total_Value + Asset_Value_temp
                                    Total_Value_Count = Total_Value_Count + 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
            ' Each array grows by one so that the new last slot receives this location's figures.
            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
            ReDim Preserve Group_Value(UBound(Group_Value) + 1)
            ReDim Preserve Group_Value_Count(UBound(Group_Value_Count) + 1)
            ReDim Preserve Group_Compliance_Count(UBound(Group_Compliance_Count) + 1)
            Group_Name(Group_Name.GetUpperBound(0)) = group_name_item
            Group_Count(Group_Count.GetUpperBound(0)) = Local_Group_Count
            Group_Value(Group_Value.GetUpperBound(0)) = Local_Group_Value
            Group_Value_Count(Group_Value_Count.GetUpperBound(0)) = Group_Value_item_count
            Group_Compliance_Count(Group_Compliance_Count.GetUpperBound(0)) = Compliance_Value_Count
        Next k
    End Sub

    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each fetch advances one row, and the row is drawn by Detail1_Format.
        pos = pos + 1
        If pos > UBound(Group_Name) Then
            eArgs.EOF = True
            ' Resetting to -1 at the end lets a later pass over the data start again from the
            ' first location.
            pos = -1
            Exit Sub
        End If
        eArgs.EOF = False
    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Call Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' At pos -1 the detail fields are blanked instead of indexing the arrays.
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            Group_Value_total.Text = FormatCurrency(Group_Value(pos), , , TriState.True, TriState.True)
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
        ' The header shows totals across all locations that ReportStart computed before any rows
        ' were fetched.
        R_Total.Text = Total_Assets_Found
        Report_Total_Value.Text = FormatCurrency(Total_Value, , , TriState.True, TriState.True)
        Report_Items_Added.Text = Total_Value_Count
        Report_Compliance_Added.Text = Compliance_Value_Count_Total
    End Sub
End Class
