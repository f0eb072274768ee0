' Lays out and fills one detail band of a teacher contact report: a column of bold, right-aligned
' captions beside a column of values for address, mobile, email, class, home phone and notes. On
' each FetchData the band is first blanked. The teacher, person and surname ids are then read from
' the Master_Table row at Class_Room_Report_Position. Each section is filled only when its pass
' flag is True and its lookup yields text. A caption is set only together with its value, and
' every box can shrink, so rows without data drop out of the printed band.
Imports GrapeCity.ActiveReports.Document.Section
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class B_Teacher_Details
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        ' InitializeComponent must run before any event handler touches the text boxes, because it
        ' is what creates them.
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Value boxes start at 0.9055 inch, which is the right edge of the caption boxes at 0.0394 +
    ''' 0.8661, so each caption sits flush against its value.
    ''' </summary>
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents M_Mobile As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents m_Class As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents m_Email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Caption boxes, one per row: lb1 address, lb2 mobile, lb3 email, lb4 class, lb6 home phone,
    ''' lb7 notes.
    ''' </summary>
    Private WithEvents lb1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Home As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lb7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Notes As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ' NOTE: The following procedure is required by the ActiveReports Designer
    ' It can be modified using the ActiveReports Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(B_Teacher_Details))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.M_Mobile = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.m_Class = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.m_Email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Home = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lb7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Notes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.M_Mobile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Class, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.m_Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Home, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lb7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Address, Me.M_Mobile, Me.m_Class, Me.m_Email, Me.lb1, Me.lb2, Me.lb3, Me.lb4, Me.lb6, Me.Home, Me.lb7, Me.Notes})
        Me.Detail1.Height = 1.200787!
        Me.Detail1.Name = "Detail1"
        '
        'Address
        '
        Me.Address.CanShrink = True
        Me.Address.Height = 0.1968504!
        Me.Address.Left = 0.9055119!
        Me.Address.Name = "Address"
        Me.Address.Style = "font-size: 9.75pt; font-weight: normal"
        Me.Address.Text = "Address"
        Me.Address.Top = 0.0!
        Me.Address.Width = 5.433071!
        '
        'M_Mobile
        '
        Me.M_Mobile.CanShrink = True
        Me.M_Mobile.Height = 0.1968504!
        Me.M_Mobile.Left = 0.9055119!
        Me.M_Mobile.Name = "M_Mobile"
        Me.M_Mobile.Style = "font-size: 9.75pt"
        Me.M_Mobile.Text = "Mobile"
        Me.M_Mobile.Top = 0.2007874!
        Me.M_Mobile.Width = 5.433071!
        '
        'm_Class
        '
        Me.m_Class.CanShrink = True
        Me.m_Class.Height = 0.1968504!
        Me.m_Class.Left = 0.9055119!
        Me.m_Class.Name = "m_Class"
        Me.m_Class.Style = "font-size: 9.75pt"
        Me.m_Class.Text = "Class"
        Me.m_Class.Top = 0.5984249!
        Me.m_Class.Width = 5.433071!
        '
        'm_Email
        '
        Me.m_Email.CanShrink = True
        Me.m_Email.Height = 0.1968504!
        Me.m_Email.Left = 0.9055119!
        Me.m_Email.Name = "m_Email"
        Me.m_Email.Style = "font-size: 9.75pt"
        Me.m_Email.Text = "Email"
        Me.m_Email.Top = 0.4015749!
        Me.m_Email.Width = 5.433071!
        '
        'lb1
        '
        Me.lb1.CanShrink = True
        Me.lb1.Height = 0.1968504!
        Me.lb1.Left = 0.03936934!
        Me.lb1.Name = "lb1"
        Me.lb1.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb1.Text = Nothing
        Me.lb1.Top = 0.0!
        Me.lb1.Width = 0.8661417!
        '
        'lb2
        '
        Me.lb2.CanShrink = True
        Me.lb2.Height = 0.1968504!
        Me.lb2.Left = 0.03936934!
        Me.lb2.Name = "lb2"
        Me.lb2.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb2.Text = Nothing
        Me.lb2.Top = 0.2007874!
        Me.lb2.Width = 0.8661417!
        '
        'lb3
        '
        Me.lb3.CanShrink = True
        Me.lb3.Height = 0.1968504!
        Me.lb3.Left = 0.03936934!
        Me.lb3.Name = "lb3"
        Me.lb3.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb3.Text = Nothing
        Me.lb3.Top = 0.4015749!
        Me.lb3.Width = 0.8661417!
        '
        'lb4
        '
        Me.lb4.CanShrink = True
        Me.lb4.Height = 0.1968504!
        Me.lb4.Left = 0.03936934!
        Me.lb4.Name = "lb4"
        Me.lb4.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb4.Text = Nothing
        Me.lb4.Top = 0.5984256!
        Me.lb4.Width = 0.8661417!
        '
        'lb6
        '
        Me.lb6.CanShrink = True
        Me.lb6.Height = 0.1968504!
        Me.lb6.Left = 0.03937008!
        Me.lb6.Name = "lb6"
        Me.lb6.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb6.Top = 0.7992126!
        Me.lb6.Width = 0.8661417!
        '
        'Home
        '
        Me.Home.CanShrink = True
        Me.Home.Height = 0.1968504!
        Me.Home.Left = 0.9055118!
        Me.Home.Name = "Home"
        Me.Home.Style = "font-size: 9.75pt"
        Me.Home.Text = "Home"
        Me.Home.Top = 0.7992126!
        Me.Home.Width = 5.433071!
        '
        'lb7
        '
        Me.lb7.CanShrink = True
        Me.lb7.Height = 0.1968504!
        Me.lb7.Left = 0.03937008!
        Me.lb7.Name = "lb7"
        Me.lb7.Style = "font-size: 9.75pt; font-weight: bold; text-align: right"
        Me.lb7.Text = Nothing
        Me.lb7.Top = 1.003937!
        Me.lb7.Width = 0.8661417!
        '
        'Notes
        '
        Me.Notes.CanShrink = True
        Me.Notes.Height = 0.1968504!
        Me.Notes.Left = 0.9055118!
        Me.Notes.Name = "Notes"
        Me.Notes.Style = "font-size: 9.75pt"
        Me.Notes.Text = "Notes"
        Me.Notes.Top = 1.003937!
        Me.Notes.Width = 5.433071!
        '
        'Section1
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.377953!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
                "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: itali" &
                "c", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.M_Mobile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Class, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.m_Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Home, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lb7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Notes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    '*************************************************************************************************************************************************************************************
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

    End Sub

    Private Sub Students_Pickup_Sub_sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' **************************************************************************************************************************************************************************************
        '  Prepare and print the report bandl
        Dim Success As Integer
        ' Return_Phone is reused for both the mobile and the home phone lookups, so each lookup
        ' must overwrite it before it is read.
        Dim Return_Phone As String = ""
        Dim Temp_string As String = ""
        Dim surname_Id As Integer
        Dim Teacher_Class_Details_Report_position As Integer
        Dim Teacher_id As Integer
        Dim Person_Id As Integer

        ' Every box is cleared first, because the same controls are reused for each record;
        ' otherwise a section skipped for this teacher would still print the previous teacher's
        ' text.
        Address.Text = ""
        M_Mobile.Text = ""
        m_Email.Text = ""
        m_Class.Text = ""
        Home.Text = ""
        Notes.Text = ""

        lb1.Text = ""
        lb2.Text = ""
        lb3.Text = ""
        lb4.Text = ""
        lb6.Text = ""
        lb7.Text = ""

        ' The position is captured once, so all three ids come from the same Master_Table row; Val
        ' turns a non-numeric cell into 0.
        Teacher_Class_Details_Report_position = Class_Room_Report_Position
        Teacher_id = Val(Master_Table.Rows(Teacher_Class_Details_Report_position).Item("Teacher_Id"))
        Person_Id = Val(Master_Table.Rows(Teacher_Class_Details_Report_position).Item("Person_Id"))
        surname_Id = Val(Master_Table.Rows(Teacher_Class_Details_Report_position).Item("surname_Id"))
        '*************************************************************************************************************************
        ' 1. Address
        If pass12 = True Then
            Address.Text = Teachers_Details_Report_Address_Details(Teacher_Class_Details_Report_position)
            ' An empty address leaves lb1 blank too, so the shrinkable row collapses.
            If Len(Address.Text) > 0 Then
                lb1.Text = "Address:"
            End If
        End If
        '*************************************************************************************************************************
        ' 2. Mobile phone
        If pass15 = True Then
            ' The mobile value and its caption are written only when the lookup reports success.
            Success = Find_Current_Mobile_Number(Return_Phone, Teacher_id, Person_Id, 1)
            If Success = True Then
                M_Mobile.Text = Return_Phone
                lb2.Text = "Mobile:"
            End If
        End If
        '*************************************************************************************************************************
        ' 3. Email
        If pass14 = True Then

            Success = Find_Current_Email_Address(Temp_string, Teacher_id, Person_Id, 1)
            If Success = True Then
                m_Email.Text = Temp_string
                lb3.Text = "Email:"
            End If
        End If
        '*************************************************************************************************************************
        ' 4. Home Phone
        If pass13 = True Then

            ' The home phone is keyed by surname id, not by teacher or person id.
            Return_Phone = Find_Teacher_Home_Phone(CInt(surname_Id))
            If Len(Return_Phone) > 0 Then
                Home.Text = Return_Phone
                lb6.Text = "Home Ph:"
            End If
        End If
        '*************************************************************************************************************************
        ' 5. Notes
        If pass21 = True Then

            ' The notes text goes through Class_Notes_Test before it is checked, and text that is
            ' only whitespace counts as empty.
            Temp_string = Class_Notes_Test(Teacher_Details_Report_Notes_Details(Teacher_Class_Details_Report_position))
            If Len(Trim(Temp_string)) > 0 Then
                Notes.Text = Trim(Temp_string)
                lb7.Text = "Notes:"
            End If
        End If
        '*************************************************************************************************************************
        ' 6. Class Details
        If pass11 = True Then
            ' Class details are trimmed before both the length check and the display.
            Temp_string = Teacher_Details_Report_Class_Details(Teacher_Class_Details_Report_position)
            If Len(Trim(Temp_string)) > 0 Then
                m_Class.Text = Trim(Temp_string)
                lb4.Text = "Class:"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Looks up the home phone in table "D" of DtsetMV0 by surname id, returning "" when no row
    ''' matches.
    ''' </summary>
    Public Function Find_Teacher_Home_Phone(ByVal surname_id As Integer) As String
        ' *******************************************************************************************************************
        '  Essentially a dup of DB_Common Find routine.
        ' *** #1 ***
        ' From Person. (but via the 'Index' table)
        ' Pass in a Surname_id
        ' *******************************************************************************************************************
        Dim iRows As DataRow()
        Dim PC_Reports As String
        ' Str puts a leading space before non-negative numbers, so 42 gives the filter
        ' "Surname_id= 42", which Select still parses as a numeric comparison.
        iRows = DtsetMV0.Tables("D").Select("Surname_id=" + Str(surname_id))
        If iRows.length > 0 Then
            ' Only the first matching row is used; other rows with the same surname id are
            ' ignored.
            PC_Reports = Vrow(iRows(0).Item("phone"))
        Else
            PC_Reports = ""
        End If
        Return (PC_Reports)

    End Function


    Private Sub Students_Pickup_Sub_sub_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' **********************************************************************************************************************
    End Sub

End Class
