' Declares the controls that make up a section-based report: page and report headers and footers,
' text boxes, labels, lines, a picture, a chart and a page break. Each field is declared
' WithEvents, so any method of this partial class can handle its events with a Handles clause, and
' that binding follows whatever instance the field holds. The fields are private references and
' stay Nothing until the class assigns them.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Drawing.Printing

Partial Public Class Roll_LookBack_Analysis
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Title As TextBox
    Private WithEvents Report_Name As TextBox
    Private WithEvents Header_line As Line
    Private WithEvents Logo As Picture
    Private WithEvents PageHeader1 As PageHeader
    Private WithEvents PageFooter1 As PageFooter
    Private WithEvents Page_Number As Label
    Private WithEvents thin_line As Line
    Private WithEvents thick_line As Line
    Private WithEvents Footer_vision As TextBox
    Private WithEvents Alpha_Label As TextBox
    Private WithEvents Label1 As Label
    Private WithEvents Label2 As Label
    Private WithEvents Label3 As Label
    ''' <summary>
    ''' Service, Attend and visitors form seven numbered rows of three text boxes, and the shared
    ''' digit ties each row together, so adding a row means declaring all three names with the next
    ''' number.
    ''' </summary>
    Private WithEvents Service1 As TextBox
    Private WithEvents Attend1 As TextBox
    Private WithEvents visitors1 As TextBox
    Private WithEvents Line1 As Line
    Private WithEvents Service2 As TextBox
    Private WithEvents Attend2 As TextBox
    Private WithEvents visitors2 As TextBox
    Private WithEvents Service3 As TextBox
    Private WithEvents Attend3 As TextBox
    Private WithEvents visitors3 As TextBox
    Private WithEvents Service4 As TextBox
    Private WithEvents Attend4 As TextBox
    Private WithEvents visitors4 As TextBox
    Private WithEvents Service5 As TextBox
    Private WithEvents Attend5 As TextBox
    Private WithEvents visitors5 As TextBox
    Private WithEvents Service6 As TextBox
    Private WithEvents Attend6 As TextBox
    Private WithEvents visitors6 As TextBox
    Private WithEvents Service7 As TextBox
    Private WithEvents Attend7 As TextBox
    Private WithEvents visitors7 As TextBox
    Private WithEvents Line2 As Line
    Private WithEvents Label4 As Label
    Private WithEvents Line3 As Line
    ''' <summary>
    ''' Absent and abs come in four numbered pairs, a set separate from the seven rows above.
    ''' </summary>
    Private WithEvents Absent1 As TextBox
    Private WithEvents abs1 As TextBox
    Private WithEvents Absent2 As TextBox
    Private WithEvents abs2 As TextBox
    Private WithEvents Absent3 As TextBox
    Private WithEvents abs3 As TextBox
    Private WithEvents Absent4 As TextBox
    Private WithEvents abs4 As TextBox
    Private WithEvents Line4 As Line
    Private WithEvents Label6 As Label
    Private WithEvents Label8 As Label
    Private WithEvents differant As TextBox
    Private WithEvents all As TextBox
    ''' <summary>
    ''' This is the report's only chart field.
    ''' </summary>
    Private WithEvents ChartControl1 As ChartControl
    Private WithEvents Info As TextBox
    Private WithEvents Label7 As Label
    Private WithEvents Label9 As Label
    Private WithEvents ReportHeader1 As ReportHeader
    Private WithEvents ReportFooter1 As ReportFooter
    Private WithEvents Label10 As Label
    ''' <summary>
    ''' total1 through total7 match the seven Service, Attend and visitors rows in count.
    ''' </summary>
    Private WithEvents total1 As TextBox
    Private WithEvents total2 As TextBox
    Private WithEvents total3 As TextBox
    Private WithEvents total4 As TextBox
    Private WithEvents total5 As TextBox
    Private WithEvents total6 As TextBox
    Private WithEvents total7 As TextBox
    Private WithEvents Label11 As Label
    Private WithEvents Label5 As Label
    ''' <summary>
    ''' A PageBreak control makes the report continue on a new page from its position within its
    ''' section.
    ''' </summary>
    Private WithEvents PageBreak1 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents Label12 As Label
    Private WithEvents Label13 As Label
    Private WithEvents Label14 As Label
    Private WithEvents Line5 As Line
    Private WithEvents Label15 As Label
End Class
