' Builds a report of how many people belong to each relationship. At report start it reads the
' relationship list and, for each relationship that is not suppressed, matches that relationship's
' family rows to Master_Table rows by person id. It keeps a count per relationship in the parallel
' arrays Group_ID, Group_Name and Group_Count, which stay index-aligned because each append grows
' all three together. FetchData then steps pos through those arrays to give one detail row per
' relationship, and Detail1_Format prints the row at pos.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing.Printing

Public Class Analysis_Relationship

    ''' <summary>
    ''' Index of the current detail row. It stays at -1 outside a fetch pass, and Detail1_Format
    ''' shows blank text while it is -1.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    Dim Total_Found As Integer

    ''' <summary>
    ''' One flag per Master_Table row, set to 1 once that person is matched to any relationship. It
    ''' counts each person once, even when they appear in several groups.
    ''' </summary>
    Dim Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer

    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim m As Integer
        Dim already_used As Integer
        Dim sure_empty() As String
        Dim place_holder() As String

        ' ReDim to -1 gives empty arrays with UBound -1, so the search loops below skip and the
        ' first append lands at index 0.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        If pass3 = -1 Then
            OpenSV("qry_relationship_list")
        Else     'show all data if set
            OpenSV("SELECT * FROM qry_relationship_list ORDER BY relationship;")                'load all data
        End If
        ' Loads qry_relationship_all under the key XX, which Family_Table_Data reads below.
        ReDim sure_empty(0)
        ReDim place_holder(0)
        sure_empty(0) = "qry_relationship_all"
        place_holder(0) = "XX"
        Report_DB(sure_empty, place_holder)


        Total_Found = Master_Table.Rows.Count
        ReDim Individual_Group_Active(Total_Found)

        For i = 0 To MaxRowSV

            j = ViewSV("relationship_id", i)
            ' Only relationships that pass the suppress check are counted or listed.
            If Suppress_relationship_check(j) = 0 Then
                k = 0

                For Each MyRow In Family_Table_Data("XX", "relationship_id=" & j)
                    m = Mrow(MyRow, "person_id")

                    ' Column 3 of Master_Table is compared to the person id. Only the first
                    ' matching row is used, because each path through this block ends in Exit For.
                    For m2 = 0 To Master_Table.Rows.Count - 1
                        If Master_Table.Rows(m2).Item(3) = m Then
                            Add_To_Email_SMS_Transfer_List(500, m2)
                            already_used = 0

                            ' If the group already exists, its count rises by one. Otherwise a new
                            ' group is appended with a count of 1.
                            For m3 = 0 To UBound(Group_ID)
                                If Group_ID(m3) = j Then
                                    Individual_Group_Active(m2) = 1
                                    Group_Count(m3) = Group_Count(m3) + 1
                                    already_used = -1
                                    Exit For
                                End If
                            Next

                            If already_used Then Exit For

                            ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                            ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                            ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                            Group_ID(Group_ID.GetUpperBound(0)) = j
                            Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("relationship", i)
                            Group_Count(Group_Count.GetUpperBound(0)) = 1
                            Individual_Group_Active(m2) = 1

                            Exit For
                        End If
                    Next
                Next
                ' k is still 0 here, so this block runs for every relationship that passes the
                ' check. A relationship with no matched people is still listed, and its
                ' Group_Count entry keeps the default 0 from ReDim Preserve.
                If k = 0 Then
                    already_used = 0
                    For m3 = 0 To UBound(Group_ID)
                        If Group_ID(m3) = j Then
                            already_used = -1
                            Exit For
                        End If
                    Next

                    If Not (already_used) Then
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = j
                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("relationship", i)
                    End If
                End If
            End If
        Next

        People_with_group = 0
        For i = 0 To Master_Table.Rows.Count - 1
            If Individual_Group_Active(i) = 1 Then People_with_group = People_with_group + 1
        Next
        ' For example, with 10 Master_Table rows and 4 flagged, with is 4 and without is 6.
        People_without_group = Total_Found - People_with_group

    End Sub

    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        pos = pos + 1
        ' Past the last group, the fetch signals EOF and resets pos to -1, so the next run starts
        ' again from index 0.
        If pos > UBound(Group_ID) Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        Else
            eArgs.EOF = False
        End If


    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub


    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        If pos > -1 Then
            Total.Text = Group_Count(pos)
            Group_Active.Text = Group_Name(pos)
            ' The denominator is every Master_Table row, and a person can count in several groups.
            ' Because of this, the group percentages can add up to more than 100.
            Percentage.Text = Percentage_Calc(Group_Count(pos), Total_Found)
        Else
            Total.Text = ""
            Group_Active.Text = ""
            Percentage.Text = ""
        End If
    End Sub

    Private Sub ReportHeader1_Format(sender As Object, e As EventArgs) Handles ReportHeader1.Format
        R_Total.Text = Total_Found
        ' The with and without counts use the same Total_Found base, so for one report they add up
        ' to R_Total.
        r_With.Text = People_with_group & " (" & Percentage_Calc(People_with_group, Total_Found) & "%)"
        R_Without.Text = People_without_group & " (" & Percentage_Calc(People_without_group, Total_Found) & "%)"

    End Sub
End Class
