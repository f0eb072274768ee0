''' <summary>
''' Prints an asset list from Qry_Asset_load, one detail row per asset that passes the filters.
''' ReportStart sets up the layout, turns the PassB to PassE texts into on/off filters, and loads
''' the rows, narrowed by the PassA condition when one is given. FetchData moves the shared pos
''' cursor past every row that fails a filter. Detail1_Format then reads the row at pos and fills in
''' the description and either the serial number or the asset tag, chosen by pass2.
''' </summary>
Public Class Assets_Check_1_Report
    ''' <summary>
    ''' Index of the current SV row, where -1 means before the first row or past the last.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Asset_filter As Integer
    Dim Used_By_filter As Integer
    Dim Serial_filter As Integer
    Dim Tag_filter As Integer
    Dim Asset_notes As String
    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        Setup_Report(Me, 0, 0, Title, Logo, Header_line,
                   thin_line, thick_line, Footer_vision, Detail1,
                   ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        Report_Setup.Setup_Report_Data_Tables()

        If pass2 = 0 Then
            l_Serial.Text = "Serial #"
        Else
            l_Serial.Text = "Asset Tag"
        End If

        Asset_filter = 0
        Used_By_filter = 0
        Serial_filter = 0
        Tag_filter = 0
        ' A filter is on only when its pass text is non-empty. When the text is empty the flag
        ' stays 0 and that field is not checked.
        If Len(PassB) > 0 Then Asset_filter = True
        If Len(PassC) > 0 Then Used_By_filter = True
        If Len(PassD) > 0 Then Serial_filter = True
        If Len(PassE) > 0 Then Tag_filter = True


        OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
        OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
        OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")
        If Len(PassA) = 0 Then
            OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
        Else
            ' PassA goes into the SQL as it is, so it must be a complete condition on the query's
            ' columns.
            OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
        End If

    End Sub
    Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

BackIn:
        ' Every skip jumps back here, so one FetchData call keeps going until a row passes or the
        ' data runs out.
        pos += 1
        ' Resetting pos to -1 at the end lets a later run start again from row 0.
        If pos > [Startup_Shutdown].MaxRowSV Then
            eArgs.EOF = True
            pos = -1
            Exit Sub
        Else
            eArgs.EOF = False
        End If


        If Asset_filter = True Then
            ' InStr returns 0 when PassB is not found in the uppercased Asset text, and then the
            ' row is skipped.
            If InStr(UCase(ViewSV("Asset", pos)), PassB) = 0 Then GoTo BackIn
        End If

        If Used_By_filter = True Then
            If InStr(UCase(ViewSV("Used_by", pos)), PassC) = 0 Then GoTo BackIn
        End If

        If Serial_filter = True Then
            If InStr(UCase(ViewSV("Serial", pos)), PassD) = 0 Then GoTo BackIn
        End If

        If Tag_filter = True Then
            If InStr(UCase(ViewSV("Asset_Tag", pos)), PassE) = 0 Then GoTo BackIn
        End If

        ' With pre-tagging active, the row must also match a ticked grid row. Column 0 holds the
        ' tick and column 1 the asset_id, so asset_id 42 passes only if some ticked row carries
        ' 42.
        If Startup_Shutdown.Asset_Pre_Tag_Active = True Then

            Dim p As Integer = 0
            Dim b As Integer = ViewSV("asset_id", pos)
            For j = 0 To [Startup_Shutdown].Datagridview_Global.Rows.Count - 1
                If [Startup_Shutdown].Datagridview_Global.Item(0, j).Value = True Then
                    If [Startup_Shutdown].Datagridview_Global.Item(1, j).Value = b Then
                        p = True
                        Exit For
                    End If
                End If
            Next

            If p = False Then GoTo BackIn
        End If

    End Sub
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' There is nothing to show after FetchData has reached the end and reset pos.
        If pos = -1 Then Exit Sub
        Asset_Found.Text = ""
        f_Serial.Text = ""
        Dim Asset_Description As String = Asset_Total_Sort(ViewSV("Quanity", pos), ViewSV("asset", pos))
        Dim Asset_Tag As String = ViewSV("Asset_tag", pos)
        Dim Asset_Serial As String = ViewSV("serial", pos)
        If [Startup_Shutdown].pass2 = 0 Then
            f_Serial.Text = Asset_Serial
        Else
            f_Serial.Text = Asset_Tag
        End If
        Asset_Found.Text = Asset_Description

    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub
    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)
    End Sub
End Class
