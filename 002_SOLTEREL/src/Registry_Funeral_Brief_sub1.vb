''' <summary>
''' Sub-report for one funeral's details of the deceased. Each value prints beside its caption,
''' and the
''' caption is hidden when the value is empty.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Registry_Funeral_Brief_sub1
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents linked_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents prefer_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents middle_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Title_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Birth_label As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents place_label As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' The fields below are filled in FetchData and copied into the controls in Detail1_Format.
    ''' ActiveReports raises FetchData before Format for each record.
    ''' </summary>
    Dim pos As Integer
    Dim N_prefer As String
    Dim N_Other As String
    Dim N_Title As String
    Dim Birth As String
    Dim Birth_Place As String
    Dim Addr As String
    Dim link_family As String

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Registry_Funeral_Brief_sub1))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.linked_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.prefer_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.middle_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Title_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Birth_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.place_label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.linked_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.prefer_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.middle_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Birth_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.place_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Address, Me.Label4, Me.Label5, Me.linked_label, Me.Label6, Me.Label7, Me.Label8, Me.Label9, Me.Label10, Me.prefer_label, Me.middle_label, Me.Title_label, Me.Birth_label, Me.place_label})
        Me.Detail1.Height = 1.427084!
        Me.Detail1.Name = "Detail1"
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.1874016!
        Me.Address.Left = 1.141732!
        Me.Address.Name = "Address"
        Me.Address.Style = "vertical-align: top"
        Me.Address.Text = "Address"
        Me.Address.Top = 0.1968504!
        Me.Address.Width = 2.401575!
        '
        'Label4
        '
        Me.Label4.Height = 0.1874016!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.03937008!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label4.Text = "Funeral Date:"
        Me.Label4.Top = 0.1968504!
        Me.Label4.Width = 1.102362!
        '
        'Label5
        '
        Me.Label5.Height = 0.1874016!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.03937008!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label5.Text = "Linked To:"
        Me.Label5.Top = 0.0!
        Me.Label5.Width = 1.102362!
        '
        'linked_label
        '
        Me.linked_label.CanShrink = True
        Me.linked_label.Height = 0.1874016!
        Me.linked_label.Left = 1.141732!
        Me.linked_label.Name = "linked_label"
        Me.linked_label.Text = Nothing
        Me.linked_label.Top = 0.0!
        Me.linked_label.Width = 2.401577!
        '
        'Label6
        '
        Me.Label6.Height = 0.1875!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.03937008!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label6.Text = "Preffered Given:"
        Me.Label6.Top = 0.3937008!
        Me.Label6.Width = 1.102361!
        '
        'Label7
        '
        Me.Label7.Height = 0.1875!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 0.03936923!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label7.Text = "Middle Name:"
        Me.Label7.Top = 0.5905509!
        Me.Label7.Width = 1.102363!
        '
        'Label8
        '
        Me.Label8.Height = 0.1875!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.03936923!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label8.Text = "Title:"
        Me.Label8.Top = 0.7866143!
        Me.Label8.Width = 1.102363!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.03936923!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label9.Text = "Birth Date:"
        Me.Label9.Top = 0.9834642!
        Me.Label9.Width = 1.102363!
        '
        'Label10
        '
        Me.Label10.Height = 0.1875!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 0.03936923!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.Label10.Text = "Passed Away:"
        Me.Label10.Top = 1.170865!
        Me.Label10.Width = 1.102363!
        '
        'prefer_label
        '
        Me.prefer_label.CanShrink = True
        Me.prefer_label.Height = 0.1874016!
        Me.prefer_label.Left = 1.141732!
        Me.prefer_label.Name = "prefer_label"
        Me.prefer_label.Text = Nothing
        Me.prefer_label.Top = 0.3937008!
        Me.prefer_label.Width = 2.401577!
        '
        'middle_label
        '
        Me.middle_label.CanShrink = True
        Me.middle_label.Height = 0.1874016!
        Me.middle_label.Left = 1.141732!
        Me.middle_label.Name = "middle_label"
        Me.middle_label.Text = Nothing
        Me.middle_label.Top = 0.5905509!
        Me.middle_label.Width = 2.401577!
        '
        'Title_label
        '
        Me.Title_label.CanShrink = True
        Me.Title_label.Height = 0.1874016!
        Me.Title_label.Left = 1.141732!
        Me.Title_label.Name = "Title_label"
        Me.Title_label.Text = Nothing
        Me.Title_label.Top = 0.7866143!
        Me.Title_label.Width = 2.401577!
        '
        'Birth_label
        '
        Me.Birth_label.CanShrink = True
        Me.Birth_label.Height = 0.1874016!
        Me.Birth_label.Left = 1.141732!
        Me.Birth_label.Name = "Birth_label"
        Me.Birth_label.Text = Nothing
        Me.Birth_label.Top = 0.9834642!
        Me.Birth_label.Width = 2.401577!
        '
        'place_label
        '
        Me.place_label.CanShrink = True
        Me.place_label.Height = 0.1874016!
        Me.place_label.Left = 1.141732!
        Me.place_label.Name = "place_label"
        Me.place_label.Text = Nothing
        Me.place_label.Top = 1.170865!
        Me.place_label.Width = 2.401577!
        '
        'Registry_Funeral_Brief_sub1
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 3.563419!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.linked_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.prefer_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.middle_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Birth_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.place_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' An empty value clears its text box so the CanShrink box can collapse, and hides its caption.
    ''' Text is always reassigned so no earlier record's value lingers.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
        If pos > 1 Then
            N_prefer = ""
            N_Other = ""
            N_Title = ""
            Birth = ""
            Birth_Place = ""
            Addr = ""
            link_family = ""
            Return
        End If
        '--------------------------------------------------------
        If Len(link_family) > 0 Then
            linked_label.Text = link_family
            Label5.Visible = True
        Else
            linked_label.Text = ""
            Label5.Visible = False
        End If
        '--------------------------------------------------------
        If Len(Addr) > 0 Then
            Address.Text = Addr
            Label4.Visible = True
        Else
            Address.Text = ""
            Label4.Visible = False
        End If
        '--------------------------------------------------------
        If Len(N_prefer) > 0 Then
            prefer_label.Text = N_prefer
            Label6.Visible = True
        Else
            prefer_label.Text = ""
            Label6.Visible = False
        End If
        '---------------------------------------------------------
        If Len(N_Other) > 0 Then
            middle_label.Text = N_Other
            Label7.Visible = True
        Else
            middle_label.Text = ""
            Label7.Visible = False
        End If
        '---------------------------------------------------------
        If Len(N_Title) > 0 Then
            Title_label.Text = N_Title
            Label8.Visible = True
        Else
            Title_label.Text = ""
            Label8.Visible = False
        End If
        '-------------------------------------------------------
        If Len(Birth) > 0 Then
            Birth_label.Text = Birth
            Label9.Visible = True
        Else
            Birth_label.Text = ""
            Label9.Visible = False
        End If
        '-------------------------------------------------------------
        If Len(Birth_Place) > 0 Then
            place_label.Text = Birth_Place
            Label10.Visible = True
        Else
            place_label.Text = ""
            Label10.Visible = False
        End If
    End Sub

    Private Sub Registry_Funeral_Brief_sub1_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        '--------------------------------------------------------
        Dim Row1 As Integer
        Dim RowL As Object
        '--------------------------------------------------------
        Dim sv, sv1 As Integer ' DBs serial nos.
        Row1 = ViewSV("Funeral_Record_id", pass1)
        ' Only the first matching row in table F is used. With no match, the "Linked To:" line and
        ' its caption stay hidden.
        RowL = DtsetMV0.Tables("F").Select("Funeral_id=" & Row1)
        If RowL.length > 0 Then
            sv = Vrow(RowL(0)("Surname_id"))
            sv1 = Vrow(RowL(0)("Funeral_Person_id"))
            link_family = Find_Family_Details_for_Report(sv, sv1, -1)
        Else
            link_family = ""
        End If
        '--------------------------------------------------------
        N_prefer = ViewSV("Preffered_Name", pass1)
        N_Other = ViewSV("Middle_Name", pass1)
        N_Title = ViewSV("Title", pass1)
        '-------------------------------------------------------- Birth Date
        Dim v_Da As String
        Dim v_Da1 As String
        v_Da = ViewSV("BirthDate", pass1)
        v_Da1 = Date_Short_Time(v_Da)
        ' Any occurrence of 1800 counts as an unknown year, and the last four characters are
        ' replaced. This relies on the year ending the string, e.g. 05/07/1800 becomes 05/07/XXXX.
        If InStr(1, v_Da1, "1800") > 0 Then
            v_Da1 = Left1(v_Da1, Len(v_Da1) - 4) & "XXXX"
        End If
        Birth = v_Da1
        Birth_Place = Date_Short_Time(ViewSV("Passed_Away", pass1))
        '---------------------------------------------------------- Funeral Date
        ' The record's address is the relative's, which Registry_Funeral_Brief_sub2 prints.
        Addr = Date_Short_Time(ViewSV("Funeral_Date", pass1))
        '----------------------------------------------------
    End Sub

    ''' <summary>
    ''' pos is reset on every run, so a reused report instance starts from zero.
    ''' </summary>
    Private Sub Registry_Funeral_Brief_sub1_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        pos = 0
    End Sub
End Class
