' Stand-in for the sections of GrapeCity.ActiveReports.SectionReportModel (ReportHeader/Footer, PageHeader/Footer,
' GroupHeader/Footer, Detail) and their control collections: plain objects that the stand-in engine
' (SectionReport.vb) formats and prints, raising Format, BeforePrint and AfterPrint as it does.
Imports System.ComponentModel

Namespace GrapeCity.ActiveReports.SectionReportModel

    Public Enum NewPage
        None
        Before
        After
        BeforeAfter
    End Enum

    Public Enum ColumnDirection
        DownAcross
        AcrossDown
    End Enum

    Public Enum GroupKeepTogether
        None
        FirstDetail
        All
    End Enum

    Public Enum RepeatStyle
        None
        OnPage
        OnColumn
        All
        OnPageIncludeNoDetail
    End Enum

    ''' <summary>A band of the report, printed by the engine with its controls, in inches.</summary>
    Public MustInherit Class Section
        Inherits Component

        Public Property Name As String = ""
        Public Property Height As Single
        Public Property CanGrow As Boolean = True
        Public Property CanShrink As Boolean
        Public Property Visible As Boolean = True
        Public Property BackColor As Color = Color.Transparent
        Public Property KeepTogether As Boolean
        Public Property NewPage As NewPage
        Public Property Tag As Object
        Public ReadOnly Property Controls As ControlCollection

        Public Event Format As EventHandler
        Public Event BeforePrint As EventHandler
        Public Event AfterPrint As EventHandler

        Protected Sub New()
            Controls = New ControlCollection(Me)
        End Sub

        Friend Sub OnFormat()
            RaiseEvent Format(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnBeforePrint()
            RaiseEvent BeforePrint(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnAfterPrint()
            RaiseEvent AfterPrint(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class Detail
        Inherits Section
        Public Property ColumnCount As Integer = 1
        Public Property ColumnDirection As ColumnDirection
        Public Property ColumnSpacing As Single
        Public Property RepeatToFill As Boolean
    End Class

    Public Class GroupHeader
        Inherits Section
        Public Property ColumnGroupKeepTogether As Boolean
        Public Property GroupKeepTogether As GroupKeepTogether
        Public Property RepeatStyle As RepeatStyle
    End Class

    Public Class GroupFooter
        Inherits Section
    End Class

    Public Class PageHeader
        Inherits Section
    End Class

    Public Class PageFooter
        Inherits Section
    End Class

    Public Class ReportHeader
        Inherits Section
    End Class

    Public Class ReportFooter
        Inherits Section
    End Class

    ''' <summary>The controls of one section, in print order; reachable by index or name.</summary>
    Public Class ControlCollection
        Inherits Collections.ObjectModel.Collection(Of ARControl)

        Private ReadOnly _owner As Section

        Friend Sub New(owner As Section)
            _owner = owner
        End Sub

        Public Sub AddRange(controls As ARControl())
            For Each c In controls
                Add(c)
            Next
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As ARControl
            Get
                For Each c In Me
                    If String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As ARControl)
            item.Parent = _owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

End Namespace

Namespace GrapeCity.ActiveReports

    ''' <summary>The sections of a report, in the order they were added; reachable by index or name.</summary>
    Public Class SectionCollection
        Inherits Collections.ObjectModel.Collection(Of SectionReportModel.Section)

        Default Public Overloads ReadOnly Property Item(name As String) As SectionReportModel.Section
            Get
                For Each s In Me
                    If String.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase) Then Return s
                Next
                Return Nothing
            End Get
        End Property
    End Class

End Namespace
