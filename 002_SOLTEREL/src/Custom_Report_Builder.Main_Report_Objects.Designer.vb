Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Public Class Custom_Report_Builder
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "ActiveReports Designer generated code"

    Private WithEvents Page_Header20 As Line
    Private WithEvents Page_Header21 As Line
    Private WithEvents Page_Header22 As Line
    Private WithEvents Page_Header23 As Line
    Private WithEvents Page_Header24 As Line
    Private WithEvents Page_Header25 As Line
    Private WithEvents Page_Header26 As Line
    Private WithEvents Page_Header27 As Line
    Private WithEvents Page_Header28 As Line
    Private WithEvents Page_Header29 As Line
    Private WithEvents Page_Header16 As Line
    Private WithEvents Page_Header17 As Line
    Private WithEvents Page_Header18 As Line
    Private WithEvents Page_Header19 As Line
    Private WithEvents Page_Header1 As TextBox
    Private WithEvents Page_Header2 As TextBox
    Private WithEvents Page_Header4 As TextBox
    Private WithEvents Page_Header3 As Picture
    Private WithEvents Page_Header15 As Line
    Private WithEvents Page_Header14 As TextBox
    Private WithEvents Footer_Header10 As TextBox
    Private WithEvents Footer_Header11 As TextBox
    Private WithEvents Footer_Header12 As TextBox
    Private WithEvents Footer_Header13 As TextBox
    Private WithEvents Footer_Header14 As TextBox
    Private WithEvents Footer_Header5 As Shape
    Private WithEvents Footer_Header6 As Shape
    Private WithEvents Footer_Header7 As Shape
    Private WithEvents Footer_Header8 As Shape
    Private WithEvents Footer_Header9 As Shape
    Private WithEvents Footer_Header20 As Line
    Private WithEvents Footer_Header21 As Line
    Private WithEvents Footer_Header22 As Line
    Private WithEvents Footer_Header23 As Line
    Private WithEvents Footer_Header24 As Line
    Private WithEvents Footer_Header25 As Line
    Private WithEvents Footer_Header26 As Line
    Private WithEvents Footer_Header27 As Line
    Private WithEvents Footer_Header28 As Line
    Private WithEvents Footer_Header29 As Line
    Private WithEvents Footer_Header15 As Line
    Private WithEvents Footer_Header16 As Line
    Private WithEvents Footer_Header17 As Line
    Private WithEvents Footer_Header18 As Line
    Private WithEvents Footer_Header19 As Line
    Private WithEvents Footer_Header1 As TextBox
    Private WithEvents Footer_Header2 As TextBox
    Private WithEvents Footer_Header4 As TextBox
    Private WithEvents Footer_Header3 As Picture
    Private WithEvents SubFloating As SubReport
    Private WithEvents SubSection_Personal As SubReport
    Private WithEvents SubSection_Status As SubReport
    Private WithEvents SubSection_In_Group As SubReport
    Private WithEvents SubSection_Ministry As SubReport
    Private WithEvents SubSection_Relationship As SubReport
    Private WithEvents SubSection_Medical As SubReport
    Private WithEvents SubSection_In_Date As SubReport
    Private WithEvents SubSection_Flexi As SubReport
    Private WithEvents SubSection_Sms As SubReport
    Private WithEvents SubSection_Email As SubReport
    Private WithEvents SubSection_Family_Contacts As SubReport
    Private WithEvents SubSection_Family_Groups As SubReport
    Private WithEvents SubSection_Family_Events As SubReport
    Private WithEvents SubSection_Family_Dates As SubReport
    Private WithEvents SubSection_Family_Visitation As SubReport
    Private WithEvents SubSection_Family_Memo As SubReport
    Private WithEvents SubSection_Family_Notes As SubReport
#End Region

End Class
