<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Venue_Calendar_Full
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Venue_Calendar_Full))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Date_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.room_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Start_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Finish_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Event_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.l_Date = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l_Room = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l_Start = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l_Finish = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l_Event = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l_Type = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.type_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.l_Created = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Created_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.l_Admin = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l_Contact = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l_Phone = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l_Mobile = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l_Email = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.l_Notes = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.contact_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Phone_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Mobile_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Email_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.notes_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Admin_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Report_Desc = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Booking_day = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Date_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.room_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Start_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Finish_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Event_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Room, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Start, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Finish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Event, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Type, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.type_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Created, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Created_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Admin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Contact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l_Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.contact_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Phone_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mobile_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.notes_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Admin_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Desc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Booking_day, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Alpha_Label, Me.Date_Label, Me.room_Label, Me.Start_Label, Me.Finish_Label, Me.Event_Label, Me.l_Date, Me.l_Room, Me.l_Start, Me.l_Finish, Me.l_Event, Me.l_Type, Me.type_Label, Me.l_Created, Me.Created_Label, Me.l_Admin, Me.l_Contact, Me.l_Phone, Me.l_Mobile, Me.l_Email, Me.l_Notes, Me.contact_label, Me.Phone_label, Me.Mobile_Label, Me.Email_label, Me.notes_label, Me.Admin_label, Me.Line2, Me.Label1, Me.Booking_day})
        Me.Detail1.Height = 2.795276!
        Me.Detail1.Name = "Detail1"
        '
        'Alpha_Label
        '
        Me.Alpha_Label.CanShrink = True
        Me.Alpha_Label.Height = 0.2755906!
        Me.Alpha_Label.Left = 0.07874016!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Style = "font-size: 12pt"
        Me.Alpha_Label.Text = "Alpha label"
        Me.Alpha_Label.Top = 2.519685!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 7.283465!
        '
        'Date_Label
        '
        Me.Date_Label.CanGrow = False
        Me.Date_Label.CanShrink = True
        Me.Date_Label.Height = 0.1841372!
        Me.Date_Label.Left = 0.6692914!
        Me.Date_Label.Name = "Date_Label"
        Me.Date_Label.Text = Nothing
        Me.Date_Label.Top = 5.215406E-08!
        Me.Date_Label.Width = 0.944882!
        '
        'room_Label
        '
        Me.room_Label.CanShrink = True
        Me.room_Label.Height = 0.184252!
        Me.room_Label.Left = 0.6692914!
        Me.room_Label.Name = "room_Label"
        Me.room_Label.Text = Nothing
        Me.room_Label.Top = 0.3937008!
        Me.room_Label.Width = 3.188977!
        '
        'Start_Label
        '
        Me.Start_Label.CanShrink = True
        Me.Start_Label.Height = 0.184252!
        Me.Start_Label.Left = 2.244095!
        Me.Start_Label.Name = "Start_Label"
        Me.Start_Label.Text = Nothing
        Me.Start_Label.Top = 0!
        Me.Start_Label.Width = 0.7480317!
        '
        'Finish_Label
        '
        Me.Finish_Label.CanShrink = True
        Me.Finish_Label.Height = 0.184252!
        Me.Finish_Label.Left = 3.740158!
        Me.Finish_Label.Name = "Finish_Label"
        Me.Finish_Label.Text = Nothing
        Me.Finish_Label.Top = 0!
        Me.Finish_Label.Width = 0.7086611!
        '
        'Event_Label
        '
        Me.Event_Label.CanShrink = True
        Me.Event_Label.Height = 0.184252!
        Me.Event_Label.Left = 5.039371!
        Me.Event_Label.Name = "Event_Label"
        Me.Event_Label.Text = Nothing
        Me.Event_Label.Top = 2.235174E-08!
        Me.Event_Label.Width = 2.637796!
        '
        'l_Date
        '
        Me.l_Date.Height = 0.184252!
        Me.l_Date.HyperLink = Nothing
        Me.l_Date.Left = 0.1574804!
        Me.l_Date.Name = "l_Date"
        Me.l_Date.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Date.Text = "Date:"
        Me.l_Date.Top = 5.215406E-08!
        Me.l_Date.Width = 0.472441!
        '
        'l_Room
        '
        Me.l_Room.Height = 0.1842519!
        Me.l_Room.HyperLink = Nothing
        Me.l_Room.Left = 0.1181101!
        Me.l_Room.Name = "l_Room"
        Me.l_Room.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Room.Text = "Room:"
        Me.l_Room.Top = 0.3937008!
        Me.l_Room.Width = 0.5118111!
        '
        'l_Start
        '
        Me.l_Start.Height = 0.1842519!
        Me.l_Start.HyperLink = Nothing
        Me.l_Start.Left = 1.653543!
        Me.l_Start.Name = "l_Start"
        Me.l_Start.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Start.Text = "Start:"
        Me.l_Start.Top = 2.235174E-08!
        Me.l_Start.Width = 0.551181!
        '
        'l_Finish
        '
        Me.l_Finish.Height = 0.1842519!
        Me.l_Finish.HyperLink = Nothing
        Me.l_Finish.Left = 3.090945!
        Me.l_Finish.Name = "l_Finish"
        Me.l_Finish.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Finish.Text = "Finish:"
        Me.l_Finish.Top = 2.235174E-08!
        Me.l_Finish.Width = 0.5905513!
        '
        'l_Event
        '
        Me.l_Event.Height = 0.1842519!
        Me.l_Event.HyperLink = Nothing
        Me.l_Event.Left = 4.527559!
        Me.l_Event.Name = "l_Event"
        Me.l_Event.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Event.Text = "Event:"
        Me.l_Event.Top = 2.235174E-08!
        Me.l_Event.Width = 0.4724402!
        '
        'l_Type
        '
        Me.l_Type.Height = 0.1842519!
        Me.l_Type.HyperLink = Nothing
        Me.l_Type.Left = 3.090945!
        Me.l_Type.Name = "l_Type"
        Me.l_Type.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Type.Text = "Type:"
        Me.l_Type.Top = 0.1968504!
        Me.l_Type.Width = 0.5905513!
        '
        'type_Label
        '
        Me.type_Label.CanShrink = True
        Me.type_Label.Height = 0.184252!
        Me.type_Label.Left = 3.740158!
        Me.type_Label.Name = "type_Label"
        Me.type_Label.Text = Nothing
        Me.type_Label.Top = 0.1968504!
        Me.type_Label.Width = 0.6692915!
        '
        'l_Created
        '
        Me.l_Created.Height = 0.1842519!
        Me.l_Created.HyperLink = Nothing
        Me.l_Created.Left = 4.409449!
        Me.l_Created.Name = "l_Created"
        Me.l_Created.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Created.Text = "Created:"
        Me.l_Created.Top = 0.1968504!
        Me.l_Created.Width = 0.5905513!
        '
        'Created_Label
        '
        Me.Created_Label.Height = 0.184252!
        Me.Created_Label.Left = 5.039371!
        Me.Created_Label.Name = "Created_Label"
        Me.Created_Label.Text = Nothing
        Me.Created_Label.Top = 0.1968504!
        Me.Created_Label.Width = 1.535433!
        '
        'l_Admin
        '
        Me.l_Admin.Height = 0.1842519!
        Me.l_Admin.HyperLink = Nothing
        Me.l_Admin.Left = 3.937008!
        Me.l_Admin.Name = "l_Admin"
        Me.l_Admin.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Admin.Text = "Administrator:"
        Me.l_Admin.Top = 0.3937008!
        Me.l_Admin.Width = 1.062992!
        '
        'l_Contact
        '
        Me.l_Contact.Height = 0.1842519!
        Me.l_Contact.HyperLink = Nothing
        Me.l_Contact.Left = 0!
        Me.l_Contact.Name = "l_Contact"
        Me.l_Contact.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Contact.Text = "Contact:"
        Me.l_Contact.Top = 0.5905511!
        Me.l_Contact.Width = 0.6299213!
        '
        'l_Phone
        '
        Me.l_Phone.Height = 0.1842519!
        Me.l_Phone.HyperLink = Nothing
        Me.l_Phone.Left = 0!
        Me.l_Phone.Name = "l_Phone"
        Me.l_Phone.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Phone.Text = "Phone:"
        Me.l_Phone.Top = 0.7874016!
        Me.l_Phone.Width = 0.6299213!
        '
        'l_Mobile
        '
        Me.l_Mobile.Height = 0.1842519!
        Me.l_Mobile.HyperLink = Nothing
        Me.l_Mobile.Left = 0!
        Me.l_Mobile.Name = "l_Mobile"
        Me.l_Mobile.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Mobile.Text = "Mobile:"
        Me.l_Mobile.Top = 0.984252!
        Me.l_Mobile.Width = 0.6299213!
        '
        'l_Email
        '
        Me.l_Email.Height = 0.1842519!
        Me.l_Email.HyperLink = Nothing
        Me.l_Email.Left = 0!
        Me.l_Email.Name = "l_Email"
        Me.l_Email.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Email.Text = "Email:"
        Me.l_Email.Top = 1.188976!
        Me.l_Email.Width = 0.6299213!
        '
        'l_Notes
        '
        Me.l_Notes.Height = 0.1842519!
        Me.l_Notes.HyperLink = Nothing
        Me.l_Notes.Left = 0!
        Me.l_Notes.Name = "l_Notes"
        Me.l_Notes.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.l_Notes.Text = "Notes:"
        Me.l_Notes.Top = 1.381889!
        Me.l_Notes.Width = 0.6299213!
        '
        'contact_label
        '
        Me.contact_label.Height = 0.1842519!
        Me.contact_label.Left = 0.6692915!
        Me.contact_label.Name = "contact_label"
        Me.contact_label.Text = Nothing
        Me.contact_label.Top = 0.5905511!
        Me.contact_label.Width = 3.012205!
        '
        'Phone_label
        '
        Me.Phone_label.CanShrink = True
        Me.Phone_label.Height = 0.1842519!
        Me.Phone_label.Left = 0.6692915!
        Me.Phone_label.Name = "Phone_label"
        Me.Phone_label.Text = Nothing
        Me.Phone_label.Top = 0.7874016!
        Me.Phone_label.Width = 3.012205!
        '
        'Mobile_Label
        '
        Me.Mobile_Label.CanShrink = True
        Me.Mobile_Label.Height = 0.1842519!
        Me.Mobile_Label.Left = 0.6692915!
        Me.Mobile_Label.Name = "Mobile_Label"
        Me.Mobile_Label.Text = Nothing
        Me.Mobile_Label.Top = 0.984252!
        Me.Mobile_Label.Width = 3.012205!
        '
        'Email_label
        '
        Me.Email_label.CanShrink = True
        Me.Email_label.Height = 0.1842519!
        Me.Email_label.Left = 0.6692914!
        Me.Email_label.Name = "Email_label"
        Me.Email_label.Text = Nothing
        Me.Email_label.Top = 1.188976!
        Me.Email_label.Width = 5.000001!
        '
        'notes_label
        '
        Me.notes_label.CanShrink = True
        Me.notes_label.Height = 0.1842519!
        Me.notes_label.Left = 0.6692915!
        Me.notes_label.Name = "notes_label"
        Me.notes_label.Text = Nothing
        Me.notes_label.Top = 1.381889!
        Me.notes_label.Width = 6.850394!
        '
        'Admin_label
        '
        Me.Admin_label.Height = 0.1842519!
        Me.Admin_label.Left = 5.039371!
        Me.Admin_label.Name = "Admin_label"
        Me.Admin_label.Text = Nothing
        Me.Admin_label.Top = 0.3937008!
        Me.Admin_label.Width = 2.401575!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.614173!
        Me.Line2.Width = 7.795278!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.795278!
        Me.Line2.Y1 = 1.614173!
        Me.Line2.Y2 = 1.614173!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Report_Desc})
        Me.ReportHeader1.Height = 1.0625!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'Title
        '
        Me.Title.CanShrink = True
        Me.Title.Height = 0.1968504!
        Me.Title.Left = 0!
        Me.Title.Name = "Title"
        Me.Title.Style = "font-size: 9.75pt; font-style: normal"
        Me.Title.Text = "Title"
        Me.Title.Top = 0.3003937!
        Me.Title.Width = 6.023623!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Calendar Full Report"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 6.023623!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.151182!
        Me.Logo.Name = "Logo"
        Me.Logo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Logo.Top = 0!
        Me.Logo.Width = 1.580709!
        '
        'Header_line
        '
        Me.Header_line.Height = 0!
        Me.Header_line.Left = 0!
        Me.Header_line.LineWeight = 1.0!
        Me.Header_line.Name = "Header_line"
        Me.Header_line.Top = 0.7480316!
        Me.Header_line.Width = 7.795275!
        Me.Header_line.X1 = 0!
        Me.Header_line.X2 = 7.795275!
        Me.Header_line.Y1 = 0.7480316!
        Me.Header_line.Y2 = 0.7480316!
        '
        'Report_Desc
        '
        Me.Report_Desc.CanShrink = True
        Me.Report_Desc.Height = 0.1968504!
        Me.Report_Desc.Left = 0!
        Me.Report_Desc.Name = "Report_Desc"
        Me.Report_Desc.Style = "font-size: 9.75pt; font-style: normal"
        Me.Report_Desc.Text = Nothing
        Me.Report_Desc.Top = 0.5118111!
        Me.Report_Desc.Width = 6.023623!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Height = 0!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision})
        Me.PageFooter1.Height = 0.59375!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.150788!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.03937008!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0!
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.795275!
        Me.thin_line.Y1 = 0!
        Me.thin_line.Y2 = 0!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3.0!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.03937008!
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.795275!
        Me.thick_line.Y1 = 0.03937008!
        Me.thick_line.Y2 = 0.03937008!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.07125985!
        Me.Footer_vision.Width = 7.047245!
        '
        'Label1
        '
        Me.Label1.Height = 0.184252!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.1574803!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label1.Text = "Day:"
        Me.Label1.Top = 0.1968504!
        Me.Label1.Width = 0.472441!
        '
        'Booking_day
        '
        Me.Booking_day.CanShrink = True
        Me.Booking_day.Height = 0.184252!
        Me.Booking_day.Left = 0.6692916!
        Me.Booking_day.Name = "Booking_day"
        Me.Booking_day.Text = Nothing
        Me.Booking_day.Top = 0.1968504!
        Me.Booking_day.Width = 2.362205!
        '
        'Venue_Calendar_Full
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795278!
        Me.Script = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
                        "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
                        "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Date_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.room_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Start_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Finish_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Event_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Room, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Start, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Finish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Event, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.type_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Created, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Created_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Admin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Contact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l_Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.contact_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Phone_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mobile_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.notes_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Admin_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Desc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Booking_day, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Report_Name As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Logo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents Page_Number As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents thin_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents thick_line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Footer_vision As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Alpha_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Date_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents room_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Start_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Finish_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents l_Date As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l_Room As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l_Start As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l_Finish As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Event_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents l_Event As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l_Type As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents type_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents l_Created As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Created_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents l_Admin As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l_Contact As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l_Phone As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l_Mobile As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l_Email As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l_Notes As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents contact_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Phone_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Mobile_Label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Email_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents notes_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Admin_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Report_Desc As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Booking_day As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
