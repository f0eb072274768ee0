Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' Full asset report (1401): an asset a row, from the assets the pre-flight's filters leave (PassA, and the
''' asset, used by, serial and tag searches in PassB to PassE, as the column reports filter them), with the
''' fields ticked in its Fields to Include list (pass4 to pass16: category, status, location, used by, serial,
''' tag, value, added, acquisition, warranty, next compliance, notes, image). Assets_Image_Report and
''' Asset_Labell read their assets the same way.
''' </summary>
Public Class Assets_full_Report
    Inherits People_List_Report

    Protected Asset_Image As New Picture With {.Name = "Asset_Image", .Left = 5.4!, .Width = 1.8!, .Height = 1.35!, .Visible = False}
    ''' <summary>Only the assets ticked in the label choice grid (Datagridview_Global) print.</summary>
    Protected Ticked_Only As Boolean

    Public Sub New()
        MyBase.New(2, 1, New Integer() {})
        Adds_To_Send_List = False
        Detail1.Controls.Add(Asset_Image)
    End Sub

    Protected Overrides Sub Open_Tables()
        Setup_Report_Data_Tables()
        DB_Family_View_Single2.OpenSV2("SELECT * FROM [Tbl_Asset_Category_Setup];")
        DB_Family_View_Single3.OpenSV3("SELECT * FROM [Tbl_Asset_Status_Setup];")
        DB_Family_View_Single4.OpenSV4("SELECT * FROM [Tbl_Asset_Location_Setup];")
        If Len(PassA) = 0 Then
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] ORDER BY tbl_asset.asset ASC;")
        Else
            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Asset_load] Where " & PassA & " ORDER BY tbl_asset.asset ASC;")
        End If
    End Sub

    Protected Overrides Function Next_Row() As Boolean
        Do
            pos += 1
            If pos > MaxRowSV Then Return False
        Loop Until Passes(pos)
        surname.Text = Asset_Total_Sort(ViewSV("Quanity", pos), ViewSV("asset", pos))
        Adult_name.Text = ""
        children_Name.Text = ""
        Details.Text = String.Join(vbCrLf, Asset_Fields(pos))
        Show_Image(pass16 = -1)
        Return True
    End Function

    ''' <summary>Whether the asset at row passes the searches and, where asked, the ticked list.</summary>
    Protected Function Passes(row As Integer) As Boolean
        If Len(PassB) > 0 AndAlso InStr(UCase(ViewSV("Asset", row)), PassB) = 0 Then Return False
        If Len(PassC) > 0 AndAlso InStr(UCase(ViewSV("Used_by", row)), PassC) = 0 Then Return False
        If Len(PassD) > 0 AndAlso InStr(UCase(ViewSV("Serial", row)), PassD) = 0 Then Return False
        If Len(PassE) > 0 AndAlso InStr(UCase(ViewSV("Asset_Tag", row)), PassE) = 0 Then Return False
        If Ticked_Only OrElse Asset_Pre_Tag_Active = -1 Then
            Dim id As Integer = ViewSV("asset_id", row)
            For i = 0 To Datagridview_Global.Rows.Count - 1
                If Datagridview_Global.Item(0, i).Value = True AndAlso Datagridview_Global.Item(1, i).Value = id Then Return True
            Next
            Return False
        End If
        Return True
    End Function

    ''' <summary>The ticked fields of the asset at row, "Name: value" a line each; with place_only its category, status and location alone.</summary>
    Protected Function Asset_Fields(row As Integer, Optional place_only As Boolean = False) As List(Of String)
        Dim lines As New List(Of String)
        If place_only OrElse pass4 = -1 Then lines.Add("Category: " & Setup_Name(LRow2("Category_id=" & Val(ViewSV("Category_id", row))), "category"))
        If place_only OrElse pass5 = -1 Then lines.Add("Status: " & Setup_Name(LRow3("status_id=" & Val(ViewSV("status_id", row))), "status"))
        If place_only OrElse pass6 = -1 Then lines.Add("Location: " & Setup_Name(LRow4("location_id=" & Val(ViewSV("Location_id", row))), "location"))
        If place_only Then Return lines
        If pass7 = -1 Then lines.Add("Used By: " & ViewSV("Used_by", row))
        If pass8 = -1 Then lines.Add("Serial #: " & ViewSV("Serial", row))
        If pass9 = -1 Then lines.Add("Asset Tag: " & ViewSV("Asset_Tag", row))
        If pass10 = -1 Then lines.Add("Value: " & ViewSV("Asset_Value", row))
        If pass11 = -1 Then lines.Add("Added: " & ViewSV("added", row))
        If pass12 = -1 Then lines.Add("Acquisition: " & ViewSV("Acquisition", row))
        If pass13 = -1 Then lines.Add("Warranty Expiry: " & ViewSV("Warranty", row))
        If pass14 = -1 Then lines.Add("Next Compliance: " & ViewSV("compliance", row))
        If pass15 = -1 Then lines.Add("Notes: " & ViewSV("Notes", row))
        Return lines
    End Function

    Private Function Setup_Name(rows As Object, column As String) As String
        If rows.Length = 0 Then Return ""
        Return DB_Common.Vrow(rows(0)(column))
    End Function

    ''' <summary>Shows the asset's image (Portrait_Path "Asset_" id ".jpg", as the asset screen keeps it) when asked and there is one.</summary>
    Protected Sub Show_Image(wanted As Boolean)
        Dim file As String = Portrait_Path & "Asset_" & ViewSV("asset_id", pos) & ".jpg"
        Asset_Image.Visible = wanted AndAlso System.IO.File.Exists(file)
        Asset_Image.Image = Nothing
        If Asset_Image.Visible Then
            Using stream As New System.IO.FileStream(file, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                Asset_Image.Image = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(stream))
            End Using
        End If
        Detail1.Height = If(Asset_Image.Visible, 1.4!, 0.45!)
    End Sub
End Class
