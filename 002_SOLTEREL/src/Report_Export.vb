' Lets the user save the report shown in the owning viewer form to a file in one of nine formats,
' chosen by option controls, using the GrapeCity ActiveReports section exporters. The Export
' button maps the checked option to a numeric export type and sets up a save dialog for it. It
' then moves any existing file at the chosen path to a temporary backup and runs the matching
' exporter. Its Finally block either deletes or restores that backup. The global pass2 decides
' whether Owner is cast to Report_Viewer or View_Saved_Reports, so Owner must be one of those when
' Export is pressed. Out-of-memory failures get their own advice message, and all other errors go
' to err.
Imports System.IO
Public Class Report_Export

    ''' <summary>
    ''' Disposing on close releases the form and its controls as soon as it shuts. Each instance is
    ''' shown once, and a new Report_Export must be created to show it again.
    ''' </summary>
    Private Sub Report_Export_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' The two Common_Scaling calls bracket InitializeComponent. The first runs before the designer
    ''' creates any controls and the second after they all exist, so moving either call across
    ''' InitializeComponent changes the state of the form it sees.
    ''' </summary>
    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Nothing is prepared on load; all choices are read from the controls when Export is pressed.
    ''' </summary>
    Private Sub Report_Export_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Btn_close_Click(sender As Object, e As EventArgs) Handles Btn_close.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The three locals declared before Try are read by Finally, which uses them to decide whether
    ''' to restore or discard the backup.
    ''' </summary>
    Private Sub Btn_Export_Click(sender As Object, e As EventArgs) Handles Btn_Export.Click
        Dim backup_name As String = "", target_name As String = "", export_done As Boolean = False
        Try


            Dim export_type As Integer, file_name As String

            Dim SaveFileDialog1 As New SaveFileDialog

            ' The configured default folder is used only when Export_Path_Option is -1 and the
            ' path is non-empty; otherwise the dialog picks its own starting folder.
            If Export_Path_Option = -1 And Len(Export_Default_Path) > 0 Then
                SaveFileDialog1.InitialDirectory = Export_Default_Path
            End If

            ' Each If below is checked separately, so a later checked option overrides an earlier
            ' one. If none is checked, export_type stays 0, the dialog keeps its default filter
            ' and no Case in the Select below runs.
            If R_pdf.Checked = True Then
                export_type = 1
                SaveFileDialog1.Filter = "Report Document Files (*.pdf)|*.pdf"
                SaveFileDialog1.Title = "Export Document PDF"
                SaveFileDialog1.DefaultExt = "pdf"
            End If
            If r_html.Checked = True Then
                export_type = 2
                SaveFileDialog1.Filter = "Report Document Files (*.html)|*.html"
                SaveFileDialog1.Title = "Export Document HTML (Legacy)"
                SaveFileDialog1.DefaultExt = "html"
            End If
            If r_html_D.Checked = True Then
                export_type = 3
                SaveFileDialog1.Filter = "Report Document Files (*.html)|*.html"
                SaveFileDialog1.Title = "Export Document DHTML (Dynamic)"
                SaveFileDialog1.DefaultExt = "html"
            End If
            If R_excel1.Checked = True Then
                export_type = 4
                SaveFileDialog1.Filter = "Report Document Files (*.Xls)|*.Xls"
                SaveFileDialog1.Title = "Export Document Excel 95"
                SaveFileDialog1.DefaultExt = "Xls"

            End If
            If r_excel2.Checked = True Then
                export_type = 5
                SaveFileDialog1.Filter = "Report Document Files (*.Xls)|*.Xls"
                SaveFileDialog1.Title = "Export Document Excel 97"
                SaveFileDialog1.DefaultExt = "Xls"
            End If
            If r_excel3.Checked = True Then
                export_type = 6
                SaveFileDialog1.Filter = "Report Document Files (*.Xlsx)|*.Xlsx"
                SaveFileDialog1.Title = "Export Document Excel 2007"
                SaveFileDialog1.DefaultExt = "Xlsx"
            End If
            If R_rtf.Checked = True Then
                export_type = 7
                SaveFileDialog1.Filter = "Report Document Files (*.rtf)|*.rtf"
                SaveFileDialog1.Title = "Export Document RTF"
                SaveFileDialog1.DefaultExt = "rtf"
            End If
            If R_Text.Checked = True Then
                export_type = 8
                SaveFileDialog1.Filter = "Report Document Files (*.txt)|*.txt"
                SaveFileDialog1.Title = "Export Document TXT"
                SaveFileDialog1.DefaultExt = "txt"
            End If
            If R_Tiff.Checked = True Then
                export_type = 9
                SaveFileDialog1.Filter = "Report Document Files (*.tiff)|*.tiff"
                SaveFileDialog1.Title = "Export Document TIFF"
                SaveFileDialog1.DefaultExt = "tiff"
            End If

            SaveFileDialog1.FileName = ""
            ' Cancel leaves before anything on disk is touched; Finally then finds backup_name
            ' empty and does nothing.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            ' Guards against the dialog returning without a name. The style 64 + 0 is an
            ' Information icon with only an OK button.
            If SaveFileDialog1.FileName = "" Then
                MsgBox("Unable to continue as no filename was selected", 64 + 0, Pc)
                Exit Sub
            End If
            file_name = SaveFileDialog1.FileName

            ' The old file is moved aside before any export is attempted. If the export then throws,
            ' the old file is put back.
            If System.IO.File.Exists(file_name) = True Then
                ' target_name is set only when a file already exists, so it and backup_name are
                ' either both filled or both empty. For example, choosing an existing
                ' C:\Reports\list.xlsx moves that file to a random name in the temp folder. After
                ' a successful export the temp copy is deleted; after a failure the partial
                ' list.xlsx is deleted and the temp copy is moved back.
                target_name = file_name
                ' GetRandomFileName only builds a name and creates no file, so the move has a free
                ' destination, and the random name makes a clash in the temp folder unlikely.
                backup_name = System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetRandomFileName())
                System.IO.File.Move(file_name, backup_name)
            End If

            ' Finally always releases the busy cursor, including on the Exit Sub paths in the HTML
            ' catch blocks and in the memory-error branch.
            CursorBusy()
            Select Case export_type

                ' When pass2 is 0 the owner is cast to Report_Viewer, and any other value casts it
                ' to View_Saved_Reports; every Case repeats this choice. DirectCast throws if
                ' Owner is not that type, and the outer Catch handles that like any other export
                ' failure.
                Case 1

                    Dim export1 As New GrapeCity.ActiveReports.Export.Pdf.Section.PdfExport
                    If pass2 = 0 Then
                        export1.Export(DirectCast(Owner, Report_Viewer).Viewer1.Document, file_name)
                    Else
                        export1.Export(DirectCast(Owner, View_Saved_Reports).Viewer1.Document, file_name)

                    End If
                Case 2

                    ' The HTML cases have their own Try so an exporter failure shows the .Net
                    ' edition message instead of going to the general handler. Exit Sub here still
                    ' runs the outer Finally, with export_done still False.
                    Try
                        Dim export3 As New GrapeCity.ActiveReports.Export.Html.Section.HtmlExport
                        export3.OutputType = GrapeCity.ActiveReports.Export.Html.Section.HtmlOutputType.LegacyHtml

                        If pass2 = 0 Then
                            export3.Export(DirectCast(Owner, Report_Viewer).Viewer1.Document, file_name)
                        Else
                            export3.Export(DirectCast(Owner, View_Saved_Reports).Viewer1.Document, file_name)

                        End If

                    Catch ex As Exception
                        ' file_name is reused here to hold the folder shown to the user. The
                        ' old file moved aside above is put back on leaving.
                        file_name = root_path & "Microosft_Dot_Net_Deployment"
                        MsgBox("Pastoral Care was unable To create a HTML export file, the most obvious reason for this Is " &
                               "because the full edition of .Net Is Not installed on this computer but rather what's called " & "a 'Client' edition of .Net" & Carriage_R_D &
                               "The full installation edition of .Net will be found at.." & Carriage_R_D & file_name,
                               64 + 0, Pc)
                        Exit Sub
                    End Try

                ' Identical to case 2 except that the output type is DynamicHtml.
                Case 3

                    Try

                        Dim export5 As New GrapeCity.ActiveReports.Export.Html.Section.HtmlExport
                        export5.OutputType = GrapeCity.ActiveReports.Export.Html.Section.HtmlOutputType.DynamicHtml

                        If pass2 = 0 Then
                            export5.Export(DirectCast(Owner, Report_Viewer).Viewer1.Document, file_name)
                        Else
                            export5.Export(DirectCast(Owner, View_Saved_Reports).Viewer1.Document, file_name)

                        End If

                    Catch ex As Exception
                        ' As in case 2, file_name now holds the folder path shown in the message
                        ' rather than the export target.
                        file_name = root_path & "Microosft_Dot_Net_Deployment"
                        MsgBox("Pastoral Care was unable to create a HTML export file, the most obvious reason for this is because " &
                               "the full edition of .Net is not installed on this computer but rather what's called " & "a 'Client' edition of .Net" & Carriage_R_D &
                               "The full installation edition of .Net will be found at.." & Carriage_R_D & file_name,
                               64 + 0, Pc)
                        Exit Sub
                    End Try

                ' Cases 4 to 6 use the same XlsExport and differ only in its FileFormat.
                Case 4

                    Dim export2 As New GrapeCity.ActiveReports.Export.Excel.Section.XlsExport
                    export2.FileFormat = GrapeCity.ActiveReports.Export.Excel.Section.FileFormat.Xls95

                    If pass2 = 0 Then
                        export2.Export(DirectCast(Owner, Report_Viewer).Viewer1.Document, file_name)
                    Else
                        export2.Export(DirectCast(Owner, View_Saved_Reports).Viewer1.Document, file_name)

                    End If

                Case 5

                    Dim export2 As New GrapeCity.ActiveReports.Export.Excel.Section.XlsExport
                    export2.FileFormat = GrapeCity.ActiveReports.Export.Excel.Section.FileFormat.Xls97Plus

                    If pass2 = 0 Then
                        export2.Export(DirectCast(Owner, Report_Viewer).Viewer1.Document, file_name)
                    Else
                        export2.Export(DirectCast(Owner, View_Saved_Reports).Viewer1.Document, file_name)

                    End If

                Case 6

                    Dim export2 As New GrapeCity.ActiveReports.Export.Excel.Section.XlsExport
                    export2.FileFormat = GrapeCity.ActiveReports.Export.Excel.Section.FileFormat.Xlsx

                    If pass2 = 0 Then
                        export2.Export(DirectCast(Owner, Report_Viewer).Viewer1.Document, file_name)
                    Else
                        export2.Export(DirectCast(Owner, View_Saved_Reports).Viewer1.Document, file_name)

                    End If

                Case 7

                    Dim export4 As New GrapeCity.ActiveReports.Export.Word.Section.RtfExport

                    If pass2 = 0 Then
                        export4.Export(DirectCast(Owner, Report_Viewer).Viewer1.Document, file_name)
                    Else
                        export4.Export(DirectCast(Owner, View_Saved_Reports).Viewer1.Document, file_name)

                    End If

                Case 8

                    ' TextExport comes from the Xml.Section namespace but writes to whatever .txt
                    ' name the dialog returned.
                    Dim export6 As New GrapeCity.ActiveReports.Export.Xml.Section.TextExport

                    If pass2 = 0 Then
                        export6.Export(DirectCast(Owner, Report_Viewer).Viewer1.Document, file_name)
                    Else
                        export6.Export(DirectCast(Owner, View_Saved_Reports).Viewer1.Document, file_name)

                    End If

                Case 9

                    Dim export6 As New GrapeCity.ActiveReports.Export.Image.Tiff.Section.TiffExport

                    If pass2 = 0 Then
                        export6.Export(DirectCast(Owner, Report_Viewer).Viewer1.Document, file_name)
                    Else
                        export6.Export(DirectCast(Owner, View_Saved_Reports).Viewer1.Document, file_name)

                    End If
            End Select
            ' This is set only after the chosen exporter returns without throwing; Finally reads
            ' it to choose between discarding and restoring the backup.
            export_done = True

            ' Clears the cursor before the message box appears; Finally calls CursorFree a second
            ' time.
            CursorFree()

            MsgBox("The report has been exported to " & file_name,
                   64 + 0, Pc)

        Catch ex As Exception

            ' The out-of-memory test compares exception messages literally. It matches an exact
            ' upper-cased message, any message containing System.OutOfMemoryException, or one
            ' specific bitmap message. For the middle test, InStr returns a non-zero position,
            ' which converts to True. A message worded any other way falls through to err below.
            If UCase(ex.Message) = "OUT OF MEMORY." Or InStr(ex.Message, "System.OutOfMemoryException") Or ex.Message = "The size of the bitmap is too large that there is not enough memory in system can be allocated to the bitmap." Then
                MsgBox("The report engine was unable to create the export file because the report just created within Pastoral Care is too large. " &
                       "This can occur with reports that have many images included." & Carriage_R_D &
                       "As a solution to this problem one option is to save this report by pressing the 'save' button in the report viewer then load " &
                       "the report back in and try exporting the report again." & Carriage_R_D &
                       "If the above option fails use filters to create two reports by using the alphabetical filters, these are found by pressing the " &
                       "'Filters' toolbar button then the 'More' button before creating the reports" & Carriage_R_D &
                       "If you are creating a PDF export file and you require the report in one PDF file tools are available on the internet for " &
                       "stitching two or more PDF's together, also there are available on the internet free PDF printer drivers so you can create a " &
                       "PDF by pressing the 'Print' button and choose a PDF printer driver.",
                       64 + 0, Pc)

                ' Leaving here skips err, but Finally still restores the backup because
                ' export_done is False.
                Exit Sub
            End If

            Dim rtn As String = ""
            ' Every other exception goes to err with a label naming the export, and rtn is passed
            ' in empty.
            err("Report Viewer Export File", ex, rtn, 0)
        Finally
            CursorFree()
            ' backup_name is non-empty only when a file existed at the chosen path before the
            ' export. On failure any partial output is deleted first, because File.Move does not
            ' overwrite an existing destination.
            If backup_name <> "" Then
                If export_done = False Then
                    If System.IO.File.Exists(target_name) Then System.IO.File.Delete(target_name)
                    System.IO.File.Move(backup_name, target_name)
                Else
                    System.IO.File.Delete(backup_name)
                End If
            End If
        End Try  'Report Export Error

    End Sub 'Export Report

    ''' <summary>
    ''' Empty handler; the selected option is read only when Export is pressed.
    ''' </summary>
    Private Sub r_html_D_CheckedChanged(sender As Object, e As EventArgs) Handles r_html_D.CheckedChanged

    End Sub
End Class
