' Builds a section report listing only assets that have notes. ReportStart lays out the report,
' turns each non-empty search string into a filter flag, and loads three setup tables plus the
' asset query, optionally narrowed by PassA. FetchData moves a shared row cursor forward, skipping
' rows that fail a filter, have empty notes, or are not ticked in the global grid while
' pre-tagging is active. Detail1_Format then prints the row where the cursor stopped, using the
' notes FetchData cached.
Imports System.Resources
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports Custom_Report

Public Class Assets_Notes_Report

    ''' <summary>
    ''' Shared row cursor for FetchData and Detail1_Format; -1 means before the first row.
    ''' </summary>
    Dim pos As Integer = -1
    'to avoid going past the maxrow

    Dim Asset_filter As Integer
    Dim Used_By_filter As Integer
    Dim Serial_filter As Integer
    Dim Tag_filter As Integer


    Dim Asset_notes As String


    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Setup_Report_Data_Tables()

        ' pass2 picks the third column for the whole report, and Detail1_Format makes the same
        ' choice so the label matches the value.
        If pass2 = 0 Then
            l_Serial.Text = "Serial #:"
        Else
            l_Serial.Text = "Asset Tag:"
        End If

        Asset_filter = 0
        Used_By_filter = 0
        Serial_filter = 0
        Tag_filter = 0


        ' A flag of -1 turns a filter on; an empty search string leaves it off.
        If Len(PassB) > 0 Then
            Asset_filter = -1
        End If

        If Len(PassC) > 0 Then
            Used_By_filter = -1
        End If

        If Len(PassD) > 0 Then
            Serial_filter = -1
        End If

        If Len(PassE) > 0 Then
            Tag_filter = -1
        End If

        'first dataview always prity single
        OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
        'seond dataview always prity single
        OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
        'thrid dataview always prity single
        OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")


        'opens the database for either pass one is a or not
        If Len(PassA) = 0 Then
            OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
        Else
            ' PassA is inserted as the WHERE condition.
            OpenSV("SELECT * FROM [Qry_Asset_load] Where " + PassA + " ORDER BY tbl_asset.asset ASC;")
        End If

    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

        'section for sorting the data area goes below here / start

Check_again:
        ' Each rejected row jumps back here, so one FetchData call ends either on a kept row or at
        ' EOF.
        pos += 1

        ' Past the last row the report ends, and pos returns to -1 so a later run starts from the
        ' top.
        If pos > MaxRowSV Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        End If

        eArgs.EOF = False

        If Asset_filter = -1 Then
            ' The uppercased field must contain the search text; for example "Dell Laptop" becomes
            ' "DELL LAPTOP", which contains "LAP" at position 6 and is kept.
            If InStr(UCase(ViewSV("Asset", pos)), PassB) = 0 Then GoTo Check_again
        End If

        If Used_By_filter = -1 Then
            If InStr(UCase(ViewSV("Used_by", pos)), PassC) = 0 Then GoTo Check_again
        End If

        If Serial_filter = -1 Then
            If InStr(UCase(ViewSV("Serial", pos)), PassD) = 0 Then GoTo Check_again
        End If

        If Tag_filter = -1 Then
            If InStr(UCase(ViewSV("Asset_Tag", pos)), PassE) = 0 Then GoTo Check_again
        End If


        ' Kept in a field because Detail1_Format prints it after FetchData returns.
        Asset_notes = ViewSV("notes", pos)


        If Len(Asset_notes) = 0 Then GoTo Check_again

        'active global pre tag /start
        If Asset_Pre_Tag_Active = -1 Then

            Dim Store As Integer = 0
            Dim Find_Value As Integer = ViewSV("asset_id", pos)

            ' Linear scan: column 0 holds the tick and column 1 the asset id, and only a ticked
            ' row with a matching id keeps the asset.
            For I = 0 To Datagridview_Global.Rows.Count - 1

                If Datagridview_Global(0, I).Value = True Then
                    If Datagridview_Global(1, I).Value = Find_Value Then
                        Store = -1
                        Exit For
                    End If
                End If

            Next

            'only tagged lines drop through, the rest are searched again
            If Store = 0 Then GoTo Check_again

        End If
        'active global pre tag /end

        'section for sorting the data area goes above here / end

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format

        Report_Page_Number(Page_Number, Me)

    End Sub


    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint

        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format


        ' Skips formatting when the cursor has already been reset at the end of the data.
        If pos = -1 Then Exit Sub

        Asset_Found.Text = ""
        f_Notes.Text = ""
        f_Serial.Text = ""

        ' Quantity and asset name are combined into the single text shown in Asset_Found.
        Dim Asset_Total As String = Asset_Common.Asset_Total_Sort(ViewSV("Quanity", pos), ViewSV("asset", pos))

        Dim TagNumber As String = ViewSV("Asset_tag", pos)
        Dim SerialNumber As String = ViewSV("serial", pos)


        If pass2 = 0 Then
            f_Serial.Text = SerialNumber
        Else
            f_Serial.Text = TagNumber
        End If

        Asset_Found.Text = Asset_Total
        f_Notes.Text = Asset_notes


    End Sub


End Class
