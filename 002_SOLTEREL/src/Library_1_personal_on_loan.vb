' Prints the loans held by one person at one library: a caption header, one detail band per loaned
' asset, and a closing rule. ReportStart opens the row set with OpenSV, filtered by library_id and
' pass1. Each FetchData moves the shared pos counter on and flags the end once pos passes
' MaxRowSV. Detail1_Format then reads that row's columns through ViewSV. The handlers share only
' pos, so each Format relies on the FetchData that came before it.
Imports DDCssLib
Imports GrapeCity.ActiveReports

''' <summary>
''' Rows are fed by hand through FetchData, one per Detail1 pass.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Library_1_personal_on_loan
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Id, ISBN, Borrowed, due and title sit in Detail1 and are refilled for every row. The header
    ''' labels use the same Left values so each caption lines up with its column.
    ''' </summary>
    Private WithEvents Id As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Borrowed As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents due As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents ISBN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ISBN_label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Index of the row Detail1_Format reads. FetchData is the only code that changes it.
    ''' </summary>
    Dim pos As Integer = -1

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Library_1_personal_on_loan))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Borrowed = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.due = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ISBN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ISBN_label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Borrowed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.due, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ISBN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ISBN_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Id, Me.Borrowed, Me.due, Me.title, Me.ISBN})
        Me.Detail1.Height = 0.7291667!
        Me.Detail1.Name = "Detail1"
        '
        'Id
        '
        Me.Id.Height = 0.1968504!
        Me.Id.Left = 0.0!
        Me.Id.Name = "Id"
        Me.Id.Text = Nothing
        Me.Id.Top = 0.0!
        Me.Id.Width = 0.5905512!
        '
        'Borrowed
        '
        Me.Borrowed.Height = 0.1968504!
        Me.Borrowed.Left = 2.047244!
        Me.Borrowed.Name = "Borrowed"
        Me.Borrowed.Text = Nothing
        Me.Borrowed.Top = 0.0!
        Me.Borrowed.Width = 0.8271655!
        '
        'due
        '
        Me.due.Height = 0.1968504!
        Me.due.Left = 2.953149!
        Me.due.Name = "due"
        Me.due.Text = Nothing
        Me.due.Top = 0.0!
        Me.due.Width = 0.8271653!
        '
        'title
        '
        Me.title.Height = 0.1968504!
        Me.title.Left = 3.818898!
        Me.title.Name = "title"
        Me.title.Text = Nothing
        Me.title.Top = 0.0!
        Me.title.Width = 3.937007!
        '
        'ISBN
        '
        Me.ISBN.Height = 0.1968504!
        Me.ISBN.Left = 0.6692914!
        Me.ISBN.Name = "ISBN"
        Me.ISBN.Text = Nothing
        Me.ISBN.Top = 0.0!
        Me.ISBN.Width = 1.299213!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanShrink = True
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.ISBN_label})
        Me.GroupHeader1.Height = 0.6458334!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1945538!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 12pt"
        Me.Label1.Text = "Assets on Loan"
        Me.Label1.Top = 0.1181102!
        Me.Label1.Width = 1.64083!
        '
        'Label2
        '
        Me.Label2.Height = 0.1945538!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.0!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label2.Text = "Asset Id"
        Me.Label2.Top = 0.3543308!
        Me.Label2.Width = 0.6299213!
        '
        'Label3
        '
        Me.Label3.Height = 0.1945538!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.047244!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label3.Text = "Borrowed"
        Me.Label3.Top = 0.3543308!
        Me.Label3.Width = 0.8271654!
        '
        'Label4
        '
        Me.Label4.Height = 0.1945538!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 2.953149!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label4.Text = "Due Back"
        Me.Label4.Top = 0.3543308!
        Me.Label4.Width = 0.8271654!
        '
        'Label5
        '
        Me.Label5.Height = 0.1945538!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.818898!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label5.Text = "Title"
        Me.Label5.Top = 0.3543308!
        Me.Label5.Width = 0.7090555!
        '
        'ISBN_label
        '
        Me.ISBN_label.Height = 0.1945538!
        Me.ISBN_label.HyperLink = Nothing
        Me.ISBN_label.Left = 0.6692914!
        Me.ISBN_label.Name = "ISBN_label"
        Me.ISBN_label.Style = "font-size: 9.75pt; font-weight: bold"
        Me.ISBN_label.Text = "ISBN"
        Me.ISBN_label.Top = 0.3543308!
        Me.ISBN_label.Width = 0.9846457!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanShrink = True
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1})
        Me.GroupFooter1.Height = 0.5625!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Line1
        '
        Me.Line1.Height = 9.842217E-05!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.03937008!
        Me.Line1.Width = 7.795275!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.795275!
        Me.Line1.Y1 = 0.03937008!
        Me.Line1.Y2 = 0.0394685!
        '
        'Library_1_personal_on_loan
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795275!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Id, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Borrowed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.due, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ISBN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ISBN_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        Id.Text = ViewSV("asset_id", pos)
        ISBN.Text = ViewSV("ISBN", pos)

        ' The borrowed date is formatted once and used both for the Borrowed box and as the base
        ' for the due date.
        Dim Borrowed_value1 As String = Date_Short_Time(ViewSV("Loan_date", pos))
        ' The value is converted to Integer implicitly, so loan_days must hold a whole number.
        Dim due_days As Integer = ViewSV("loan_days", pos)

        ' The due date is the borrowed date moved on by loan_days, so 14 loan days gives a date 14
        ' days after borrowing. The formatted text is passed back into DateAdd, so it must stay
        ' readable as a date.
        Dim due_value1 As String = Date_Short_Time(DateAdd("d", due_days, Borrowed_value1))

        due.Text = due_value1

        Borrowed.Text = Borrowed_value1
        title.Text = ViewSV("title", pos)


    End Sub


    Private Sub Library_personal_on_loan_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' pos starts at -1 and steps before each read, so the first fetch reads row 0.
        pos = pos + 1

        ' Rows 0 through MaxRowSV are read, inclusive. Setting pos back to -1 at the end lets the
        ' report run again from the first row.
        If pos > MaxRowSV Then
            ' With EOF set, no Detail1 pass runs for this pos, so ViewSV is never asked for the
            ' row past MaxRowSV.
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If
    End Sub

    Private Sub Library_personal_on_loan_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart


        ' The row set is opened once per run, before the first FetchData, for one library and one
        ' person.
        OpenSV("SELECT * FROM [qry_library_on_loan] where [library_id] = " & library_id & " AND [Person_id]=" & pass1 & ";")

    End Sub
End Class
