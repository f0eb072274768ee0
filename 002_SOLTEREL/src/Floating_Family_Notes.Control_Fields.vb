' Holds the controls of a GrapeCity ActiveReports section report as fields: a group header
' section, a group footer section, and the text boxes, lines and shapes placed on the report.
' Because the class is Partial, these fields belong to the same class as every other Partial
' Floating_Family_Notes declaration, and code there reads and sets them directly. Each field is
' Private WithEvents, so a method of the class can bind to a control's events with a Handles
' clause, and that binding follows whatever object the field currently refers to. As
' reference-type fields they start as Nothing, so each must be assigned before any code reads its
' properties.
Partial Public Class Floating_Family_Notes
    Inherits GrapeCity.ActiveReports.SectionReport


#Region "Designer variables"

    ''' <summary>
    ''' In a SectionReport a group header repeats each time its group breaks and the matching footer
    ''' closes that group, so controls placed in these two sections print once per group rather than
    ''' once per record.
    ''' </summary>
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' The 25 TextBox fields from here through Objects55 are not in numeric order. Declaration
    ''' order has no effect on layout, which comes from each control's location and from the section
    ''' that holds it.
    ''' </summary>
    Private WithEvents Objects31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects47 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects48 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects49 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects50 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects51 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects37 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects38 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects39 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects40 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects41 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects42 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects43 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects44 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects45 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects46 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects52 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects53 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects54 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects55 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Each of these 16 Line controls draws a straight segment between its start and end points and
    ''' shows no data.
    ''' </summary>
    Private WithEvents Objects66 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects67 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects68 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects69 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects70 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects71 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects72 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects74 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects75 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects76 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects77 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects78 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects79 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects80 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects73 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects81 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Each of these five Shape controls draws an outlined figure, such as a rectangle or an
    ''' ellipse, and holds no text.
    ''' </summary>
    Private WithEvents Objects61 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Objects63 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Objects62 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Objects64 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Objects65 As GrapeCity.ActiveReports.SectionReportModel.Shape
    ''' <summary>
    ''' Assigning a new TextBox to one of these WithEvents fields detaches Handles-bound handlers
    ''' from the old control and attaches them to the new one. A replacement also has to be in a
    ''' section's Controls collection to print.
    ''' </summary>
    Private WithEvents Objects4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Header1 to Header3 are plain TextBox controls like the others. The declaration does not fix
    ''' their section: a control prints in whichever section's Controls collection holds it.
    ''' </summary>
    Private WithEvents Header1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region

End Class
