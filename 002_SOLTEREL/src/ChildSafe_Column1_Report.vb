''' <summary>
''' ChildSafe column report (901): a person a row with the columns picked in the column report's list
''' (ChildSafe_Column_Module: CarePlus_Column_Open_Tables loads the tables, place_flat_variables gives the
''' row's values). The launcher picks ChildSafe_ColumnN_Report for N columns; each is this with its count.
''' </summary>
Public Class ChildSafe_Column1_Report
    Inherits People_List_Report

    Protected Column_Amount As Integer
    Protected Column_Boxes As New List(Of GrapeCity.ActiveReports.SectionReportModel.TextBox)

    Public Sub New()
        Me.New(1)
    End Sub

    Protected Sub New(columns As Integer)
        MyBase.New(2, 1, New Integer() {})
        Column_Amount = columns
        Landscape = If(columns > 4, 1, 0)
        Adult_name.Width = 1.6!
        For i = 0 To columns - 1
            Dim box As New GrapeCity.ActiveReports.SectionReportModel.TextBox With {.Name = "Column" & (i + 1), .Top = 0.2!, .Left = 0.4! + i * 1!, .Width = 1!, .Height = 0.2!}
            Column_Boxes.Add(box)
            Detail1.Controls.Add(box)
        Next
    End Sub

    Protected Overrides Sub Open_Tables()
        CarePlus_Column_Open_Tables()
    End Sub

    Protected Overrides Sub Fill_Row()
        Dim column_data() As String = Nothing
        place_flat_variables(Column_Amount, column_data)
        For i = 0 To Column_Amount - 1
            Column_Boxes(i).Text = column_data(i)
        Next
    End Sub
End Class
