' Builds a one-section report whose only control is an address text box. For each record,
' FetchData clears the shared fields and passes them with pass14 to Retrieve_Address_by_id. The
' detail Format event then builds the box's text from address1, address2, suburb, postcode and
' family_phone. The other four fields are filled by the call but never printed.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Visitation_Address
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents Address As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' These fields carry one record from FetchData to Detail1_Format. The report raises FetchData
    ''' before it formats the detail section, so Format always sees the current record's values.
    ''' </summary>
    Dim Res_address1 As String
    Dim Res_address2 As String
    Dim Res_suburb As String
    Dim Res_postcode As String
    Dim Res_State As String
    Dim Res_Country As String
    Dim Res_Map As String
    Dim Res_Ref As String
    Dim family_phone As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As New System.Resources.ResourceManager(GetType(Visitation_Address))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Address = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.Address, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Address})
        Me.Detail1.Name = "Detail1"
        Me.Address.CanShrink = True
        Me.Address.Height = 0.218504!
        Me.Address.Left = 0!
        Me.Address.Name = "Address"
        Me.Address.Style = "vertical-align: top"
        Me.Address.Text = "Address"
        Me.Address.Top = 0!
        Me.Address.Width = 5.118111!
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 5.166667!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Address, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' An empty second line is left out to avoid a double space. For example, "1 Main St", "",
        ' "Town", "2000" gives "1 Main St Town 2000".
        If Len(Res_address2) = 0 Then
            Address.Text = Res_address1 & " " & Res_suburb & " " & Res_postcode
        Else
            Address.Text = Res_address1 & " " & Res_address2 & " " & Res_suburb & " " & Res_postcode
        End If
        ' The phone goes on its own line and appears only when one was found.
        If Len(family_phone) > 0 Then
            Address.Text = Address.Text & Carriage_R & "Family Phone: " & family_phone
        End If

    End Sub

    ''' <summary>
    ''' Every field is cleared before the lookup. A field the lookup does not fill then prints empty
    ''' instead of keeping the last record's value.
    ''' </summary>
    Private Sub Visitation_Address_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Res_address1 = ""
        Res_address2 = ""
        Res_suburb = ""
        Res_postcode = ""
        Res_State = ""
        Res_Country = ""
        Res_Map = ""
        Res_Ref = ""
        family_phone = ""

        ' pass14 is the only input. The nine fields after it are passed in the order the call
        ' declares them, so swapping two would print values under the wrong part of the address.
        Call Retrieve_Address_by_id(pass14, Res_address1, Res_address2, Res_suburb, Res_postcode, Res_State, Res_Country, Res_Map, Res_Ref, family_phone)

    End Sub
End Class
