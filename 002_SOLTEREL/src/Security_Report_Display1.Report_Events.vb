' Prints one landscape A4 detail block per row of the security table, showing each user's name, a
' password value for some viewers, and a "Y" or blank for each numbered access area. ReportStart
' sets page layout and header text and calls OpenSV("tbl_security"), after which the engine
' alternates FetchData and Detail1_Format. The shared row counter pos ties them together:
' FetchData decides whether another row exists and resets pos to -1 at the end, while
' Detail1_Format advances pos and reads that row through ViewSE and Security_Check. Security_Check
' reads whichever row pos currently points at, so it follows the row being formatted only when
' called from Detail1_Format.
Partial Public Class Security_Report_Display1
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Of these controls, only l33 and l37 to l43 are written by Detail1_Format; the barcodes, text
    ''' boxes and lines get no handling in this file.
    ''' </summary>
    Private WithEvents l33 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents l34 As GrapeCity.ActiveReports.SectionReportModel.Label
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

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' pos is advanced here rather than in FetchData, so each format call moves to the next
        ' row. Trace: with pos at -1 and MaxRowSV = 2, FetchData passes at -1, 0 and 1, this line
        ' turns them into 0, 1 and 2, and at 2 FetchData sets EOF, so rows 0 through MaxRowSV are
        ' printed.
        pos = pos + 1 'increment
        ' Beyond MaxRowSV the handler calls Make_All_Objects_Invisible on the report and returns
        ' before any ViewSE read at that position.
        If pos > MaxRowSV Then  'End of printing
            Make_All_Objects_Invisible(Me)
            Return
        End If

        ' ViewSE is read with a field name and the row index pos; every value on this row is
        ' fetched the same way.
        User_Name.Text = ViewSE("UserName", pos)

        ' The password field is written only when pass1 equals -1. Otherwise this handler never
        ' touches Password.Text, so it is not cleared between rows.
        If pass1 = -1 Then 'user has security admin
            ' The stored passwrd value and the argument 1 go to password_encrypt, and its result
            ' is shown unchanged.
            Password.Text = password_encrypt(ViewSE("passwrd", pos), 1)
        End If

        ' Label numbers do not follow area numbers. Each label shows the area whose index is
        ' passed, for example l4 shows area31 and l13 shows area62. To move an item, change the
        ' index, not the label.
        l1.Text = Security_Check(0)  'Your Details
        l2.Text = Security_Check(1)    'Add to address data
        l3.Text = Security_Check(2)   'sacrement
        l4.Text = Security_Check(31)  'Corporate
        l5.Text = Security_Check(24)      'Attendance
        l6.Text = Security_Check(26)      'support
        l7.Text = Security_Check(29)    'Offering
        l8.Text = Security_Check(25)    'audio
        l9.Text = Security_Check(10)  'Individual Rolls
        l10.Text = Security_Check(3)   'Wedding
        l11.Text = Security_Check(5)    'tbl_Funeral
        l12.Text = Security_Check(4)    'External_address
        l13.Text = Security_Check(62)     'Wedding_procedure
        l14.Text = Security_Check(36)    'Funeral Important
        l15.Text = Security_Check(41)   'tbl_musical_datesF
        l16.Text = Security_Check(44)  'Choir
        l17.Text = Security_Check(70)  'bible
        l18.Text = Security_Check(74)  'house roll
        l19.Text = Security_Check(71) 'ministers
        l20.Text = Security_Check(75)    'anything_record
        l24.Text = Security_Check(7) 'house details
        l25.Text = Security_Check(68)    'Driver
        l26.Text = Security_Check(45)  'Music List
        l27.Text = Security_Check(30)   'i_stuff
        l28.Text = Security_Check(13) 'Bank Statement
        l29.Text = Security_Check(8)    'Graph_Data
        l30.Text = Security_Check(63)   'Bereavement Procedures
        l31.Text = Security_Check(9)   'Sponsors
        l32.Text = Security_Check(34)     'Addresses
        l33.Text = Security_Check(35)   'Invoice
        l37.Text = Security_Check(66)   'tbl_statistics
        l38.Text = Security_Check(38)      'welfare
        l39.Text = Security_Check(47)   'loans stuff
        l40.Text = Security_Check(55)  'members area
        l41.Text = Security_Check(48)    'tbl_visitlist
        l42.Text = Security_Check(46)  'Misc Musicians
        l43.Text = Security_Check(52) 'tbl_class


    End Sub

    ''' <summary>
    ''' The field name is built from the index. Str(7) yields " 7" with a leading sign space, so
    ''' Trim is needed to get "area7" rather than "area 7". Val then reads the stored value: only
    ''' one reading as -1 gives "Y", while 0, blank (Val gives 0) or non-numeric text give "".
    ''' </summary>
    Public Function Security_Check(ByVal x As Integer) As String 'checks if yes or no
        If Val(ViewSE("area" & Trim(Str(x)), pos)) = -1 Then
            Security_Check = "Y"
        Else
            Security_Check = ""
        End If
    End Function


    ''' <summary>
    ''' Runs once before any row is fetched, so the layout, the header text and the
    ''' OpenSV("tbl_security") call all happen before FetchData and Detail1_Format start reading
    ''' with ViewSE.
    ''' </summary>
    Private Sub Roster_build_Report_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Me.PageSettings.Margins.Bottom = CommonFunction.CentimetersToInches(0.8)
        Me.PageSettings.Margins.Left = CommonFunction.CentimetersToInches(0.2)
        Me.PageSettings.Margins.Right = CommonFunction.CentimetersToInches(0.2)
        Me.PageSettings.Margins.Top = CommonFunction.CentimetersToInches(0.2)

        Me.PageSettings.PaperKind = Global.System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        ' KeepTogether stops one user's detail block from being split across a page break.
        Detail1.KeepTogether = True

        Church_Name.Text = Church_Registration_name
        Generated_date.Text = "Generated " & Todays_Date()

        OpenSV("tbl_security")

    End Sub

    ''' <summary>
    ''' The limit is MaxRowSV - 1 because pos still holds the previous row here, and Detail1_Format
    ''' adds one afterwards. Ending resets pos to -1, so a later run of the report starts again at
    ''' row 0.
    ''' </summary>
    Private Sub Roster_build_Report_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If pos > MaxRowSV - 1 Then
            pos = -1
            eArgs.EOF = True
            Exit Sub
        End If
        ' Setting EOF to False tells the engine another record exists, which triggers one more
        ' Detail1_Format.
        eArgs.EOF = False
    End Sub

    ''' <summary>
    ''' Has no body, so the page header prints its controls without per-page changes.
    ''' </summary>
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    ''' <summary>
    ''' Has no body, so the report footer formats with its controls as they stand.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format

    End Sub

    ''' <summary>
    ''' Has no body; the header text it could set is already filled in ReportStart.
    ''' </summary>
    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader1.Format

    End Sub
End Class
