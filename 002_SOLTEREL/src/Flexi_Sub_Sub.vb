' Subreport that prints one line per flexi entry: a name, a field and a bold X when the entry is
' tagged. ReportStart collects Dummy_Key values into F_key, either from table "O" rows for the
' reported person that are not suppressed, or from Find_Manual_Flexi when a manual report is
' active. FetchData then steps through F_key with pos and fills the controls from the matching row
' of DtsetMV0 table "O".
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Flexi_Sub_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Flexi_Sub_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.flexi_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.R_Flexi_field = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Tag = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.flexi_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Flexi_field, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.flexi_Name, Me.R_Flexi_field, Me.Tag})
        Me.Detail1.Height = 2.0!
        Me.Detail1.Name = "Detail1"
        '
        'flexi_Name
        '
        Me.flexi_Name.Height = 0.1666667!
        Me.flexi_Name.Left = 0.0!
        Me.flexi_Name.Name = "flexi_Name"
        Me.flexi_Name.Text = "flexi_Name"
        Me.flexi_Name.Top = 0.0!
        Me.flexi_Name.Width = 1.520866!
        '
        'R_Flexi_field
        '
        Me.R_Flexi_field.Height = 0.1666667!
        Me.R_Flexi_field.Left = 1.593701!
        Me.R_Flexi_field.Name = "R_Flexi_field"
        Me.R_Flexi_field.Text = "flexi_Field"
        Me.R_Flexi_field.Top = 0.0!
        Me.R_Flexi_field.Width = 1.677166!
        '
        'Tag
        '
        Me.Tag.Height = 0.1665355!
        Me.Tag.HyperLink = Nothing
        Me.Tag.Left = 3.351181!
        Me.Tag.Name = "Tag"
        Me.Tag.Style = "font-size: 12pt; font-weight: bold"
        Me.Tag.Text = "X"
        Me.Tag.Top = 0.0!
        Me.Tag.Width = 0.2082677!
        '
        'Flexi_Sub_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.552083!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.flexi_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Flexi_field, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents flexi_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents R_Flexi_field As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Tag As GrapeCity.ActiveReports.SectionReportModel.Label

    Dim F_key() As Integer
    Private Sub Individual_Date_Sub_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        eArgs.EOF = False
        pos += 1
        ' With keys {7, 9}, UBound is 1, so pos runs 0 and 1 and the third call ends the data,
        ' while an empty F_key ends it at once. Resetting pos to -1 lets a later run start again
        ' from the first key.
        If pos > UBound(F_key) Then
            eArgs.EOF = True
            pos = -1
            Return
        End If
        Dim T_Row = DtsetMV0.Tables("O").Select("dummy_key =" & F_key(pos))
        If T_Row.length > 0 Then
            flexi_Name.Text = Vrow(T_Row(0).Item("Flexi"))
            R_Flexi_field.Text = Vrow(T_Row(0).Item("Flexi_Field"))
            If Vrow(T_Row(0).Item("Flexi_Tagged")) = True Then
                Tag.Visible = True
            Else
                Tag.Visible = False
            End If
        End If
    End Sub
    Dim pos As Integer = -1
    Private Sub flexi_SUB_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        Setup_Sub_Report(Me)

        ' Leaves an empty array with UBound -1, so the grow-by-one ReDim below stores the first
        ' key at index 0.
        ReDim F_key(-1)
        If Manual_Report_Active = 0 Then
            For Each row In Family_Data_Reports.Family_Table_Data("O", "person_id=" & Report_person_id(pass4))
                If Suppress_flexi_check(Mrow(row, "flexi_id")) = 0 Then
                    ReDim Preserve F_key(UBound(F_key) + 1)
                    F_key(UBound(F_key)) = Mrow(row, "Dummy_Key")
                End If
            Next
        Else
            Find_Manual_Flexi(F_key)
        End If
    End Sub



    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
End Class
