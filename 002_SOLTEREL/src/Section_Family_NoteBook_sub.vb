' Yields one record per person with a notes file, showing that file's RTF and plain text under the
' person's given name.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Section_Family_NoteBook_sub
    ''' <summary>
    ''' Starts at -1 so that the first fetch advances to index 0 of Report_person_id.
    ''' </summary>
    Private pos As Integer = -1
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Family_NoteBook_sub_sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData


        eArgs.EOF = False
        Dim filename As String
        ' Skips people who have no notes file; if indices 0 and 1 have none but 2 does, one fetch
        ' moves pos from -1 to 2.
        Do
            pos = pos + 1
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                ' Reset so that a later run of this subreport starts again from the first person.
                pos = -1
                Exit Sub
            End If

            filename = Nbpath & Report_person_id(pos) & ".fll"

        Loop Until System.IO.File.Exists(filename)

        Using stream = New IO.FileStream(filename, IO.FileMode.Open)  'create the FileStream object
            Personal_Notes.Load(stream, RichTextType.Rtf)
        End Using
        Plain_Text.Text = Personal_Notes.Text

        Personal_name.Text = Report_Given_Name(pos) & " Notes:"

    End Sub

    Private Sub Custom_Family_NoteBook_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Me.PrintWidth = PixelToInches(Sub_Objects(16, 3).width)


        Personal_Notes.Width = Me.PrintWidth - Personal_Notes.Left
        Plain_Text.Width = Me.PrintWidth - Plain_Text.Left

    End Sub

End Class
