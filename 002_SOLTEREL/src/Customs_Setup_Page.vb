' Sets the report page from the shared Custom settings: printable width, paper size, orientation,
' margins, mirror gutter, detail columns and an optional watermark. All stored measurements are
' centimetres converted to inches.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports Custom_Report
Imports System.Drawing.Printing
Imports fn = SOLTEREL.Functions
Module Customs_Setup_Page

    Sub Custom_Build_Setup_Page(frm As SectionReport, ByRef detail1 As Detail)
        Dim Mirror_gutter As Single

        If Custom.Mirror_Margins = True Then Mirror_gutter = Custom.Mirror_Gutter Else Mirror_gutter = 0
        ' Printable width is the page width minus both margins and the gutter. For example, 21 − 2
        ' − 2 − 1 = 16 cm, which is about 6.30 inches.
        frm.PrintWidth = CentimetersToInches(Custom.Page_Width - Custom.left_margin - Custom.Right_margin - Mirror_gutter)

        ' Codes 0–6 and 10–16 map in pairs onto the same paper, and any other value leaves the
        ' paper kind as it was. The custom size clears the printer name before setting the height
        ' and width.
        Select Case Custom.Page_setting
            Case 0, 10 : frm.PageSettings.PaperKind = PaperKind.A3
            Case 1, 11 : frm.PageSettings.PaperKind = PaperKind.A4
            Case 2, 12 : frm.PageSettings.PaperKind = PaperKind.A5
            Case 3, 13 : frm.PageSettings.PaperKind = PaperKind.Letter
            Case 4, 14 : frm.PageSettings.PaperKind = PaperKind.Legal
            Case 5, 15 : frm.PageSettings.PaperKind = PaperKind.DLEnvelope
            Case 6, 16 : frm.Document.Printer.PrinterName = ""
                frm.PageSettings.PaperKind = PaperKind.Custom
                frm.PageSettings.PaperHeight = CentimetersToInches(Custom.Custom_Height)
                frm.PageSettings.PaperWidth = CentimetersToInches(Custom.Custom_width)
        End Select

        If Custom.Portrait_Paper = True Then
            frm.PageSettings.Orientation = PageOrientation.Portrait
        Else
            frm.PageSettings.Orientation = PageOrientation.Landscape
        End If

        frm.PageSettings.Margins.Bottom = CentimetersToInches(Custom.bottom_margin)
        frm.PageSettings.Margins.Left = CentimetersToInches(Custom.left_margin)
        frm.PageSettings.Margins.Right = CentimetersToInches(Custom.Right_margin)
        frm.PageSettings.Margins.Top = CentimetersToInches(Custom.Top_margin)

        If Custom.Mirror_Margins = False Then
            frm.PageSettings.MirrorMargins = False
        Else
            frm.PageSettings.MirrorMargins = True
            frm.PageSettings.Gutter = CentimetersToInches(Custom.Mirror_Gutter)
        End If

        If Custom.columns > 0 Then
            detail1.ColumnSpacing = CentimetersToInches(Custom.columns_gap)
            ' columns counts extra columns beyond the first, so a stored 2 gives three columns.
            detail1.ColumnCount = Custom.columns + 1
        Else
            detail1.ColumnCount = 1
        End If

        ' Across-then-down order is only set here and never cleared.
        If Custom.Spare_Setup_interger_1 = True Then detail1.ColumnDirection = ColumnDirection.AcrossDown

        ' The watermark is applied only when Custom_Preview_Test is 0 and water_mode is 1.
        If Custom_Preview_Test = 0 AndAlso water_mode = 1 Then setup_watermarke(frm)

    End Sub

End Module
