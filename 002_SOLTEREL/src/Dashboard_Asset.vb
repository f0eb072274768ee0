''' <summary>
''' When the form is shown, it fills the Record grid with the assets of one category whose
''' compliance date falls on or before a cutoff a set number of days from now. Load sets the grid
''' font and puts PassA in the heading label. Shown opens the status and location tables, runs the
''' asset query, and then, for each result row, looks up the status and location names by id before
''' adding a grid row. Closing the form also disposes it, and any load error is passed to
''' Error_Control.Err.
''' </summary>
Public Class Dashboard_Asset
    Private Sub btn_button_Click(sender As Object, e As EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub

    Private Sub Dashboard_Asset_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Dashboard_Asset_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Change_To_Arial_10_Font(Record)
        asset_label.Text = "Asset Compliance Alert for the Category " & PassA
    End Sub
    Private Sub Dashboard_Asset_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Dim addeds, Catz, location, Asset_Tag, pass3z As String
        Dim category_id, asset_id, x As Integer
        Dim location_id, status_id As Integer
        Dim Asset, Used_By, status, serial As String
        Dim asset_value, Total_Value As Single
        Dim a1, A2, A3, A4, A5, compliance As String
        Dim strr As String
        Dim sum As Single
        Dim str As String
        Dim Column1 As String
        Dim rows As Object

        Try

            ' The status and location tables are opened before the loop, which looks up rows by id
            ' in them for each asset.
            DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
            DB_Family_View_Single4.OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")

            ' The cutoff is now plus pass3 days, so pass3 = 30 gives a date thirty days ahead.
            ' DB_Date_Format then shapes it for the #...# date literal in the query.
            pass3z = DateAdd("d", pass3, Now())
            pass3z = DB_Date_Format(pass3z)

            ' Assets of category pass2 whose compliance date is on or before the cutoff are
            ' returned, sorted by asset name.
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] Where [category_id] = " & Startup_Shutdown.pass2 & " AND [compliance] <=#" & pass3z & "# ORDER BY tbl_asset.asset ASC;")

            ' The loop bound includes MaxRowSV itself.
            For x = 0 To MaxRowSV
                Catz = ""
                status = ""

                'check whether status_id is 0 or null
                status_id = DB_Family_View_Single.ViewSV("status_id", x)

                ' A status_id of zero, including a null read as zero, skips the lookup and leaves
                ' the status blank.
                If status_id > 0 Then                 ' check status table for status
                    rows = DataRow_Retrieve_Data.LRow3("status_id=" & status_id)

                    If rows.length > 0 Then
                        status = DB_Common.Vrow(rows(0)("status"))    ' set status to status table status column
                    End If
                End If

                'Location Section 

                location = ""
                location_id = DB_Family_View_Single.ViewSV("location_id", x)    'check whether location_id is 0 or null

                ' The same rule as for status applies here: a zero id leaves the location blank.
                If location_id > 0 Then                                        ' check locations table for location
                    rows = DataRow_Retrieve_Data.LRow4("location_id=" & location_id)

                    If rows.length > 0 Then
                        location = DB_Common.Vrow(rows(0)("location"))  ' set location to location table location column
                    End If

                End If

                Asset_id = DB_Family_View_Single.ViewSV("asset_id", x)
                Asset = DB_Family_View_Single.ViewSV("asset", x)
                Used_By = DB_Family_View_Single.ViewSV("Used_By", x)
                Asset_tag = DB_Family_View_Single.ViewSV("Asset_tag", x)
                serial = DB_Family_View_Single.ViewSV("serial", x)
                asset_value = DB_Family_View_Single.ViewSV("asset_value", x)
                ' The grid shows the value as currency text, while Total_Value adds up the raw
                ' number.
                str = FormatCurrency(asset_value)
                Total_Value = Total_Value + asset_value             'sum the total value
                A1 = Date_Short_Time(DB_Family_View_Single.ViewSV("added", x))
                compliance = Date_Short_Time(DB_Family_View_Single.ViewSV("compliance", x))
                A2 = Date_Short_Time(DB_Family_View_Single.ViewSV("Acquisition", x))
                A3 = Date_Short_Time(DB_Family_View_Single.ViewSV("warranty", x))
                A4 = DB_Family_View_Single.ViewSV("notes", x)

                ' Values must follow the grid's column order, and Catz is empty for every row.
                Record.Rows.Add(False, Asset_id, Asset, Catz, status, location, Used_By, Asset_tag, serial, str, A1, A2, A3, compliance, A4)

100:
            Next
        Catch ex As Exception
            ' An exception ends the loop early, and the rows already added stay in the grid.
            Call Error_Control.Err("Load Asset Dashboard Display", ex, "", 0)
        End Try
    End Sub

End Class
