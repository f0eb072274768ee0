' Declares private Label and CrossSectionLine fields on a partial report class that derives from
' the ActiveReports SectionReport. Every part of the same class shares these fields as state. The
' options at the top apply only to this file: Option Strict Off allows implicit narrowing
' conversions and late binding here, while Option Explicit On still requires every variable to be
' declared. Because each field is declared WithEvents, any method of the class can handle a
' control's events through a Handles clause. Each field holds Nothing until a control instance is
' assigned to it.
Option Strict Off
Option Explicit On

Partial Public Class Roll_Attendance_Record_2_Report
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "ActiveReport Designer generated code"
    ''' <summary>
    ''' Reading a property of a Label field such as Text or Location before an instance is assigned
    ''' throws a NullReferenceException. With date15, the numbered date series runs from date15 to
    ''' date41, which is 27 fields in all.
    ''' </summary>
    Private WithEvents date15 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label18 breaks the dateN and outputN naming. Handles clauses bind to the field name, so wire
    ''' any handler to this exact name.
    ''' </summary>
    Private WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' In ActiveReports, a CrossSectionLine starts in one section and ends in another, so each
    ''' divider field can draw a rule through every section between its ends. The suffixes run from
    ''' divider9 to divider37, which is 29 fields.
    ''' </summary>
    Private WithEvents divider9 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider10 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    ''' <summary>
    ''' divider12 is declared before divider11. Field declaration order has no effect on the report,
    ''' so this order can stay as it is.
    ''' </summary>
    Private WithEvents divider12 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider11 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider13 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider14 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider16 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider15 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    ''' <summary>
    ''' date16 to date23 continue the numbered Label series. Renaming one of them means updating
    ''' every reference to it in the class, including any Handles clause.
    ''' </summary>
    Private WithEvents date16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date23 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Eight more CrossSectionLine fields, divider17 to divider24, with the same out-of-order
    ''' suffixes as the block above.
    ''' </summary>
    Private WithEvents divider17 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider18 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider20 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider19 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider21 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider22 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider24 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider23 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    ''' <summary>
    ''' Eighteen Label fields, output24 to output41, declared in groups of three. Each group is
    ''' listed in descending order; for example, output26, output25 and output24 come first.
    ''' </summary>
    Private WithEvents output26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output28 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents output39 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' date24 to date28 continue the date series.
    ''' </summary>
    Private WithEvents date24 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date25 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date26 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date28 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label8 interrupts the date series between date28 and date29. It has the same Label type but
    ''' does not follow the numbering.
    ''' </summary>
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' date29 to date36 continue the series after Label8.
    ''' </summary>
    Private WithEvents date29 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date30 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date31 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date32 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date34 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date36 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Thirteen CrossSectionLine fields, divider25 to divider37, which close the divider series.
    ''' </summary>
    Private WithEvents divider25 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider26 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider27 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider29 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider28 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider30 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider31 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider33 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider32 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider34 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider35 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider37 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents divider36 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    ''' <summary>
    ''' date37 to date41 end the date series.
    ''' </summary>
    Private WithEvents date37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents date40 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' All of these fields are Private, so only code inside this class, in any of its partial
    ''' parts, can read or assign them.
    ''' </summary>
    Private WithEvents date41 As GrapeCity.ActiveReports.SectionReportModel.Label
#End Region

End Class
