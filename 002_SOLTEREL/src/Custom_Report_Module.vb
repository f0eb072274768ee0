' Defines two ActiveReports subreports that each step through the shared Report_person_id array
' with a private cursor, returning one row per FetchData call. The notebook subreport skips ids
' that have no matching .fll file under Nbpath, loads the file as RTF and prints its plain text
' beside the person's given name. The details subreport skips people whose adult or child details
' are switched off in Objects(7), or whose generated details are empty, and emits one blank row if
' nobody qualified. Each ReportStart sizes its layout from pixel dimensions converted to inches
' before rows are fetched.
Imports System.IO

Imports GrapeCity.ActiveReports.Document.Section

Imports MailBee
Imports MailBee.Mime
Imports MailBee.SmtpMail
Imports MailBee.AntiSpamLib

Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Export

Imports Custom_Report

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Custom_Family_NoteBook_sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Personal_Notes As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents Personal_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Plain_Text As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Index into Report_person_id of the row last fetched; -1 means before the first, and it is
    ''' reset to -1 at end of data so the same instance can run again.
    ''' </summary>
    Private pos As Integer = -1

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Custom_Family_NoteBook_sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Personal_Notes = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.Personal_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Plain_Text = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Personal_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Plain_Text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Personal_Notes, Me.Personal_name, Me.Plain_Text})
        Me.Detail1.Name = "Detail1"
        '
        'Personal_Notes
        '
        Me.Personal_Notes.AutoReplaceFields = True
        Me.Personal_Notes.CanShrink = True
        Me.Personal_Notes.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Personal_Notes.Height = 0.1770833!
        Me.Personal_Notes.Left = 1.614173!
        Me.Personal_Notes.Name = "Personal_Notes"
        Me.Personal_Notes.RTF = resources.GetString("Personal_Notes.RTF")
        Me.Personal_Notes.Top = 0.3937008!
        Me.Personal_Notes.Visible = False
        Me.Personal_Notes.Width = 6.128347!
        '
        'Personal_name
        '
        Me.Personal_name.CanShrink = True
        Me.Personal_name.Height = 0.1771654!
        Me.Personal_name.Left = 0.06850392!
        Me.Personal_name.Name = "Personal_name"
        Me.Personal_name.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Personal_name.Text = "Personal_name"
        Me.Personal_name.Top = 0!
        Me.Personal_name.Width = 1.474016!
        '
        'Plain_Text
        '
        Me.Plain_Text.CanShrink = True
        Me.Plain_Text.Height = 0.1771654!
        Me.Plain_Text.Left = 1.614173!
        Me.Plain_Text.Name = "Plain_Text"
        Me.Plain_Text.Text = Nothing
        Me.Plain_Text.Top = 0!
        Me.Plain_Text.Width = 6.128347!
        '
        'Custom_Family_NoteBook_sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" & _
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Personal_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Plain_Text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Family_NoteBook_sub_sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        Dim xx As String
        ' Advances until an id has a notes file; the fields are cleared on each pass so a skipped
        ' id leaves nothing behind. With three ids UBound is 2, so calls fetch pos 0 to 2, and the
        ' fourth call sees pos 3, reports EOF and rewinds.
        Do
            Personal_Notes.Text = ""
            Personal_name.Text = ""
            Plain_Text.Text = ""
            pos += 1
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True
                pos = -1
                Exit Sub
            Else
                xx = Nbpath & Report_person_id(pos) & ".fll"
            End If

        Loop Until File.Exists(xx)

        Dim strpath As String = xx
        ' The RTF is loaded into the hidden Personal_Notes box only to obtain its text; the
        ' visible Plain_Text box shows that text without formatting.
        Using stream As FileStream = New FileStream(strpath, FileMode.Open)
            ' Load the RTF file data.
            Personal_Notes.Load(stream, RichTextType.Rtf)
        End Using

        Plain_Text.Text = Personal_Notes.Text

        Personal_name.Text = Report_Given_Name(pos) + " Notes:"
    End Sub

    Private Sub Custom_Family_NoteBook_sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Detail1.Height = CommonFunction.PixelToInches(Objects(7).Height)
        PrintWidth = CommonFunction.PixelToInches(Sub_Section_Objects(3).width)
        ' Both text columns stretch from their left edge to the print width, e.g. a PrintWidth of
        ' 7.5 gives 7.5 - 1.614173 = 5.885827 inches.
        Personal_Notes.Width = PrintWidth - Personal_Notes.Left
        Plain_Text.Width = PrintWidth - Personal_Notes.Left
    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Custom_Personal_Details1
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents P_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Details As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Cursor into Report_person_id, used the same way as in the notebook subreport.
    ''' </summary>
    Private pos As Integer = -1
    ''' <summary>
    ''' Zero until a real row or the blank row has been sent; any nonzero value makes the end of
    ''' data final. True stored in this Integer becomes -1.
    ''' </summary>
    Private done As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Custom_Personal_Details1))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.P_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Details = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Details, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.P_Name, Me.Details})
        Me.Detail1.Height = 1.125!
        Me.Detail1.Name = "Detail1"
        '
        'P_Name
        '
        Me.P_Name.CanShrink = True
        Me.P_Name.Height = 0.1771654!
        Me.P_Name.Left = 0!
        Me.P_Name.Name = "P_Name"
        Me.P_Name.Style = "font-size: 9.75pt; font-weight: bold; text-align: left"
        Me.P_Name.Text = "Name"
        Me.P_Name.Top = 0!
        Me.P_Name.Width = 3.083465!
        '
        'Details
        '
        Me.Details.CanShrink = True
        Me.Details.Height = 0.2397638!
        Me.Details.Left = 0.2692914!
        Me.Details.Name = "Details"
        Me.Details.Text = "Details"
        Me.Details.Top = 0.188189!
        Me.Details.Width = 3.198032!
        '
        'Custom_Personal_Details1
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.585039!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" & _
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.P_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Details, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
    End Sub

    Private Sub Directory_personal_details_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        Do
            Details.Text = ""
            P_Name.Text = ""
            pos += 1
            If pos > UBound(Report_person_id) Then
                eArgs.EOF = True

                ' When no person produced a row, one extra row with a blank name is returned so
                ' the subreport still prints something; the next call takes the Else branch, ends
                ' the data and resets both fields.
                If done = 0 Then
                    Try    'check if font can be used on printer otherwise set it to Arial
                        Reports_Common.Setup_Report_font(P_Name, "Arial", 2, 0, 0, 0, 0, "Black")
                    Catch ex As Exception
                    End Try
                    P_Name.Text = " "
                    done = True
                    eArgs.EOF = False
                    Exit Sub
                Else
                    pos = -1
                    done = 0
                    Exit Sub
                End If
            End If

            ' Positions below 3 follow the adult setting and the rest follow the child setting.
            ' Continue Do jumps to the Until test, which sees the cleared Details and moves on to
            ' the next person.
            If Report_Given_Position(pos) < 3 Then
                If Objects(7).Adult_Personal_Details = 0 Then
                    Continue Do
                End If
            Else
                If Objects(7).Child_Personal_Details = 0 Then
                    Continue Do
                End If
            End If

            ' Fills Details for this person; an empty result makes the loop try the next id.
            Report_Personal_Details.Custom_Personal_Details_in_one_object(Report_person_id(pos), Report_Given_Position(pos), Details)
        Loop Until Len(Details.Text) <> 0 'if empty continue checking other user id's

        P_Name.Text = Report_Given_Name(pos)

        ' Marks that a real row was sent, so reaching the end of data needs no blank row.
        done = -1

    End Sub

    Private Sub Directory_personal_details6_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Detail1.Height = CommonFunction.PixelToInches(Objects(7).Height)
        Detail1.CanGrow = Objects(7).Can_Grow
        Detail1.CanShrink = Objects(7).Can_Shrink

        ' The name passes -1 where Details passes Objects(7).Font_Bold, so only the detail text
        ' follows the configured bold setting.
        Reports_Common.Setup_Report_font(P_Name, Objects(7).Font, Objects(7).Font_Size, -1, Objects(7).Font_Italic, Objects(7).Font_Underline, Objects(7).Font_Alignment, Objects(7).ForColor)
        Reports_Common.Setup_Report_font(Details, Objects(7).Font, Objects(7).Font_Size, Objects(7).Font_Bold, Objects(7).Font_Italic, Objects(7).Font_Underline, Objects(7).Font_Alignment, Objects(7).ForColor)

        Dim FillColor As String = Objects(7).FillColor
        ' Any fill other than transparent, in any letter case, is looked up as a named color.
        If UCase(FillColor) <> "TRANSPARENT" Then
            Dim c As New System.Drawing.Color
            c = Drawing.Color.FromName(FillColor)
            Detail1.BackColor = c
        End If

        If Detail1.Height < 0.2 Then Detail1.Height = 0.2 'keep some room

        PrintWidth = CommonFunction.PixelToInches(Objects(7).width)
        P_Name.Width = PrintWidth
        Details.Width = PrintWidth - Details.Left

        'if force name in field there then ok
        If Objects(7).Display_Name_in_Family_mode_only = True Then
            ' In family mode 0 the name is hidden and Details moves to the top-left corner at full
            ' width; the width set after this branch still equals PrintWidth there, because Left
            ' is now 0.
            If Format_Family_Mode = 0 Then
                P_Name.Visible = False
                Details.Top = 0
                Details.Left = 0.0
                Details.Width = PrintWidth
            Else
                Details.Width = PrintWidth - Details.Left
            End If
            Details.Width = PrintWidth - Details.Left
        End If

    End Sub

End Class
