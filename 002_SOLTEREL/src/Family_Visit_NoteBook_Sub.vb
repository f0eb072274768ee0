' Shows one visitation note per surname id in a single-record subreport. ReportStart resets the
' controls, FetchData hands out exactly one record, and Format fills Plain_Text from the RTF file
' or hides the section. A file whose first byte is not "{" goes through FileEncodeAndDecode into a
' temporary copy, which is loaded and then deleted.
Imports System.IO
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class Family_Visit_NoteBook_Sub
    Dim pos As Integer = -1
    Dim ch As Byte
    Private Sub Detail1_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        ' This branch hides only Label2 and Visitation, leaving Line1 and Plain_Text as they are.
        If security_mode = -1 And security_level(26) = 0 Then
            Label2.Visible = False
            Visitation.Visible = False
        Else
            Dim filename As String = Nbpath & "V" & Report_surname_id & ".fll"
            If File.Exists(filename) Then
                Line1.Visible = True
                Dim access_rights As Integer = 0
                FileOpen(1, filename, OpenMode.Binary, OpenAccess.Read)

                Dim decoded_chr As String
                ' An empty file skips the check and is loaded unchanged.
                If LOF(1) > 0 Then
                    ' read first character to see if it is encode {BM char
                    FileGet(1, ch, 1)
                    'code to check if file is encrypted
                    decoded_chr = Chr(ch)
                    FileClose(1)
                    If decoded_chr <> "{" Then
                        'encoded need decode file
                        FileEncodeAndDecode(filename, Left1(filename, Len(filename) - 1) & "x", 0, 1)
                        ' For example "V12.fll" becomes "V12.flx".
                        filename = Left1(filename, Len(filename) - 1) & "x"
                        ' Marks the copy for deletion once it is loaded.
                        access_rights = -1
                    End If
                Else
                    FileClose(1)
                End If

                Dim hFileStream As New FileStream(filename, FileMode.Open)
                Visitation.Load(hFileStream, RichTextType.Rtf)
                hFileStream.Dispose()
                Plain_Text.Text = Visitation.Text
                If access_rights = -1 Then
                    Try
                        ' A failed delete is ignored, so the copy may remain.
                        File.Delete(filename)
                    Catch ex As Exception
                    End Try
                End If
                If Len(Trim(Plain_Text.Text)) = 0 Then
                    ' Blank notes share the hide path with missing files.
                    GoTo no_expense
                End If
            Else
no_expense:
110:            Line1.Visible = False
                Label2.Visible = False
                Plain_Text.Visible = False
            End If
        End If
120:
    End Sub

    Private Sub Family_Memo_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        ' Starting at -1, the first call yields one record; the second ends the data and resets
        ' pos so the next run works.
        pos += 1
        If pos > 0 Then
            eArgs.EOF = True
            pos = -1
        End If
    End Sub

    Private Sub Family_Memo_Sub_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)
        Label2.Visible = True
        ' Visitation stays hidden, and its text is shown through Plain_Text.
        Visitation.Visible = False
        Visitation.Text = ""
        Plain_Text.Text = ""
        Plain_Text.Visible = True
    End Sub
End Class
