Imports DDCssLib
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Team_Members_With_Personal_Sub2
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Team_Members_With_Personal_Sub2))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.r_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.r_address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.r_home_phone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.r_mobile = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.r_Email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.p_address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Hm_Ph_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Hm_Mobile_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.r_home_mobile = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.P_Mobile_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.B_phone_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.r_B_phone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Family_Email_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Family_Email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Personal_Email_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Business_Email_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.B_Email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.r_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_home_phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p_address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hm_Ph_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Hm_Mobile_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_home_mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_Mobile_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.B_phone_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_B_phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Family_Email_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Family_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Personal_Email_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Business_Email_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.B_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.r_Name, Me.r_address, Me.r_home_phone, Me.r_mobile, Me.r_Email, Me.p_address, Me.Hm_Ph_label, Me.Hm_Mobile_label, Me.r_home_mobile, Me.P_Mobile_label, Me.B_phone_label, Me.r_B_phone, Me.Family_Email_label, Me.Family_Email, Me.Personal_Email_label, Me.Business_Email_label, Me.B_Email, Me.Line1})
        Me.Detail1.Name = "Detail1"
        '
        'r_Name
        '
        Me.r_Name.Height = 0.15625!
        Me.r_Name.Left = 0!
        Me.r_Name.Name = "r_Name"
        Me.r_Name.Style = "font-size: 8.25pt"
        Me.r_Name.Text = "Name"
        Me.r_Name.Top = 0!
        Me.r_Name.Width = 1.958268!
        '
        'r_address
        '
        Me.r_address.CanShrink = True
        Me.r_address.Height = 0.15625!
        Me.r_address.Left = 2.007874!
        Me.r_address.Name = "r_address"
        Me.r_address.Style = "font-size: 8.25pt"
        Me.r_address.Text = "Address"
        Me.r_address.Top = 0!
        Me.r_address.Width = 4.055118!
        '
        'r_home_phone
        '
        Me.r_home_phone.CanShrink = True
        Me.r_home_phone.Height = 0.15625!
        Me.r_home_phone.Left = 7.204725!
        Me.r_home_phone.Name = "r_home_phone"
        Me.r_home_phone.Style = "font-size: 8.25pt"
        Me.r_home_phone.Text = "Home Phone"
        Me.r_home_phone.Top = 0!
        Me.r_home_phone.Width = 3.503937!
        '
        'r_mobile
        '
        Me.r_mobile.CanShrink = True
        Me.r_mobile.Height = 0.15625!
        Me.r_mobile.Left = 7.204725!
        Me.r_mobile.Name = "r_mobile"
        Me.r_mobile.Style = "font-size: 8.25pt"
        Me.r_mobile.Text = "Mobile"
        Me.r_mobile.Top = 0.3346457!
        Me.r_mobile.Width = 3.503937!
        '
        'r_Email
        '
        Me.r_Email.CanShrink = True
        Me.r_Email.Height = 0.15625!
        Me.r_Email.Left = 7.204725!
        Me.r_Email.Name = "r_Email"
        Me.r_Email.Style = "font-size: 8.25pt"
        Me.r_Email.Text = "Email"
        Me.r_Email.Top = 0.8346456!
        Me.r_Email.Width = 3.503937!
        '
        'p_address
        '
        Me.p_address.CanShrink = True
        Me.p_address.Height = 0.15625!
        Me.p_address.Left = 2.007874!
        Me.p_address.Name = "p_address"
        Me.p_address.Style = "font-size: 8.25pt"
        Me.p_address.Text = "post Address"
        Me.p_address.Top = 0.1653543!
        Me.p_address.Width = 4.055119!
        '
        'Hm_Ph_label
        '
        Me.Hm_Ph_label.CanGrow = False
        Me.Hm_Ph_label.CanShrink = True
        Me.Hm_Ph_label.Height = 0.15625!
        Me.Hm_Ph_label.Left = 6.338583!
        Me.Hm_Ph_label.Name = "Hm_Ph_label"
        Me.Hm_Ph_label.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.Hm_Ph_label.Text = "Home Phone:"
        Me.Hm_Ph_label.Top = 0!
        Me.Hm_Ph_label.Width = 0.8437!
        '
        'Hm_Mobile_label
        '
        Me.Hm_Mobile_label.CanGrow = False
        Me.Hm_Mobile_label.CanShrink = True
        Me.Hm_Mobile_label.Height = 0.15625!
        Me.Hm_Mobile_label.Left = 6.338583!
        Me.Hm_Mobile_label.Name = "Hm_Mobile_label"
        Me.Hm_Mobile_label.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.Hm_Mobile_label.Text = "Home Mobile:"
        Me.Hm_Mobile_label.Top = 0.1653543!
        Me.Hm_Mobile_label.Width = 0.8437!
        '
        'r_home_mobile
        '
        Me.r_home_mobile.CanShrink = True
        Me.r_home_mobile.Height = 0.15625!
        Me.r_home_mobile.Left = 7.204725!
        Me.r_home_mobile.Name = "r_home_mobile"
        Me.r_home_mobile.Style = "font-size: 8.25pt"
        Me.r_home_mobile.Text = "Home mobile"
        Me.r_home_mobile.Top = 0.1653543!
        Me.r_home_mobile.Width = 3.503937!
        '
        'P_Mobile_label
        '
        Me.P_Mobile_label.CanGrow = False
        Me.P_Mobile_label.CanShrink = True
        Me.P_Mobile_label.Height = 0.15625!
        Me.P_Mobile_label.Left = 6.141733!
        Me.P_Mobile_label.Name = "P_Mobile_label"
        Me.P_Mobile_label.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.P_Mobile_label.Text = "Personal Mobile:"
        Me.P_Mobile_label.Top = 0.3346457!
        Me.P_Mobile_label.Width = 1.040551!
        '
        'B_phone_label
        '
        Me.B_phone_label.CanGrow = False
        Me.B_phone_label.CanShrink = True
        Me.B_phone_label.Height = 0.15625!
        Me.B_phone_label.Left = 6.102363!
        Me.B_phone_label.Name = "B_phone_label"
        Me.B_phone_label.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.B_phone_label.Text = "Business Phone:"
        Me.B_phone_label.Top = 0.503937!
        Me.B_phone_label.Width = 1.07992!
        '
        'r_B_phone
        '
        Me.r_B_phone.CanShrink = True
        Me.r_B_phone.Height = 0.15625!
        Me.r_B_phone.Left = 7.204725!
        Me.r_B_phone.Name = "r_B_phone"
        Me.r_B_phone.Style = "font-size: 8.25pt"
        Me.r_B_phone.Text = "Bus Phone"
        Me.r_B_phone.Top = 0.503937!
        Me.r_B_phone.Width = 3.503937!
        '
        'Family_Email_label
        '
        Me.Family_Email_label.CanGrow = False
        Me.Family_Email_label.CanShrink = True
        Me.Family_Email_label.Height = 0.15625!
        Me.Family_Email_label.Left = 6.102363!
        Me.Family_Email_label.Name = "Family_Email_label"
        Me.Family_Email_label.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.Family_Email_label.Text = "Family Email:"
        Me.Family_Email_label.Top = 0.6692914!
        Me.Family_Email_label.Width = 1.07992!
        '
        'Family_Email
        '
        Me.Family_Email.CanShrink = True
        Me.Family_Email.Height = 0.15625!
        Me.Family_Email.Left = 7.204725!
        Me.Family_Email.Name = "Family_Email"
        Me.Family_Email.Style = "font-size: 8.25pt"
        Me.Family_Email.Text = "Family Email"
        Me.Family_Email.Top = 0.6692914!
        Me.Family_Email.Width = 3.503937!
        '
        'Personal_Email_label
        '
        Me.Personal_Email_label.CanGrow = False
        Me.Personal_Email_label.CanShrink = True
        Me.Personal_Email_label.Height = 0.15625!
        Me.Personal_Email_label.Left = 6.102363!
        Me.Personal_Email_label.Name = "Personal_Email_label"
        Me.Personal_Email_label.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.Personal_Email_label.Text = "Personal Email:"
        Me.Personal_Email_label.Top = 0.8346456!
        Me.Personal_Email_label.Width = 1.07992!
        '
        'Business_Email_label
        '
        Me.Business_Email_label.CanGrow = False
        Me.Business_Email_label.CanShrink = True
        Me.Business_Email_label.Height = 0.15625!
        Me.Business_Email_label.Left = 6.102363!
        Me.Business_Email_label.Name = "Business_Email_label"
        Me.Business_Email_label.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.Business_Email_label.Text = "Business Email:"
        Me.Business_Email_label.Top = 0.9952757!
        Me.Business_Email_label.Width = 1.07992!
        '
        'B_Email
        '
        Me.B_Email.CanShrink = True
        Me.B_Email.Height = 0.15625!
        Me.B_Email.Left = 7.204725!
        Me.B_Email.Name = "B_Email"
        Me.B_Email.Style = "font-size: 8.25pt"
        Me.B_Email.Text = "Email"
        Me.B_Email.Top = 0.9952757!
        Me.B_Email.Width = 3.503937!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 2.007874!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.165354!
        Me.Line1.Width = 8.742126!
        Me.Line1.X1 = 2.007874!
        Me.Line1.X2 = 10.75!
        Me.Line1.Y1 = 1.165354!
        Me.Line1.Y2 = 1.165354!
        '
        'Team_Members_With_Personal_Sub2
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.75!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.r_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_home_phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p_address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hm_Ph_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Hm_Mobile_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_home_mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_Mobile_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.B_phone_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_B_phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Family_Email_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Family_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Personal_Email_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Business_Email_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.B_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents r_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents r_address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents r_home_phone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents r_mobile As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents r_Email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents p_address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Hm_Ph_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Hm_Mobile_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents r_home_mobile As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents P_Mobile_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents B_phone_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents r_B_phone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Family_Email_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Family_Email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Personal_Email_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Business_Email_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents B_Email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
