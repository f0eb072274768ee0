<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Class_Room_Name_Tag_Label
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Class_Room_Name_Tag_Label))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Border = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.logo_image = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Text_Logo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.surname = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Adult_name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Medical = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Projector_Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logo_image, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Medical, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Projector_Id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanGrow = False
        Me.Detail1.ColumnCount = 3
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Border, Me.logo_image, Me.Text_Logo, Me.surname, Me.Adult_name, Me.Medical, Me.Projector_Id})
        Me.Detail1.Height = 0.7874016!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.4409449!
        Me.Alpha_Label.Left = 5.309843!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 9.75pt"
        Me.Alpha_Label.Text = "Alpha_Label is not used in this report but is here so you can get data, it is set" &
    " to be invisible"
        Me.Alpha_Label.Top = 0.08307087!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 2.568898!
        '
        'Border
        '
        Me.Border.Height = 0.4375!
        Me.Border.Left = 2.874016!
        Me.Border.Name = "Border"
        Me.Border.RoundingRadius = 9.999999!
        Me.Border.Top = 0.1574803!
        Me.Border.Visible = False
        Me.Border.Width = 0.7291667!
        '
        'logo_image
        '
        Me.logo_image.Height = 0.5625!
        Me.logo_image.ImageData = Nothing
        Me.logo_image.Left = 3.666536!
        Me.logo_image.Name = "logo_image"
        Me.logo_image.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.logo_image.Top = 0.08307087!
        Me.logo_image.Width = 1.541667!
        '
        'Text_Logo
        '
        Me.Text_Logo.Height = 0.1875!
        Me.Text_Logo.Left = 4.791339!
        Me.Text_Logo.Name = "Text_Logo"
        Me.Text_Logo.Text = Nothing
        Me.Text_Logo.Top = 0.4582677!
        Me.Text_Logo.Width = 2.270833!
        '
        'surname
        '
        Me.surname.Height = 0.2074804!
        Me.surname.Left = 0.0!
        Me.surname.Name = "surname"
        Me.surname.Style = "text-align: left"
        Me.surname.Text = "Surname"
        Me.surname.Top = 0.0!
        Me.surname.Width = 2.587795!
        '
        'Adult_name
        '
        Me.Adult_name.Height = 0.1968504!
        Me.Adult_name.Left = 0.0!
        Me.Adult_name.Name = "Adult_name"
        Me.Adult_name.Text = "Adult Name"
        Me.Adult_name.Top = 0.2074803!
        Me.Adult_name.Width = 2.587795!
        '
        'Medical
        '
        Me.Medical.Height = 0.1968504!
        Me.Medical.Left = 0.0!
        Me.Medical.Name = "Medical"
        Me.Medical.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Medical.Text = "Medical"
        Me.Medical.Top = 0.3980315!
        Me.Medical.Width = 2.587795!
        '
        'Projector_Id
        '
        Me.Projector_Id.Height = 0.1968504!
        Me.Projector_Id.Left = 0.0!
        Me.Projector_Id.Name = "Projector_Id"
        Me.Projector_Id.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Projector_Id.Text = "Projector_ID"
        Me.Projector_Id.Top = 0.5905512!
        Me.Projector_Id.Width = 2.587795!
        '
        'Class_Room_Name_Tag_Label
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.87874!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logo_image, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.surname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adult_name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Medical, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Projector_Id, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents surname As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Adult_name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Border As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents logo_image As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Text_Logo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Medical As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Projector_Id As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
