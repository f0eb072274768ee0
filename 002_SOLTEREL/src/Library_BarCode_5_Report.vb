''' <summary>
''' Library bar code report 5, using name tag labels (barcode, title, ID) (1017): Library_BarCode_6_Report's
''' labels (barcode and ID, laid out by the saved label format that Name_Tag_Id picks) with the asset's title
''' after its ID.
''' </summary>
Public Class Library_BarCode_5_Report
    Inherits Library_BarCode_6_Report

    ''' <summary>Runs after Library_BarCode_6_Report's FetchData, which puts the asset's id in Id.</summary>
    Private Sub Library_BarCode_5_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        Dim id_box = CType(Sections("Detail1").Controls("Id"), GrapeCity.ActiveReports.SectionReportModel.TextBox)
        If eArgs.EOF OrElse Val(id_box.Text) = 0 Then Exit Sub
        For Each row As DataRow In Dtset_S_V.Tables("QRY_1").Select("asset_id=" & Val(id_box.Text))
            id_box.Text = id_box.Text & "  " & row("title")
            Exit For
        Next
    End Sub
End Class
