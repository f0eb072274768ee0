Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
''' <summary>
''' The personal notes of each member of the family that Family_NoteBook_Sub prints: the people of
''' Report_person_id that have a notes file. Section_Family_NoteBook_sub and Custom_Family_NoteBook_sub
''' do the same for the custom reports, whose layout also sets their width.
''' </summary>
Partial Public Class Family_NoteBook_sub_sub
    Private pos As Integer = -1
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    ''' <summary>
    ''' Returns the next person whose notes file exists; ids without a file are skipped.
    ''' </summary>
    Private Sub Family_NoteBook_sub_sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData


        eArgs.EOF = False
        Dim filename As String
        Do
            pos = pos + 1
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                ' Reset so the sub-report starts from the first person when run again.
                pos = -1
                Exit Sub
            End If

            ' Nbpath must end with a path separator.
            filename = Nbpath & Report_person_id(pos) & ".fll"

        Loop Until System.IO.File.Exists(filename)

        Using stream = New IO.FileStream(filename, IO.FileMode.Open)  'create the FileStream object
            Personal_Notes.Load(stream, RichTextType.Rtf)
        End Using
        ' Personal_Notes is hidden, so only this plain copy prints.
        Plain_Text.Text = Personal_Notes.Text

        ' Report_Given_Name shares indexes with Report_person_id.
        Personal_name.Text = Report_Given_Name(pos) & " Notes:"

    End Sub

End Class
