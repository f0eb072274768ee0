Imports GrapeCity.ActiveReports

''' <summary>
''' The portrait sub-reports of the classroom detail reports: one record, the photo of the person the parent
''' report is printing (Master_Table row Class_Room_Report_Position), as the portrait reports name photo files:
''' Person_Id.jpg for people in the database (Mode 1), SnS_Student_Id.jpg for off-line students and
''' SnP_Adult_Id.jpg for off-line pickup people. With no photo the picture stays empty.
''' </summary>
Public MustInherit Class One_Portrait_Sub_Report
    Inherits SectionReport

    Protected WithEvents Detail1 As New SectionReportModel.Detail With {.Name = "Detail1", .Height = 1.6!, .CanShrink = True}
    Protected Portrait As New SectionReportModel.Picture With {.Name = "Portrait", .Left = 0.0!, .Top = 0.0!, .Width = 1.2!, .Height = 1.5!,
                                                                 .SizeMode = SectionReportModel.SizeModes.Zoom}
    Private fetched As Boolean

    Public Sub New()
        MyBase.New()
        Detail1.Controls.Add(Portrait)
        Sections.Add(Detail1)
        PrintWidth = 1.3!
    End Sub

    ''' <summary>The photo file of the row, or "" when it has none.</summary>
    Protected MustOverride Function Portrait_File(row As DataRow) As String

    Protected Shared Function Existing(file As String) As String
        Return If(IO.File.Exists(file), file, "")
    End Function

    Private Sub One_Portrait_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = fetched
        fetched = True
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        Portrait.Image = Nothing
        If Class_Room_Report_Position < 0 OrElse Class_Room_Report_Position > Master_Table.Rows.Count - 1 Then Exit Sub
        Dim file As String = Portrait_File(Master_Table.Rows(Class_Room_Report_Position))
        If Len(file) > 0 Then Portrait.Image = Gdip_GetImageFromFile(file)
    End Sub
End Class

Public Class Teachers_1_Portrait
    Inherits One_Portrait_Sub_Report

    Protected Overrides Function Portrait_File(row As DataRow) As String
        Return Existing(Portrait_Path & Val(row("Person_Id") & "") & ".jpg")
    End Function
End Class

Public Class Students_1_Portrait
    Inherits One_Portrait_Sub_Report

    Protected Overrides Function Portrait_File(row As DataRow) As String
        If row.Table.Columns.Contains("Mode") AndAlso Val(row("Mode") & "") <> 1 Then Return Existing(Portrait_Path & "SnS_" & Val(row("Student_Id") & "") & ".jpg")
        Return Existing(Portrait_Path & Val(row("Person_Id") & "") & ".jpg")
    End Function
End Class

Public Class Pickup_1_Portrait
    Inherits One_Portrait_Sub_Report

    Protected Overrides Function Portrait_File(row As DataRow) As String
        If Val(row("Mode") & "") = 1 Then Return Existing(Portrait_Path & Val(row("Person_Id") & "") & ".jpg")
        Return Existing(Portrait_Path & "SnP_" & Val(row("adult_Id") & "") & ".jpg")
    End Function
End Class
