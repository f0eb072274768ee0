''' <summary>
''' Subreport that lists one student's sign-in records, one detail line per record. ReportStart lays
''' out the date and class columns, then rebuilds Master_Table2 from the dataset rows whose
''' Student_id matches the selected Master_Table row. FetchData then moves the shared pos index
''' through Master_Table2 and signals EOF past the last row. Detail1.Format copies the row at pos
''' into the six text boxes. ReportStart must fill Master_Table2 before the first fetch, and Format
''' relies on pos set by the fetch before it.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Students_Records_Sub
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Index of the current Master_Table2 row. A value of -1 means no row is current, and FetchData
    ''' sets it back to -1 at the end so a new run starts from the first row again.
    ''' </summary>
    Dim pos As Integer = -1

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    Protected Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail

    ''' <summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Students_Records_Sub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.R_Date = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.R_Time_Out = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.R_Drop_Off = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.R_Class = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.R_Time_In = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.R_Pick_up = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.R_Date, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Time_Out, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Drop_Off, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Class, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Time_In, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.R_Pick_up, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.R_Date, Me.R_Time_Out, Me.R_Drop_Off, Me.R_Class, Me.R_Time_In, Me.R_Pick_up})
        Me.Detail1.Name = "Detail1"
        '
        'R_Date
        '
        Me.R_Date.CanShrink = True
        Me.R_Date.Height = 0.1979167!
        Me.R_Date.Left = 0!
        Me.R_Date.Name = "R_Date"
        Me.R_Date.Style = "font-size: 9.75pt; font-weight: normal"
        Me.R_Date.Text = "R_Date"
        Me.R_Date.Top = 0!
        Me.R_Date.Width = 0.8661418!
        '
        'R_Time_Out
        '
        Me.R_Time_Out.CanShrink = True
        Me.R_Time_Out.Height = 0.1979167!
        Me.R_Time_Out.Left = 4.606299!
        Me.R_Time_Out.Name = "R_Time_Out"
        Me.R_Time_Out.Style = "font-size: 9.75pt"
        Me.R_Time_Out.Text = "R_Time_Out"
        Me.R_Time_Out.Top = 0!
        Me.R_Time_Out.Width = 0.7874014!
        '
        'R_Drop_Off
        '
        Me.R_Drop_Off.CanShrink = True
        Me.R_Drop_Off.Height = 0.1979167!
        Me.R_Drop_Off.Left = 5.457874!
        Me.R_Drop_Off.Name = "R_Drop_Off"
        Me.R_Drop_Off.Style = "font-size: 9.75pt"
        Me.R_Drop_Off.Text = "R_Drop_Off"
        Me.R_Drop_Off.Top = 0!
        Me.R_Drop_Off.Width = 2.849213!
        '
        'R_Class
        '
        Me.R_Class.CanShrink = True
        Me.R_Class.Height = 0.1979167!
        Me.R_Class.Left = 0.9181103!
        Me.R_Class.Name = "R_Class"
        Me.R_Class.Style = "font-size: 9.75pt"
        Me.R_Class.Text = "R_Class"
        Me.R_Class.Top = 0!
        Me.R_Class.Width = 2.782677!
        '
        'R_Time_In
        '
        Me.R_Time_In.CanShrink = True
        Me.R_Time_In.Height = 0.1979167!
        Me.R_Time_In.Left = 3.740158!
        Me.R_Time_In.Name = "R_Time_In"
        Me.R_Time_In.Style = "font-size: 9.75pt"
        Me.R_Time_In.Text = "R_Time_In"
        Me.R_Time_In.Top = 0!
        Me.R_Time_In.Width = 0.7874017!
        '
        'R_Pick_up
        '
        Me.R_Pick_up.CanShrink = True
        Me.R_Pick_up.Height = 0.1979167!
        Me.R_Pick_up.Left = 8.346457!
        Me.R_Pick_up.Name = "R_Pick_up"
        Me.R_Pick_up.Style = "font-size: 9.75pt"
        Me.R_Pick_up.Text = "R_Pick_Up"
        Me.R_Pick_up.Top = 0!
        Me.R_Pick_up.Width = 2.849212!
        '
        'Students_Records_Sub
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 11.22047!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.R_Date, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Time_Out, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Drop_Off, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Class, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Time_In, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.R_Pick_up, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents R_Date As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents R_Time_Out As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents R_Drop_Off As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents R_Class As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents R_Time_In As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents R_Pick_up As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub Directory_family_details_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' When pass28 is -1, the date and class columns swap places: class moves to the left edge
        ' and the date moves to the right of it.
        If Startup_Shutdown.pass28 = -1 Then
            R_Date.Left = CmToInch(7.2)
            R_Class.Left = 0
        Else
            R_Date.Left = 0
            R_Class.Left = CmToInch(2.332)
        End If


        ' Clearing and resetting first lets the report run again, because Columns.Add fails on a
        ' column name that already exists.
        Master_Table2.Columns.Clear()
        Master_Table2.Reset()
        Master_Table2.Columns.Add("R_Date", GetType(System.String))
        Master_Table2.Columns.Add("R_Class", GetType(System.String))
        Master_Table2.Columns.Add("R_Time_In", GetType(System.String))
        Master_Table2.Columns.Add("R_Time_out", GetType(System.String))
        Master_Table2.Columns.Add("R_Drop_Off", GetType(System.String))
        Master_Table2.Columns.Add("R_Pickup", GetType(System.String))

        Dim WS_Time_In As String = ""

        Dim WS_Time_Out As String = ""
        ' The student is taken from the Master_Table row at Class_Room_Report_Position, and its
        ' Student_Id filters the record rows below.
        Dim sel_pos As Integer = Class_Room_Report_Position
        Dim Stud_Id As Integer = Master_Table.Rows(sel_pos).Item("Student_Id")

        ' Mode 1 reads from Dtset_S_V and every other mode reads from Dtset_S_V2. Both branches
        ' fill the same six columns in the same way.
        If CInt(Master_Table.Rows(sel_pos).Item("mode")) = 1 Then   ' new
            Dim table = Dtset_S_V.Tables(0)
            Dim RowsA() As DataRow
            ' Builds a filter such as "Student_id=42". If no rows match, Master_Table2 stays empty
            ' and the first FetchData call ends the report.
            RowsA = table.Select("Student_id=" & Stud_Id)
            For Each dr As DataRow In RowsA


                Dim WS_Date As String = Date_Short_Time(Mrow(dr, "Sign_Date"))
                Dim Class_G As String = Mrow(dr, "Class_G")

                Return_Time_Hr_MM(Mrow(dr, "Sign_In"), WS_Time_In)
                Return_Time_Hr_MM(Mrow(dr, "Sign_Out"), WS_Time_Out)

                Dim pickup As String = Mrow(dr, "Pickup_In")
                Dim dropoff As String = Mrow(dr, "Pickup_out")

                ' Values are placed by position, so their order must match the order in which the
                ' columns were added above.
                Master_Table2.Rows.Add(WS_Date, Class_G, WS_Time_In, WS_Time_Out, pickup, dropoff)
            Next

        Else
            Dim table = Dtset_S_V2.Tables(0)
            Dim RowsA() As DataRow
            RowsA = table.Select("Student_id=" & Stud_Id)
            For Each dr As DataRow In RowsA


                Dim WS_Date As String = Date_Short_Time(Mrow(dr, "Sign_Date"))
                Dim Class_G As String = Mrow(dr, "Class_G")

                Return_Time_Hr_MM(Mrow(dr, "Sign_In"), WS_Time_In)
                Return_Time_Hr_MM(Mrow(dr, "Sign_Out"), WS_Time_Out)

                Dim pickup As String = Mrow(dr, "Pickup_In")
                Dim dropoff As String = Mrow(dr, "Pickup_out")

                Master_Table2.Rows.Add(WS_Date, Class_G, WS_Time_In, WS_Time_Out, pickup, dropoff)
            Next
        End If

    End Sub

    Private Sub Directory_family_details_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' With two rows, the fetches give pos 0 and 1 with EOF False. The third fetch gives 2,
        ' which is greater than 1, so EOF is set and pos returns to -1.
        pos += 1

        If pos > Master_Table2.Rows.Count - 1 Then
            eArgs.EOF = True
            pos = -1
        Else
            eArgs.EOF = False
        End If

    End Sub
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

        ' Blanking first keeps the designer placeholder text from printing when no row is current.
        R_Date.Text = ""
        R_Class.Text = ""
        R_Time_In.Text = ""
        R_Drop_Off.Text = ""
        R_Time_Out.Text = ""
        R_Pick_up.Text = ""

        ' Guards against indexing row -1 after FetchData has reset pos.
        If pos <> -1 Then
            R_Date.Text = Master_Table2.Rows(pos).Item("R_Date").ToString
            R_Class.Text = Master_Table2.Rows(pos).Item("R_Class").ToString
            R_Time_In.Text = Master_Table2.Rows(pos).Item("R_Time_In").ToString
            R_Time_Out.Text = Master_Table2.Rows(pos).Item("R_Time_out").ToString
            R_Drop_Off.Text = Master_Table2.Rows(pos).Item("R_Drop_Off").ToString
            R_Pick_up.Text = Master_Table2.Rows(pos).Item("R_Pickup").ToString

        End If

    End Sub

End Class
