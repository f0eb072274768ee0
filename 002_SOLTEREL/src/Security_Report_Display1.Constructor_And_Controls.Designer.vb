Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Security_Report_Display1
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents CrossSectionLine46 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine47 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine48 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Barcode8 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode9 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode10 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode11 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode12 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode13 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode14 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode15 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode16 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode17 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode18 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode19 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode20 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents User_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Password As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l32 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
