' Builds a printed list of the assets reserved by one person, with one detail row per asset under
' a header of column labels and above a footer line. ReportStart gathers the Dummy_Key values of
' every row in the first table of Dtset_S_V2 whose Person_id equals pass1. FetchData then walks
' those keys one per call through pos, looks each key up with LRow2 and fills the detail text
' boxes. ReportStart must run before the first FetchData, because F_key is only created there.
Imports GrapeCity.ActiveReports
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Library_2_personal_reserved
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' This starts at -1 because the first FetchData adds 1 before reading, giving index 0.
    ''' </summary>
    Private pos As Integer = -1       ' Store Array Position
    ''' <summary>
    ''' Holds the Dummy_Key of each selected row in Select order. FetchData reads it at index pos,
    ''' so its upper bound decides how many detail rows print.
    ''' </summary>
    Private F_key() As Integer

    ''' <summary>
    ''' InitializeComponent creates every section and control, so the WithEvents fields below stay
    ''' Nothing until this constructor has run.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Library_2_personal_reserved))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Id = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.status_t = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.sms = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ISBN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.email = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.phone = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ISBN_label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        CType(Me.Id, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.status_t, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ISBN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.phone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ISBN_label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Id, Me.status_t, Me.sms, Me.title, Me.ISBN, Me.email, Me.phone})
        Me.Detail1.Height = 0.5614337!
        Me.Detail1.Name = "Detail1"
        '
        'Id
        '
        Me.Id.Height = 0.1968504!
        Me.Id.Left = 0.0!
        Me.Id.Name = "Id"
        Me.Id.Text = Nothing
        Me.Id.Top = 0.0!
        Me.Id.Width = 0.5905511!
        '
        'status_t
        '
        Me.status_t.Height = 0.1968504!
        Me.status_t.Left = 2.007874!
        Me.status_t.Name = "status_t"
        Me.status_t.Text = Nothing
        Me.status_t.Top = 0.0!
        Me.status_t.Width = 0.6692912!
        '
        'sms
        '
        Me.sms.Height = 0.1968504!
        Me.sms.Left = 2.804331!
        Me.sms.Name = "sms"
        Me.sms.Style = "text-align: left"
        Me.sms.Text = Nothing
        Me.sms.Top = 0.0!
        Me.sms.Width = 0.8271653!
        '
        'title
        '
        Me.title.Height = 0.1968504!
        Me.title.Left = 5.433071!
        Me.title.Name = "title"
        Me.title.Text = Nothing
        Me.title.Top = 0.0!
        Me.title.Width = 2.637796!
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
        'email
        '
        Me.email.Height = 0.1968504!
        Me.email.Left = 3.710237!
        Me.email.Name = "email"
        Me.email.Text = Nothing
        Me.email.Top = 0.0!
        Me.email.Width = 0.8271653!
        '
        'phone
        '
        Me.phone.Height = 0.1968504!
        Me.phone.Left = 4.575985!
        Me.phone.Name = "phone"
        Me.phone.Text = Nothing
        Me.phone.Top = 0.0!
        Me.phone.Width = 0.8271653!
        '
        'Label1
        '
        Me.Label1.Height = 0.1945538!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 1.117587E-08!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 12pt"
        Me.Label1.Text = "Assets Reserved"
        Me.Label1.Top = 0.0!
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
        Me.Label2.Top = 0.2362206!
        Me.Label2.Width = 0.6299213!
        '
        'Label3
        '
        Me.Label3.Height = 0.1945538!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 1.968504!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label3.Text = "Status"
        Me.Label3.Top = 0.2362206!
        Me.Label3.Width = 0.7086615!
        '
        'Label4
        '
        Me.Label4.Height = 0.1945538!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 2.804331!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label4.Text = "SMS"
        Me.Label4.Top = 0.2362206!
        Me.Label4.Width = 0.8267714!
        '
        'Label5
        '
        Me.Label5.Height = 0.1945538!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 5.433073!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label5.Text = "Title"
        Me.Label5.Top = 0.2362206!
        Me.Label5.Width = 0.7090555!
        '
        'ISBN_label
        '
        Me.ISBN_label.Height = 0.1945538!
        Me.ISBN_label.HyperLink = Nothing
        Me.ISBN_label.Left = 0.6692917!
        Me.ISBN_label.Name = "ISBN_label"
        Me.ISBN_label.Style = "font-size: 9.75pt; font-weight: bold"
        Me.ISBN_label.Text = "ISBN"
        Me.ISBN_label.Top = 0.2362206!
        Me.ISBN_label.Width = 0.9846458!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanShrink = True
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.ISBN_label, Me.Label1, Me.Label6, Me.Label7})
        Me.GroupHeader1.Height = 0.6041667!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Label6
        '
        Me.Label6.Height = 0.1945538!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 3.710237!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label6.Text = "Email"
        Me.Label6.Top = 0.2362206!
        Me.Label6.Width = 0.8267716!
        '
        'Label7
        '
        Me.Label7.Height = 0.1945538!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 4.575985!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "font-size: 9.75pt; font-weight: bold"
        Me.Label7.Text = "Phone"
        Me.Label7.Top = 0.2362206!
        Me.Label7.Width = 0.8267716!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.CanShrink = True
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1})
        Me.GroupFooter1.Height = 0.4895833!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Line1
        '
        Me.Line1.Height = 9.842217E-05!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.03937008!
        Me.Line1.Width = 7.795278!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.795278!
        Me.Line1.Y1 = 0.03937008!
        Me.Line1.Y2 = 0.0394685!
        '
        'Library_2_personal_reserved
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.070868!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Id, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.status_t, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ISBN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.phone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ISBN_label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Each header label shares its Left value with the matching detail box so that the columns
    ''' line up, for example the Email label and the email box both at 3.710237 inches.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Id As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents status_t As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents sms As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ISBN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents email As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents phone As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents ISBN_label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Has no body, so the header prints exactly as InitializeComponent laid it out.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

    End Sub

    Private Sub Library_personal_reserved_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' EOF starts False on every call, so each call yields one more detail row until the key
        ' list runs out.
        eArgs.EOF = False  ' Override Auto EOF (End Of File) Answer
        ' With three keys (UBound 2), the first three calls move pos to 0, 1 and 2 and print those
        ' rows. The fourth call moves pos to 3, which is past 2, so the report ends.
        pos += 1    ' Advance the Array

        ' Check If on Last Line

        If pos > UBound(F_key) Then

            ' Override Auto EOF (End Of File) Answer

            eArgs.EOF = True

            ' Back to -1 so a second run of the report starts again at the first key.
            pos = -1   ' reset position

        Else

            ' Declare a Row of the Datatable
            Dim L_row = LRow2("dummy_key =" & F_key(pos))

            ' Only the first row that matches the key is printed.
            If L_row.length > 0 Then

                Id.Text = Vrow(L_row(0).Item("asset_id"))
                ISBN.Text = Vrow(L_row(0).Item("ISBN"))
                title.Text = Vrow(L_row(0).Item("title"))

                ' The email, SMS and phone columns each go through Date_Short_Time, and the length
                ' tests below pick either the result or "No".
                Dim C_date = Date_Short_Time(Vrow(L_row(0).Item("email_sent")))
                Dim V_date = Date_Short_Time(Vrow(L_row(0).Item("sms_sent")))
                Dim P_date = Date_Short_Time(Vrow(L_row(0).Item("phone_call")))


                ' An empty formatted date means no email was sent, so "No" prints in its place.
                If Len(C_date) > 0 Then
                    email.Text = C_date
                Else
                    email.Text = "No"
                End If

                If Len(V_date) > 0 Then
                    sms.Text = V_date
                Else
                    sms.Text = "No"
                End If

                If Len(P_date) > 0 Then
                    phone.Text = P_date
                Else
                    phone.Text = "No"
                End If

                ' Status codes 1 to 6 map to shelf states; any other code leaves the box empty.
                status_t.Text = ""
                ' Reads the status column through Vrow before the integer cases compare it.
                Select Case Vrow(L_row(0).Item("status"))

                    Case 1
                        status_t.Text = "On Shelf"

                    Case 2
                        status_t.Text = "On Loan"

                    Case 3
                        status_t.Text = "On Hold"

                    Case 4
                        status_t.Text = "In Repair"

                    Case 5
                        status_t.Text = "Lost"

                    Case 6
                        status_t.Text = "Archived"

                End Select

            End If

        End If

    End Sub

    Private Sub Library_personal_reserved_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart


        ' An empty array has UBound -1, so a person with no matching rows ends the report on the
        ' first fetch, with no detail rows.
        ReDim F_key(-1)

        ' The filter is built by joining strings, so a pass1 of 42 gives "Person_id=42". This
        ' means pass1 must hold the person's id before the report starts.
        Dim Selected_Rows As DataRow() = Dtset_S_V2.Tables(0).Select("Person_id=" & pass1)

        For Each row In Selected_Rows

            ' The array grows by one slot per matching row, so the keys keep the order the Select
            ' returned them in.
            ReDim Preserve F_key(UBound(F_key) + 1)
            ' Stores the key that FetchData later puts into its "dummy_key =" filter, so both must
            ' name the same column values.
            F_key(UBound(F_key)) = Mrow(row, "Dummy_Key")

        Next
    End Sub

    ''' <summary>
    ''' Has no body, because FetchData already sets every detail box's text before the row is
    ''' formatted.
    ''' </summary>
    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

    End Sub
End Class
