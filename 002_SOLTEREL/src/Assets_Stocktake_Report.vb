''' <summary>
''' Builds a stocktake report that lists assets from one query and ticks each asset as located when
''' the stock records for the chosen stocktake hold a row with its asset_id. ReportStart sets up the
''' layout, opens both data sets and zeroes the counters. FetchData moves the shared row position
''' pos forward, Detail1_Format fills each line from that row and counts it, and the group footer
''' prints the counts. pass3 chooses whether the identifier column shows the serial number or the
''' asset tag.
''' </summary>
Public Class Assets_Stocktake_Report
  ''' <summary>
  ''' Starts at -1 so that the first FetchData moves to row 0. A value of -1 also tells
  ''' Detail1_Format that no row is current.
  ''' </summary>
  Private pos As Integer = -1
  Dim Asset_filter As Integer
  Dim Used_By_filter As Integer
  Dim Serial_filter As Integer
  Dim Tag_filter As Integer
  Dim Asset_notes As String
  Dim Total_Located_E As Integer
  Dim Asset_id As Integer
  Dim Total_Not_Located_E As Integer
  Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

    Report_Name.Text = "Stocktake Report for " + PassC

    Call Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

    Call Report_Setup.Setup_Report_Data_Tables()

    Dim stocktake_key As Integer
    If pass3 = -1 Then
      l_Serial.Text = "Serial #"
    Else
      l_Serial.Text = "Asset Tag"
    End If
    stocktake_key = Startup_Shutdown.pass2

    If Len(Startup_Shutdown.PassA) = 0 Then
      Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
    Else
      ' PassA is added as it stands as the WHERE clause, and an empty PassA lists every asset.
      Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] Where " + PassA + " ORDER BY tbl_asset.asset ASC;")
    End If
    ' Loads the stock records for stocktake key pass2, and each asset is checked against them.
    Call DB_Family_View_Single2.OpenSV2("SELECT * FROM [tbl_Asset_Stock] where [stock_date_id]=" & stocktake_key & ";")
    Total_Located_E = 0
    Total_Not_Located_E = 0
  End Sub

  Private Sub PC_Report_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

    ' The loop skips rows while pass4 is 0 and the asset has a stock row, so with pass4 = 0 only
    ' assets that were not located print.
    Do
      pos = pos + 1
      If pos > MaxRowSV Then
        eArgs.EOF = True
        ' Resets the position so that running the report again starts from the first row.
        pos = -1
        Exit Sub
      End If
      eArgs.EOF = False
      ' Kept in a field because Detail1_Format reuses it for the located check.
      Asset_id = DB_Family_View_Single.ViewSV("asset_id", pos)

      ' If Item Stocked is not checked then do not list the item on the report.
    Loop While pass4 = 0 AndAlso DataRow_Retrieve_Data.LRow2("asset_id=" & Asset_id).length > 0
  End Sub

  Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
    Report_Setup.Report_Page_Number(Page_Number, Me)
  End Sub
  Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
    Call Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

  End Sub

  Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    If pos = -1 Then GoTo fin
    Dim Total_str As String
    Dim num1 As Integer
    Dim asset As String
    Dim asset_tag As String
    Dim serial As String

    Asset_Found.Text = ""
    f_Serial.Text = ""
    located_Check.Checked = False

    num1 = DB_Family_View_Single.ViewSV("Quanity", pos)
    asset = DB_Family_View_Single.ViewSV("asset", pos)

    Total_str = Asset_Common.Asset_Total_Sort(num1, asset)

    asset_tag = DB_Family_View_Single.ViewSV("Asset_tag", pos)
    serial = DB_Family_View_Single.ViewSV("serial", pos)

    If pass3 = -1 Then
      f_Serial.Text = serial
    Else
      f_Serial.Text = asset_tag
    End If

    Asset_Found.Text = Total_str

    ' this is for the Assets Checked
    If DataRow_Retrieve_Data.LRow2("asset_id=" & Asset_id).length > 0 Then
      located_Check.Checked = True
      Total_Located_E = Total_Located_E + 1
    Else
      Total_Not_Located_E = Total_Not_Located_E + 1
    End If

fin:
  End Sub

  Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
    ' The counts add up only the printed rows, so with pass4 = 0 Total_Located stays 0.
    Total_Located.Text = Total_Located_E
    Total_Not_Located.Text = Total_Not_Located_E

  End Sub

  Private Sub PageHeader1_Format(sender As Object, e As EventArgs) Handles PageHeader1.Format

  End Sub
End Class
