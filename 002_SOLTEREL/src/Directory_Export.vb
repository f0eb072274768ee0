''' <summary>
''' Dialog for saving, listing, opening and deleting report files with the .rdf extension in
''' Directory_Setup. Load resets pass1 to 0 and fills Saved_reports with the file names. Open sets
''' pass1 to -1 and puts the chosen name in passa before closing, so any other way of closing leaves
''' pass1 at 0. Save writes the Owner's Viewer1 document, and pass2 decides whether Owner is cast to
''' Report_Viewer or to View_Saved_Reports.
''' </summary>
Public Class Directory_Export
    Private Sub Directory_Export_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
    Private Sub Directory_Export_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Tag)
    End Sub
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Directory_Export_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Reset on every load so that only a later Open leaves pass1 at -1.
            pass1 = 0
            Call LoadHelp(Me)
            ' The list entries are used later as names without the extension, because Open passes
            ' them on as they are and Delete appends ".rdf" itself.
            Call Load_File_Names(Saved_reports, Directory_Setup, "*.rdf")
        Catch ex As Exception
            Dim str2 As String = ""
            err("Report Viewer Directory Export Load", ex, str2, 0)
        End Try
    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Tag)
    End Sub

    Private Sub Directory_Export_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        new_report.Focus()
    End Sub

    Private Sub Saved_reports_DoubleClick(sender As Object, e As EventArgs) Handles Saved_reports.DoubleClick
        ' A double click on empty space leaves SelectedIndex at -1, so nothing is opened.
        If Saved_reports.SelectedIndex > -1 Then
            Btn_Open.PerformClick()
        End If
    End Sub

    Private Sub Saved_reports_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Saved_reports.SelectedIndexChanged
        ' Delete and Open stay enabled only while a row is selected, and both handlers index Items
        ' with SelectedIndex.
        If Saved_reports.SelectedIndex > -1 Then
            Btn_Delete.Enabled = True
            Btn_Open.Enabled = True
        Else
            Btn_Delete.Enabled = False
            Btn_Open.Enabled = False
        End If
    End Sub

    Private Sub Btn_Open_Click(sender As Object, e As EventArgs) Handles Btn_Open.Click
        Try
            If Saved_reports.SelectedIndex > -1 Then
                pass1 = -1
                ' The name is passed on without ".rdf" or the directory.
                passa = Saved_reports.Items(Saved_reports.SelectedIndex).ToString
                Close()
            Else
                MsgBox("Please select a report to load first", MsgBoxStyle.Information, pc)
            End If
        Catch ex As Exception
            Dim str2 As String = ""
            err("Report Viewer Directory Export Open", ex, str2, 0)
        End Try
    End Sub

    Private Sub Btn_Delete_Click(sender As Object, e As EventArgs) Handles Btn_Delete.Click
        Try
            If MsgBox("Please confirm that you wish to delete this report", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, pc) = MsgBoxResult.No Then
                Exit Sub
            End If
            ' The path is built by plain concatenation, so Directory_Setup must already end with a
            ' path separator.
            Dim filename As String = Saved_reports.Items(Saved_reports.SelectedIndex).ToString & ".rdf"
            ' If the file is already gone, the list and buttons are left as they are and no
            ' message is shown.
            If IO.File.Exists(Directory_Setup & filename) = True Then
                IO.File.Delete(Directory_Setup & filename)
                Saved_reports.Items.RemoveAt(Saved_reports.SelectedIndex)
                Btn_Delete.Enabled = False
                Btn_Open.Enabled = False
            End If
        Catch ex As Exception
            Dim str2 As String = ""
            err("Report Viewer Directory Delete", ex, str2, 0)

        End Try
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Close()
    End Sub

    Private Sub Btn_save_Click(sender As Object, e As EventArgs) Handles Btn_save.Click
        Try
            If Len(Trim(new_report.Text)) = 0 Then
                MsgBox("Please enter a name to save this report under", MsgBoxStyle.Information, pc)
                Exit Sub
            End If
            ' The name is trimmed here and again for the list, so " Q1 " is saved as "Q1.rdf" and
            ' listed as "Q1".
            Dim filename As String = Directory_Setup & Trim(new_report.Text) & ".rdf"
            If IO.File.Exists(filename) Then
                If Not MsgBox("A report already exists under this name, do you wish to delete the previous report and then save this new report under that name", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, pc) = MsgBoxResult.Yes Then
                    Exit Sub
                Else
                    ' An existing file is removed only after the user answers Yes to replacing it.
                    IO.File.Delete(filename)
                End If
            End If
            ' If Owner is not the type that pass2 selects, CType throws and the Catch below
            ' reports the error.
            If pass2 = 0 Then
                CType(Owner, Report_Viewer).Viewer1.Document.Save(filename)
            Else
                CType(Owner, View_Saved_Reports).Viewer1.Document.Save(filename)
            End If
            ' When an existing report is replaced, its name is already in the list, so it is not
            ' added a second time.
            If Saved_reports.FindStringExact(Trim(new_report.Text)) = -1 Then
                Saved_reports.Items.Add(Trim(new_report.Text))
            End If
            new_report.Text = ""
            ' The input is disabled after a successful save, so each opening of the dialog saves
            ' at most once.
            Label1.Enabled = False
            new_report.Enabled = False
            Btn_save.Enabled = False
            MsgBox("The Directory report has been saved", MsgBoxStyle.Information, pc)
        Catch ex As Exception
            Dim str2 As String = ""
            err("Report Viewer Save", ex, str2, 0)
        End Try
    End Sub

    Private Sub new_report_KeyDown(sender As Object, e As KeyEventArgs) Handles new_report.KeyDown
        ' Enter submits the form, while KeyPress below filters the typed characters.
        If e.KeyCode = Keys.Enter Then
            Btn_save.PerformClick()
        End If
    End Sub

    Private Sub new_report_KeyPress(sender As Object, e As KeyPressEventArgs) Handles new_report.KeyPress
        On Error Resume Next
        If Asc(e.KeyChar) = 8 Then Exit Sub  'BackSpace Allowed
        If Asc(e.KeyChar) = 32 Then Exit Sub  'Blank Allowed
        ' Only backspace, space, 0-9, A-Z and a-z get through. For example, '5' (53) and 'a' (97)
        ' are accepted, while ':' (58) and '_' (95) are caught by the inner checks. A character
        ' such as '-' (45) falls to the Else branch and is rejected.
        If Asc(e.KeyChar) > 47 And Asc(e.KeyChar) < 123 Then ' only letters and numbers can be entered
            If Asc(e.KeyChar) > 57 And Asc(e.KeyChar) < 65 Then e.Handled = True ' disallow : to @ 
            If Asc(e.KeyChar) > 90 And Asc(e.KeyChar) < 97 Then e.Handled = True ' disallow [ to ` 
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub new_report_TextChanged(sender As Object, e As EventArgs) Handles new_report.TextChanged

    End Sub
End Class
