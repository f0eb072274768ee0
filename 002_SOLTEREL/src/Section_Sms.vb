' Declares the designer-maintained half of a GrapeCity ActiveReports section report that has a
' detail section, a group header and a group footer. The class also holds a set of TextBox, Line
' and Shape controls, each kept in a WithEvents field so that event handlers declared with Handles
' clauses in any partial part of the class bind to them automatically. The constructor calls the
' base constructor first and then InitializeComponent. Five private layout fields are set by their
' initializers before InitializeComponent runs.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Section_Sms
    Inherits GrapeCity.ActiveReports.SectionReport


    ''' <summary>
    ''' Class-level Dim is Private. No initializer is given, so this Single starts at 0.
    ''' </summary>
    Dim Sub_Report_Compensation As Single
    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0. VB runs field initializers right after
    ''' MyBase.New returns, so this value is already in place when InitializeComponent runs in the
    ''' constructor.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Starts at 8, set by its initializer at the same point as pos, before the rest of the
    ''' constructor body runs.
    ''' </summary>
    Dim Active_Sub As Integer = 8
    ''' <summary>
    ''' Has no initializer, so it starts at 0 for every new instance.
    ''' </summary>
    Dim Dont_Activate_build As Integer
    ''' <summary>
    ''' A Single with no initializer, so it starts at 0 until something in this class assigns it.
    ''' </summary>
    Dim Group_Height_memory As Single

    ''' <summary>
    ''' Creates the report. Base setup comes first, then field initializers, then
    ''' InitializeComponent, so the sections and controls exist only once the constructor returns.
    ''' </summary>
    Public Sub New()
        ' VB requires the base constructor call to be the first statement. The field initializers
        ' for pos and Active_Sub run immediately after it.
        MyBase.New()
        ' Required for ActiveReport Designer support
        InitializeComponent()
    End Sub

    'ActiveReport overrides the Dispose method to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Passes the disposing flag unchanged to SectionReport's Dispose, so all release work here
        ' is done by the base class.
        MyBase.Dispose(disposing)
    End Sub

    'Required by ActiveReport Designer
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' A WithEvents field detaches handlers from its old object and attaches them to the new one
    ''' each time it is assigned. Replacing a section object therefore keeps its Handles-bound
    ''' events working, while events on the old object stop reaching this class.
    ''' </summary>
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' Like every WithEvents field here, this is Nothing until assigned. Code that reads it before
    ''' the constructor has finished would throw a NullReferenceException.
    ''' </summary>
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' The TextBox fields are declared in no numeric order. Their names say nothing about where the
    ''' designer places them, so a control must be found by its field name, not by its position in
    ''' this list.
    ''' </summary>
    Private WithEvents Objects2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    ''' These Line controls are declared as Private fields, so only code inside this class, in any
    ''' of its partial parts, can reach them. Other classes cannot move or hide them directly.
    ''' </summary>
    Private WithEvents Objects66 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects67 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects68 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects69 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects70 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects71 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects72 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' The list jumps from 72 to 74, and 73 appears further down. Declaration order here does not
    ''' affect how the controls are laid out.
    ''' </summary>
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
    ''' Shape controls, held in WithEvents fields like the text boxes and lines. They only raise
    ''' events to this class once they have been assigned.
    ''' </summary>
    Private WithEvents Objects61 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Objects63 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Objects62 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Objects64 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Objects65 As GrapeCity.ActiveReports.SectionReportModel.Shape
    ''' <summary>
    ''' Pairs in this run are declared with the higher number first. The order has no effect,
    ''' because each field is independent until something assigns it.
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
    ''' Five TextBox fields carry the Header prefix. The prefix is only part of the field name, so
    ''' it does not decide which section a control belongs to.
    ''' </summary>
    Private WithEvents Header1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Line fields continue the Header numbering after the five text boxes. Numbers 16 to 25 follow
    ''' the shapes below, again out of order.
    ''' </summary>
    Private WithEvents Header11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header15 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Shape fields numbered 6 to 10, declared in the order 6, 8, 7, 9, 10. Each is Nothing until
    ''' assigned.
    ''' </summary>
    Private WithEvents Header6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    ''' <summary>
    ''' A second run of Header lines. As with the first run, the declaration order does not change
    ''' how they render.
    ''' </summary>
    Private WithEvents Header16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header23 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Text boxes numbered 26 to 30 are declared in descending order. They take part in event
    ''' binding the same way as the other TextBox fields above.
    ''' </summary>
    Private WithEvents Objects30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The last run of text boxes, numbered 60 down to 56. Like every control field in this class,
    ''' renaming one would break any Handles clause or assignment that uses its name.
    ''' </summary>
    Private WithEvents Objects60 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects59 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects58 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects57 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects56 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
