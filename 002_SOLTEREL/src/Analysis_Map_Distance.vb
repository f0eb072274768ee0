' Adds private integer counters and two Single values to a partial ActiveReports section report;
' each field starts at zero.
Imports GrapeCity.ActiveReports
Imports System.Drawing.Printing
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Analysis_Map_Distance
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Total_Found, People_without_group, People_with_group As Integer
    Private not_attached As Integer
    Private attached As Integer

    ''' <summary>
    ''' Single, unlike the Integer fields above, can hold fractional values.
    ''' </summary>
    Private map_memory, distance As Single

End Class
