<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Prayer_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Day_Number = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Families = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Prayer_Item = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Day_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Families, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Prayer_Item, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Day_Number, Me.Families, Me.Prayer_Item})
        Me.Detail1.Height = 0.4!
        Me.Detail1.Name = "Detail1"
        '
        'Day_Number
        '
        Me.Day_Number.CanShrink = True
        Me.Day_Number.Height = 0.19685!
        Me.Day_Number.Left = 0!
        Me.Day_Number.Name = "Day_Number"
        Me.Day_Number.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Day_Number.Text = "Day"
        Me.Day_Number.Top = 0!
        Me.Day_Number.Width = 0.9!
        '
        'Families
        '
        Me.Families.CanShrink = True
        Me.Families.Height = 0.19685!
        Me.Families.Left = 0.944882!
        Me.Families.Name = "Families"
        Me.Families.Style = "font-size: 9.75pt"
        Me.Families.Text = "Families"
        Me.Families.Top = 0!
        Me.Families.Width = 6.574803!
        '
        'Prayer_Item
        '
        Me.Prayer_Item.CanShrink = True
        Me.Prayer_Item.Height = 0.19685!
        Me.Prayer_Item.Left = 0.944882!
        Me.Prayer_Item.Name = "Prayer_Item"
        Me.Prayer_Item.Style = "color: Navy; font-size: 9.75pt"
        Me.Prayer_Item.Text = "Prayer Item"
        Me.Prayer_Item.Top = 0.19685!
        Me.Prayer_Item.Width = 6.574803!
        '
        'Prayer_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.559056!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        CType(Me.Day_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Families, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Prayer_Item, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Day_Number As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Families As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Prayer_Item As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
