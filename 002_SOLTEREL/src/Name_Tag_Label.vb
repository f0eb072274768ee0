''' <summary>
''' Name tags, three across: a person a row, with Retrieve_Report_Names2 putting a bracketed note on a second line while Name_Tag_Active is set, as Class_Room_Name_Tag_Label does for the class room (report 48).
''' </summary>
Public Class Name_Tag_Label
    Inherits People_List_Report

    Public Sub New()
        MyBase.New(2, 3, New Integer() {})
    End Sub

    Private Sub Name_Tag_Label_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Name_Tag_Active = -1
    End Sub

    Private Sub Name_Tag_Label_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        Name_Tag_Active = 0
    End Sub
End Class
