<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Pickup_1_Portrait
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
        Me.Portrait = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        CType(Me.Portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Portrait})
        Me.Detail1.Height = 1.181102!
        Me.Detail1.Name = "Detail1"
        '
        'Portrait
        '
        Me.Portrait.Height = 1.102362!
        Me.Portrait.HyperLink = Nothing
        Me.Portrait.ImageData = Nothing
        Me.Portrait.Left = 0.03937!
        Me.Portrait.Name = "Portrait"
        Me.Portrait.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Portrait.Top = 0.03937!
        Me.Portrait.Width = 1.259843!
        '
        'Pickup_1_Portrait
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 1.338583!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black", "Normal"))
        CType(Me.Portrait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Portrait As GrapeCity.ActiveReports.SectionReportModel.Picture
End Class
