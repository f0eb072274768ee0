''' <summary>
''' Defines a one-band report showing a picture inside a navy rounded frame. Each time the detail
''' band is formatted, it reads the current position and surname index from Startup_Shutdown and
''' hands them, with the picture control, to Report_Portrait.Retrieve_Portrait.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Exchange_Portrait_details
    Inherits GrapeCity.ActiveReports.SectionReport

    Dim pos As Integer = -1

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Exchange_Portrait_details))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Portrait = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        CType(Me.Portrait, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.Portrait})
        Me.Detail1.Height = 1.787073!
        Me.Detail1.Name = "Detail1"
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.White
        Me.Shape1.Height = 1.771654!
        Me.Shape1.Left = 0.03937008!
        Me.Shape1.LineColor = System.Drawing.Color.Navy
        Me.Shape1.LineWeight = 3.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 0!
        Me.Shape1.Width = 3.110236!
        '
        'Portrait
        '
        Me.Portrait.Height = 1.614173!
        Me.Portrait.HyperLink = Nothing
        Me.Portrait.ImageData = Nothing
        Me.Portrait.Left = 0.1181102!
        Me.Portrait.Name = "Portrait"
        Me.Portrait.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Portrait.Top = 0.07874016!
        Me.Portrait.Width = 2.952756!
        '
        'Exchange_Portrait_details
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.170439!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Portrait, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents Portrait As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape


    ''' <summary>
    ''' Format fires before each detail band is laid out, so every pass picks up whatever shared
    ''' exchange values are current at that moment.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        Dim pos As Integer = Startup_Shutdown.Exchange_Data_Pos
        Dim No As Integer = Startup_Shutdown.Exchange_Data_Surname
        Dim dpi80 As Integer = Report_Portrait.Retrieve_Portrait(pos, No, Portrait)
    End Sub


    Private Sub Portrait_details8b_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart
    End Sub



End Class
