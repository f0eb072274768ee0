' Builds an unbound ActiveReports section report that counts, for each flexi field, how many
' people in the loaded master list are tagged on it. ReportStart does all the work up front: it
' loads the flexi list and the tagged records, fills three parallel group arrays, marks which
' master rows were matched and derives the with and without totals. FetchData then walks the group
' arrays through the shared pos index, and Detail1_Format prints the entry at pos, so the arrays
' must be complete before the first fetch. The report header shows the overall totals from
' ReportStart.
Imports GrapeCity.ActiveReports.Extensibility
Imports System.IO
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Public Class Analysis_Flexi_Field_Tagged

    Inherits GrapeCity.ActiveReports.SectionReport

    ' tell if what group is being looked at
    Dim pos As Integer = -1
    ''' <summary>
    ''' Group_Name, Group_ID and Group_Count are parallel arrays: index y in each describes the same
    ''' flexi field, and they are always grown together, so their upper bounds stay equal for
    ''' FetchData and Detail1_Format.
    ''' </summary>
    Dim Group_Name() As String
    Dim Group_ID() As Integer
    Dim Group_Count() As Integer
    ''' <summary>
    ''' Number of rows in Master_Table; the base for every percentage on the report.
    ''' </summary>
    Dim Total_Found As Integer

    ''' <summary>
    ''' One flag per Master_Table row, set to 1 once that row is tagged on any unsuppressed flexi
    ''' field.
    ''' </summary>
    Dim Individual_Group_Active() As Integer
    Dim People_without_group As Integer
    Dim People_with_group As Integer

    Private Sub PC_Analysis_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' ReDim to -1 leaves empty arrays with UBound -1, so a second run starts clean and the
        ' loops over UBound(Group_ID) are skipped until a group is added.
        ReDim Group_Name(-1)
        ReDim Group_ID(-1)
        ReDim Group_Count(-1)

        Dim mid_table As Integer
        Dim swap As Integer
        Dim access_id As Integer
        Dim search_var As Integer

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)

        ''''''''''''''''''''''''''''''''''''''
        ' open up the listing of groups that are active
        If pass3 = -1 Then
            ' With pass3 = -1 the query's own order is used; otherwise rows are sorted by flexi,
            ' and that order becomes the order of the detail rows, because groups are appended as
            ' the flexi list is read.
            OpenSV("qry_flexi_list")
        Else
            OpenSV("SELECT * FROM qry_flexi_list ORDER BY flexi;")
        End If
        ' gather the detail desired and type to be created
        Report_DB(New String(0) {"qry_flexi_all"}, New String(0) {"XX"})
        ' find the amount of people found to guide you to the most fit
        Total_Found = Master_Table.Rows.Count

        ' The upper bound is Total_Found, giving one spare slot; indexes 0 to Count - 1 match
        ' Master_Table rows and all start at 0.
        ReDim Individual_Group_Active(Total_Found)
        ' cycle through the people to find out what they are in
        For k = 0 To MaxRowSV
            mid_table = ViewSV("flexi_id", k)
            ' A nonzero result skips the flexi field entirely: it gets no group entry and its
            ' people are not counted.
            If Suppress_flexi_check(mid_table) = 0 Then
                swap = 0
                ' cycle through the family members to get all their attached records
                For Each fam_row In Family_Table_Data("XX", "flexi_id=" & mid_table)
                    ' populate a int with the person id for quicker processing
                    access_id = Mrow(fam_row, "person_id")


                    ' the flexi field is a boolean field, cycle through the people to find if they have a group attached
                    If Mrow(fam_row, "flexi_tagged") = True Then
                        ' extra easier to follow view to the master file to get the list
                        For x = 0 To (Master_Table.Rows.Count - 1)
                            ' Column index 3 of the master row is compared with person_id; the
                            ' Exit For below means only the first matching row is used.
                            If Master_Table.Rows(x).Item(3) = access_id Then
                                ' Called for every tagged match, so a person tagged on three flexi
                                ' fields is passed three times.
                                Add_To_Email_SMS_Transfer_List(500, x)
                                search_var = 0
                                For y = 0 To UBound(Group_ID)
                                    If Group_ID(y) = mid_table Then
                                        ' count them against the group already on the listing
                                        Individual_Group_Active(x) = 1
                                        ' A person tagged on two flexi fields adds one to each
                                        ' group's count but sets only one flag, so group counts
                                        ' can sum to more than People_with_group.
                                        Group_Count(y) = Group_Count(y) + 1
                                        search_var = -1
                                        Exit For
                                    End If
                                Next
                                ' search_var still 0 means this flexi has no entry yet, so a new
                                ' one is appended with a count of 1.
                                If search_var = 0 Then

                                    ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                                    ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                                    ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                                    Group_ID(Group_ID.GetUpperBound(0)) = mid_table
                                    Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("flexi", k)
                                    Group_Count(Group_Count.GetUpperBound(0)) = 1
                                    Individual_Group_Active(x) = 1
                                End If
                                Exit For
                            End If
                        Next
                    End If
                Next
                ' swap is set to 0 above and not changed inside the loop, so this block runs for
                ' every unsuppressed flexi field.
                If swap = 0 Then
                    ' add them to the listing since they do not appear to be on the listing
                    search_var = 0
                    For y = 0 To UBound(Group_ID)
                        If Group_ID(y) = mid_table Then
                            search_var = -1
                            Exit For
                        End If
                    Next
                    ' Appends a flexi field that had no tagged match; ReDim Preserve leaves its
                    ' new Group_Count slot at 0, so it still prints with a count of 0.
                    If search_var = 0 Then
                        ' add them to the listing since they do not appear to be on the listing
                        ReDim Preserve Group_ID(UBound(Group_ID) + 1)
                        ReDim Preserve Group_Name(UBound(Group_Name) + 1)
                        ReDim Preserve Group_Count(UBound(Group_Count) + 1)
                        Group_ID(Group_ID.GetUpperBound(0)) = mid_table
                        Group_Name(Group_Name.GetUpperBound(0)) = ViewSV("flexi", k)
                    End If
                End If
            End If
        Next
        ' give the final calculation based on whether they attached to a group or not
        People_with_group = 0
        For x = 0 To (Master_Table.Rows.Count - 1)
            If Individual_Group_Active(x) = 1 Then
                People_with_group = People_with_group + 1
            End If

        Next
        ' Example: 10 master rows with 4 flagged gives People_with_group = 4 and
        ' People_without_group = 6.
        People_without_group = Total_Found - People_with_group

    End Sub

    ''' <summary>
    ''' Each fetch advances pos by one group; the report prints one detail row per group array
    ''' entry.
    ''' </summary>
    Private Sub PC_Analysis_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Set the eofARgument to True to indicate that there is no more data to add
        ' to the report
        ' increase pointer
        pos = pos + 1
        ' cycle through until you are done with the groups
        If pos > UBound(Group_ID) Then
            ' With no groups UBound is -1, so the first fetch (pos 0) ends the data at once and no
            ' detail rows print.
            eArgs.EOF = True
            ' Resetting pos lets the report be run again from the first group.
            pos = -1
            Exit Sub
        End If

        eArgs.EOF = False

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format

        ' Page numbering is delegated to the shared helper on every page footer.
        Report_Page_Number(Page_Number, Me)

    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint

        ' Fills the title, logo and header line just before the report header prints.
        Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

        ' pos is -1 before the first fetch and after the end, so the fields are blanked instead of
        ' indexing the arrays.
        If pos > -1 Then
            Total.Text = Group_Count(pos)

            ' Deliver the information received
            Group_Active.Text = Group_Name(pos)

            ' The percentage is taken against all people found, not against the tagged people
            ' only.
            Percentage.Text = Percentage_Calc(Group_Count(pos), Total_Found)
        Else
            Total.Text = ""
            ' Deliver the information received
            Group_Active.Text = ""
            Percentage.Text = ""

        End If

    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format

        ' These totals are set in ReportStart, which must have run before the header formats.
        R_Total.Text = Total_Found
        ' Example: 4 of 10 people shows the count 4 followed by Percentage_Calc(4, 10) in
        ' brackets.
        r_With.Text = People_with_group & " (" & Percentage_Calc(People_with_group, Total_Found) & "%)"
        R_Without.Text = People_without_group & " (" & Percentage_Calc(People_without_group, Total_Found) & "%)"

    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' The detail section is set to two columns in InitializeComponent, so group rows flow down and
    ''' across the page.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Analysis_Flexi_Field_Tagged))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Group_Active = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Alpha_Label = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Percentage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Report_Name = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Logo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Header_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.R_Total = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.r_With = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.R_Without = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.Page_Number = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.thin_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.thick_line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Footer_vision = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.Group_Active, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Percentage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r_With, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Without, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.ColumnCount = 2
        Me.Detail1.ColumnSpacing = 0.07874016!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Group_Active, Me.Total, Me.Alpha_Label, Me.Percentage})
        Me.Detail1.Height = 1.052083!
        Me.Detail1.Name = "Detail1"
        '
        'Group_Active
        '
        Me.Group_Active.Height = 0.1968504!
        Me.Group_Active.Left = 0!
        Me.Group_Active.Name = "Group_Active"
        Me.Group_Active.Text = "Group Active"
        Me.Group_Active.Top = 0.003937008!
        Me.Group_Active.Width = 2.379528!
        '
        'Total
        '
        Me.Total.CanShrink = True
        Me.Total.Height = 0.1968504!
        Me.Total.Left = 2.448032!
        Me.Total.Name = "Total"
        Me.Total.Style = "text-align: right"
        Me.Total.Text = "Total"
        Me.Total.Top = 0.003937008!
        Me.Total.Width = 0.598032!
        '
        'Alpha_Label
        '
        Me.Alpha_Label.Height = 0.1968504!
        Me.Alpha_Label.Left = 0.0452756!
        Me.Alpha_Label.Name = "Alpha_Label"
        Me.Alpha_Label.Text = "Alpha_Label_hidden"
        Me.Alpha_Label.Top = 0.4374016!
        Me.Alpha_Label.Visible = False
        Me.Alpha_Label.Width = 2.202363!
        '
        'Percentage
        '
        Me.Percentage.CanShrink = True
        Me.Percentage.Height = 0.1968504!
        Me.Percentage.Left = 3.083465!
        Me.Percentage.Name = "Percentage"
        Me.Percentage.Style = "text-align: right"
        Me.Percentage.Text = "Percentage"
        Me.Percentage.Top = 0!
        Me.Percentage.Width = 0.598032!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.CanShrink = True
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Title, Me.Report_Name, Me.Logo, Me.Header_line, Me.Label1, Me.Label2, Me.Label3, Me.R_Total, Me.r_With, Me.R_Without, Me.Line2})
        Me.ReportHeader1.Height = 1.302083!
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
        Me.Title.Width = 6.150394!
        '
        'Report_Name
        '
        Me.Report_Name.CanShrink = True
        Me.Report_Name.Height = 0.2594488!
        Me.Report_Name.Left = 0!
        Me.Report_Name.Name = "Report_Name"
        Me.Report_Name.Style = "font-size: 15.75pt; font-style: normal"
        Me.Report_Name.Text = "Flexi Field Tagged Analysis"
        Me.Report_Name.Top = 0!
        Me.Report_Name.Width = 6.150394!
        '
        'Logo
        '
        Me.Logo.Height = 0.4972441!
        Me.Logo.HyperLink = Nothing
        Me.Logo.ImageData = Nothing
        Me.Logo.Left = 6.214567!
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
        Me.Header_line.Top = 0.5511811!
        Me.Header_line.Width = 7.795275!
        Me.Header_line.X1 = 0!
        Me.Header_line.X2 = 7.795275!
        Me.Header_line.Y1 = 0.5511811!
        Me.Header_line.Y2 = 0.5511811!
        '
        'Label1
        '
        Me.Label1.Height = 0.1771654!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Total People Found:"
        Me.Label1.Top = 0.6031497!
        Me.Label1.Width = 1.301968!
        '
        'Label2
        '
        Me.Label2.Height = 0.1771653!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 2.247638!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "text-align: right"
        Me.Label2.Text = "People with Tag:"
        Me.Label2.Top = 0.6031497!
        Me.Label2.Width = 1.575198!
        '
        'Label3
        '
        Me.Label3.Height = 0.1771653!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 4.968898!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "text-align: right"
        Me.Label3.Text = "People without Tag:"
        Me.Label3.Top = 0.6031497!
        Me.Label3.Width = 1.739371!
        '
        'R_Total
        '
        Me.R_Total.Height = 0.1771653!
        Me.R_Total.HyperLink = Nothing
        Me.R_Total.Left = 1.371653!
        Me.R_Total.Name = "R_Total"
        Me.R_Total.Style = ""
        Me.R_Total.Text = "Total"
        Me.R_Total.Top = 0.6031497!
        Me.R_Total.Width = 0.7578743!
        '
        'r_With
        '
        Me.r_With.Height = 0.1771653!
        Me.r_With.HyperLink = Nothing
        Me.r_With.Left = 3.874803!
        Me.r_With.Name = "r_With"
        Me.r_With.Style = ""
        Me.r_With.Text = "Total"
        Me.r_With.Top = 0.6031497!
        Me.r_With.Width = 1.018504!
        '
        'R_Without
        '
        Me.R_Without.Height = 0.1771653!
        Me.R_Without.HyperLink = Nothing
        Me.R_Without.Left = 6.770866!
        Me.R_Without.Name = "R_Without"
        Me.R_Without.Style = ""
        Me.R_Without.Text = "Total"
        Me.R_Without.Top = 0.6031497!
        Me.R_Without.Width = 0.9204726!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.780315!
        Me.Line2.Width = 7.795278!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.795278!
        Me.Line2.Y1 = 0.780315!
        Me.Line2.Y2 = 0.780315!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.CanShrink = True
        Me.ReportFooter1.Height = 0.0!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'PageHeader1
        '
        Me.PageHeader1.CanShrink = True
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label4, Me.Label5, Me.Label6, Me.Label7, Me.Line3, Me.Label8})
        Me.PageHeader1.Height = 0.4375!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Label4
        '
        Me.Label4.Height = 0.1771653!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 2.634646!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "text-align: right"
        Me.Label4.Text = "Amount"
        Me.Label4.Top = 0!
        Me.Label4.Width = 0.5204728!
        '
        'Label5
        '
        Me.Label5.Height = 0.1771653!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 3.453544!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "text-align: right"
        Me.Label5.Text = "%"
        Me.Label5.Top = 0!
        Me.Label5.Width = 0.1972444!
        '
        'Label6
        '
        Me.Label6.Height = 0.1771653!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 6.583071!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: right"
        Me.Label6.Text = "Amount"
        Me.Label6.Top = 0!
        Me.Label6.Width = 0.5204728!
        '
        'Label7
        '
        Me.Label7.Height = 0.1771653!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 7.433072!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = "text-align: right"
        Me.Label7.Text = "%"
        Me.Label7.Top = 0!
        Me.Label7.Width = 0.166142!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.2047244!
        Me.Line3.Width = 7.795278!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 7.795278!
        Me.Line3.Y1 = 0.2047244!
        Me.Line3.Y2 = 0.2047244!
        '
        'Label8
        '
        Me.Label8.Height = 0.1771653!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.01023622!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = "text-align: left"
        Me.Label8.Text = "Flexi Field"
        Me.Label8.Top = 0!
        Me.Label8.Width = 1.541339!
        '
        'PageFooter1
        '
        Me.PageFooter1.CanShrink = True
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Page_Number, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Line1, Me.Label9})
        Me.PageFooter1.Height = 1.052083!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Page_Number
        '
        Me.Page_Number.Height = 0.1979167!
        Me.Page_Number.HyperLink = Nothing
        Me.Page_Number.Left = 7.214174!
        Me.Page_Number.Name = "Page_Number"
        Me.Page_Number.Style = "font-size: 8.25pt; text-align: right"
        Me.Page_Number.Text = "Page:"
        Me.Page_Number.Top = 0.3566929!
        Me.Page_Number.Width = 0.5811024!
        '
        'thin_line
        '
        Me.thin_line.Height = 0!
        Me.thin_line.Left = 0!
        Me.thin_line.LineWeight = 1.0!
        Me.thin_line.Name = "thin_line"
        Me.thin_line.Top = 0.3173229!
        Me.thin_line.Width = 7.795275!
        Me.thin_line.X1 = 0!
        Me.thin_line.X2 = 7.795275!
        Me.thin_line.Y1 = 0.3173229!
        Me.thin_line.Y2 = 0.3173229!
        '
        'thick_line
        '
        Me.thick_line.Height = 0!
        Me.thick_line.Left = 0!
        Me.thick_line.LineWeight = 3!
        Me.thick_line.Name = "thick_line"
        Me.thick_line.Top = 0.3566929!
        Me.thick_line.Width = 7.795275!
        Me.thick_line.X1 = 0!
        Me.thick_line.X2 = 7.795275!
        Me.thick_line.Y1 = 0.3566929!
        Me.thick_line.Y2 = 0.3566929!
        '
        'Footer_vision
        '
        Me.Footer_vision.CanShrink = True
        Me.Footer_vision.Height = 0.1968504!
        Me.Footer_vision.Left = 0!
        Me.Footer_vision.Name = "Footer_vision"
        Me.Footer_vision.Style = "font-size: 9.75pt; font-style: normal"
        Me.Footer_vision.Text = "Vision"
        Me.Footer_vision.Top = 0.3885826!
        Me.Footer_vision.Width = 7.214174!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0!
        Me.Line1.Width = 7.795278!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.795278!
        Me.Line1.Y1 = 0!
        Me.Line1.Y2 = 0!
        '
        'Label9
        '
        Me.Label9.Height = 0.1875001!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 0.08333334!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "This report is for ONLY giving statistics of those people who have a tagged atta" &
    "ched to their Flexi Field"
        Me.Label9.Top = 0.0625!
        Me.Label9.Width = 7.608007!
        '
        'Analysis_Flexi_Field_Tagged
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.795278!
        Me.Script = vbCrLf & vbCrLf & vbCrLf & vbCrLf
        Me.ScriptLanguage = "VB.NET"
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-" &
            "size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "He" &
            "ading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Group_Active, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Alpha_Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Percentage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Report_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r_With, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Without, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Page_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Footer_vision, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Group_Active, Total and Percentage are filled per group in Detail1_Format; their designer
    ''' text is only placeholder content.
    ''' </summary>
    Private WithEvents Group_Active As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
    Private WithEvents Percentage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' R_Total, r_With and R_Without receive the overall totals in ReportHeader1_Format.
    ''' </summary>
    Private WithEvents R_Total As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents r_With As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents R_Without As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label

End Class
