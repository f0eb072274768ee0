' Prints one detail row per record of the "tbl_security" table, showing the user name, optionally
' a password, and a "Y" or blank flag for each numbered area column. ReportStart sets up an A4
' landscape page, fills the header text and calls OpenSV to load the table. FetchData and
' Detail1_Format then take turns on each record and share the row counter pos. Format advances pos
' and reads that row through ViewSE, while FetchData ends the data stream once pos reaches
' MaxRowSV and sets pos back to -1. Values are read only through ViewSE(column, row), so the row
' index must be kept in step with what OpenSV loaded.
Partial Public Class Security_Report_Display2
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Labels l35 through l41 receive area flags in Detail1_Format; the other declared controls are
    ''' not written to by the code here.
    ''' </summary>
    Private WithEvents l35 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l36 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l37 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l38 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l39 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l40 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l42 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l43 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l44 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l45 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents CrossSectionLine49 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Barcode43 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode21 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode22 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode23 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode24 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode25 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode26 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode27 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode28 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode29 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode30 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode31 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox31 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox32 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox33 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode44 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents Barcode45 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox45 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode32 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox34 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode33 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode34 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox36 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode35 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox37 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode36 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox38 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode37 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox39 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode38 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox40 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode39 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox41 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode40 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox42 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode41 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox43 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Barcode42 As GrapeCity.ActiveReports.SectionReportModel.Barcode
    Private WithEvents TextBox44 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Runs once per record, after FetchData has let it through. When pos enters at -1 and MaxRowSV
    ''' is 2, the calls format rows 0, 1 and 2 before FetchData signals EOF. MaxRowSV therefore acts
    ''' as the last row index, not as a count.
    ''' </summary>
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' pos is shared with FetchData and Security_Check, so it must be advanced before any
        ' ViewSE read on this row.
        pos = pos + 1
        ' This guard protects against pos running past the last row. It hides the report objects
        ' and returns before any label is filled, so no row beyond MaxRowSV is read.
        If pos > MaxRowSV Then
            Make_All_Objects_Invisible(Me)
            Exit Sub   'done with report
        Else
        End If
        User_Name.Text = ViewSE("UserName", pos)
        ' In VB, True equals -1, so the password column is printed only when pass1 holds that
        ' value; otherwise Password keeps its design-time text.
        If pass1 = -1 Then
            ' The stored value is passed through password_encrypt with mode argument 1 before
            ' being shown.
            Password.Text = password_encrypt(ViewSE("passwrd", pos), 1)
        Else
        End If
        ' Each label is bound to one fixed area number, and the numbers are not in label order.
        ' This line-by-line mapping is the only place that records which label shows which area
        ' column, so moving a label on the layout means changing its number here.
        l1.Text = Security_Check(64)
        l2.Text = Security_Check(14)
        l3.Text = Security_Check(11)
        l4.Text = Security_Check(16)
        l5.Text = Security_Check(17)
        l6.Text = Security_Check(18)
        l7.Text = Security_Check(12)
        l8.Text = Security_Check(67)
        l9.Text = Security_Check(73)
        l14.Text = Security_Check(49)
        l15.Text = Security_Check(50)
        l16.Text = Security_Check(51)
        l17.Text = Security_Check(53)
        l18.Text = Security_Check(54)
        l19.Text = Security_Check(56)
        l20.Text = Security_Check(57)
        l21.Text = Security_Check(58)
        l22.Text = Security_Check(59)
        l23.Text = Security_Check(32)
        l24.Text = Security_Check(60)
        l25.Text = Security_Check(39)
        l26.Text = Security_Check(61)
        l27.Text = Security_Check(40)
        l30.Text = Security_Check(20)
        l31.Text = Security_Check(19)
        l32.Text = Security_Check(27)
        l33.Text = Security_Check(28)
        l34.Text = Security_Check(37)
        l35.Text = Security_Check(42)
        l36.Text = Security_Check(43)
        l37.Text = Security_Check(69)
        l38.Text = Security_Check(21)
        l39.Text = Security_Check(22)
        l40.Text = Security_Check(23)
        l41.Text = Security_Check(33)
    End Sub
    ''' <summary>
    ''' Builds the column name from x: Str(64) gives " 64" with a leading space, Trim removes it,
    ''' and the result is "area64". It then reads that column for the current pos row.
    ''' </summary>
    Public Function Security_Check(ByVal x As Integer) As String
        ' Val returns a Double, and True converts to -1 in this comparison. So only a value whose
        ' leading number is -1 yields "Y". Values such as "0", "1", empty text or non-numeric text
        ' all yield "".
        If Val(ViewSE("area" & Trim(Str(x)), pos)) = True Then
            Security_Check = "Y"
        Else
            Security_Check = ""
        End If
    End Function

    ''' <summary>
    ''' Runs once before any data is fetched, so the page setup and header text are fixed for the
    ''' whole run, and OpenSV must have loaded the table before the first FetchData.
    ''' </summary>
    Private Sub Roster_build_Report_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Margins are set in inches, so the centimetre values are converted; for example, 0.8 cm
        ' becomes about 0.315 in.
        Me.PageSettings.Margins.Bottom = CentimetersToInches(0.8)
        Me.PageSettings.Margins.Left = CentimetersToInches(0.2)
        Me.PageSettings.Margins.Right = CentimetersToInches(0.2)
        Me.PageSettings.Margins.Top = CentimetersToInches(0.2)

        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape

        ' Keeps each user's detail block on a single page instead of splitting its flags across a
        ' page break.
        Me.Detail1.KeepTogether = True

        Me.Church_Name.Text = Church_Registration_name
        Generated_date.Text = "Generated " & Todays_Date()

        OpenSV("tbl_security")

    End Sub

    ''' <summary>
    ''' Decides before each detail pass whether another row exists. When pos is MaxRowSV - 1, EOF
    ''' stays False and Format reads row MaxRowSV. At MaxRowSV, EOF is set to True.
    ''' </summary>
    Private Sub Roster_build_Report_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If pos > MaxRowSV - 1 Then
            ' Resetting pos to -1 here means that a later run of the same report starts again at
            ' row 0 without other code having to reset it.
            pos = -1
            eArgs.EOF = True
        Else
            eArgs.EOF = False
        End If
    End Sub

    ''' <summary>
    ''' No per-page work is done here; the header text is set once in ReportStart.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub


    ''' <summary>
    ''' Nothing is computed for the report footer.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format

    End Sub

End Class
