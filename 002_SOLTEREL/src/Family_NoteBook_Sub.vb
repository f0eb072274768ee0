' Builds a family notebook section that prints general notes and visitation notes from stored
' rich-text files, with a nested personal-notes subreport placed beneath them. ReportStart clears
' and re-shows the controls and creates the nested report, and FetchData supplies exactly one
' record. Detail1_Format then loads each file, decoding it into a temporary copy when needed. It
' hides any block that security settings, the notebook options or blank content rule out, and
' restacks the visible blocks. ReportEnd disposes the nested report under the same condition that
' ReportStart created it.
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Controls

Public Class Family_NoteBook_Sub

    ''' <summary>
    ''' Record counter for FetchData; -1 means no record has been fetched yet.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Receives the first byte of a notes file to test its format.
    ''' </summary>
    Dim ch As Byte
    Dim NoteBooksub As Family_NoteBook_sub_sub = Nothing


    Private Sub Detail1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.BeforePrint


    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        ' Flags follow the -1 = true convention, and the hide flags start at 0, meaning shown.
        Dim hide_section As Integer
        Dim hide_section2 As Integer
        Dim load_flag As Integer
        Dim fname As String
        Dim len1 As Integer
        Dim ch1 As String
        Dim hide_section1 As Integer
        Dim not_empty As Integer

        If security_mode = -1 AndAlso security_level(24) = 0 Then

            Label1.Visible = False
            General_Plain.Visible = False
            hide_section = -1

        Else
            ' General notes file name, e.g. Nbpath & "G" & Report_surname_id & ".fll".
            fname = Nbpath & "G" & Report_surname_id & ".fll"

            Dim finfo As New IO.FileInfo(fname)

            not_empty = 0
            ' The general block is shown only when the file exists, is non-empty, the general
            ' notes option is on, and the loaded text is not blank.
            If finfo.Exists = True And notebook_general_notes = -1 Then
                If finfo.Length = 0 Then
                    not_empty = 0
                Else
                    not_empty = -1
                    load_flag = 0
                    FileOpen(1, fname, OpenMode.Binary, OpenAccess.Read, OpenShare.Default)
                    ' Only the first byte is read, to decide whether the file is plain rich text.
                    If LOF(1) > 0 Then
                        FileGet(1, ch, 1)
                        ch1 = Microsoft.VisualBasic.Chr(ch)
                        FileClose(1)
                        If ch1 <> "{" Then              ' Check if file is encrypted or not.
                            ' A file not starting with "{" is decoded into a temporary copy whose
                            ' last character is replaced by "x", so ".fll" becomes ".flx"; loading
                            ' then reads the copy.
                            FileEncodeAndDecode(fname, Left1(fname, Len(fname) - 1) & "x", 0, 1)
                            fname = Left1(fname, Len(fname) - 1) & "x"     ' Name of decoded temp file
                            load_flag = -1
                        End If
                    End If

                    Dim f As System.IO.FileStream
                    f = New System.IO.FileStream(fname, IO.FileMode.Open)
                    ' The rich-text control parses the file, and its plain text is copied to the
                    ' label that actually prints.
                    General.Load(f)
                    f.Dispose()
                    General_Plain.Text = General.Text
                    ' Text that is only spaces counts as empty and hides the block.
                    len1 = Len(Trim(General_Plain.Text))
                    If len1 = 0 Then
                        not_empty = 0
                    End If
                    ' Only the decoded temporary copy is deleted, never the stored file; a failed
                    ' delete is ignored.
                    If load_flag = -1 Then
                        Try
                            System.IO.File.Delete(fname)
                        Catch ex As Exception
                        End Try
                    End If
                End If

            End If

            If not_empty = 0 Then
                Label1.Visible = False
                General_Plain.Visible = False
                hide_section = -1

            End If
        End If
110:
        If security_mode = -1 AndAlso security_level(26) = 0 Then
            Label2.Visible = False
            Visit_Plain.Visible = False
            hide_section1 = -1

        Else
            ' The visitation block repeats the general-notes steps with the "V" file, its own
            ' security entry and the visitation option.
            fname = Nbpath & "V" & Report_surname_id & ".fll"

            Dim finfo As New IO.FileInfo(fname)

            not_empty = 0
            If System.IO.File.Exists(fname) And notebook_visitation_notes = -1 Then
                If finfo.Length = 0 Then
                    not_empty = 0
                Else
                    not_empty = -1
                    load_flag = 0
                    FileOpen(1, fname, OpenMode.Binary, OpenAccess.Read, OpenShare.Default)
                    If LOF(1) > 0 Then
                        FileGet(1, ch, 1)
                        ch1 = Microsoft.VisualBasic.Chr(ch)
                        FileClose(1)
                        If ch1 <> "{" Then         ' Check if file is encrypted or not.
                            FileEncodeAndDecode(fname, Left1(fname, Len(fname) - 1) & "x", 0, 1)
                            fname = Left1(fname, Len(fname) - 1) & "x" ' Name of decoded temp file
                            load_flag = -1
                        End If
                    End If

                    Dim f As System.IO.FileStream

                    f = New System.IO.FileStream(fname, IO.FileMode.Open)
                    Visitation.Load(f)
                    Visit_Plain.Text = Visitation.Text
                    f.Close()
                    f.Dispose()
                    len1 = Len(Trim(Visit_Plain.Text))
                    If len1 = 0 Then
                        not_empty = 0
                    End If
                    If load_flag = -1 Then
                        Try
                            System.IO.File.Delete(fname)
                        Catch ex As Exception
                        End Try
                    End If
                End If

            End If
            If not_empty = 0 Then
                Label2.Visible = False
                Visit_Plain.Visible = False
                hide_section1 = -1

            End If
        End If

120:
        ' Layout example: if general notes are hidden and visitation is shown, the visitation
        ' block moves to Top 0 and SubReport1 sits 1 mm below its bottom. If both are hidden,
        ' SubReport1 moves to the top.
        If hide_section = -1 Then
            If hide_section1 = 0 Then
                Label2.Top = 0
                Visit_Plain.Top = 0
                SubReport1.Top = Visit_Plain.Top + Visit_Plain.Height + MMToInches(1)
            Else
                SubReport1.Top = 0
            End If
        Else
            If hide_section1 = 0 Then
                Visit_Plain.Top = General_Plain.Top + General_Plain.Height + MMToInches(1)
                SubReport1.Top = Visit_Plain.Top + Visit_Plain.Height + MMToInches(1)
            Else
                SubReport1.Top = General_Plain.Top + General_Plain.Height + MMToInches(1)
            End If
        End If

        ' Set to -1 as soon as any listed person has a notes file; that value makes SubReport1
        ' visible.
        hide_section2 = 0
        If notebook_personal_notes = -1 Then
            ' Stops at the first existing file, so only one match is needed.
            For t = 0 To UBound(Report_person_id)
                fname = Nbpath & Report_person_id(t) & ".fll"
                If System.IO.File.Exists(fname) Then
                    hide_section2 = -1
                    Exit For
                End If
            Next
        End If
        If hide_section2 = -1 Then
            SubReport1.Visible = True
        Else
            SubReport1.Visible = False
        End If

        ' This security check runs last, so it overrides the visibility chosen from the files.
        If security_mode = -1 Then
            If security_level(29) = 0 Then
                SubReport1.Visible = False

            End If
        End If
        Exit Sub

    End Sub

    Private Sub Family_Memo_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' One record per run: the first call raises pos from -1 to 0 and returns data, and the
        ' second raises it to 1, ends the data and resets pos to -1 for the next run.
        eArgs.EOF = False
        pos = pos + 1
        If pos > 0 Then
            eArgs.EOF = True
            pos = -1
        End If
    End Sub
    Private Sub Family_NoteBook_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Disposal uses the same condition ReportStart used to create NoteBooksub, so the object
        ' exists in each branch that disposes it.
        If Manual_Report_Active = -1 Then
            If notebook_personal_notes = -1 Then
                NoteBooksub.Dispose()
                NoteBooksub.Document.Dispose()
                NoteBooksub.Dispose()
                NoteBooksub = Nothing
            End If
        Else
            NoteBooksub.Dispose()
            NoteBooksub.Document.Dispose()
            NoteBooksub.Dispose()
            NoteBooksub = Nothing
        End If
    End Sub

    Private Sub Family_Memo_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart


        ' Every control is reset to empty and visible at the start of each run. Detail1_Format
        ' then hides blocks as needed, so hidden state or text from an earlier run does not carry
        ' over.
        Visitation.Text = ""
        Visitation.RTF = ""
        Visitation.Clear()
        Visit_Plain.Text = ""
        Visit_Plain.Visible = True

        General.Text = ""
        General.RTF = ""
        General.Clear()
        General_Plain.Text = ""
        General_Plain.Visible = True

        Setup_Sub_Report(Me)

        Label1.Visible = True
        Label2.Visible = True

        ' The text is cleared again after Setup_Sub_Report has configured the report.
        General.Text = ""
        Visitation.Text = ""

        ' The nested report is created only when it is needed, and it is attached to SubReport1
        ' before any detail formatting takes place.
        If Manual_Report_Active = -1 Then
            If notebook_personal_notes = -1 Then
                NoteBooksub = New Family_NoteBook_sub_sub
                SubReport1.Report = NoteBooksub
            End If
        Else
            NoteBooksub = New Family_NoteBook_sub_sub
            SubReport1.Report = NoteBooksub
        End If

    End Sub
End Class
