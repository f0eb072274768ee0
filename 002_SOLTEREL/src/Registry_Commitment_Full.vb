' Prints one detail section per commitment record from a single-view query. ReportStart creates
' the two subreports, sets up the layout and opens the query, and FetchData and Detail1_Format
' then share the row index pos: FetchData advances it once per detail, and Detail1_Format may
' advance it further to skip rows. ReportEnd disposes of the subreports that ReportStart created.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports

Public Class Registry_Commitment_Full

    Dim Surname As String ' temp variable used to store surname
    Dim Given As String ' temp variable used to store given
    Dim c_notes As String ' temp variable used to store notes
    ''' <summary>
    ''' Starts at -1 so that the first FetchData raises it to row 0.
    ''' </summary>
    Dim pos As Integer = -1
    Dim Commitment_DetailsSubReport1 As Registry_Commitment_Brief_sub1 = Nothing
    Dim Commitment_DetailsSubReport2 As Registry_Commitment_Brief_sub2 = Nothing

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Registry_Commitment_Full_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
        ' Each subreport's Document is disposed before the subreport itself, and the field is then
        ' cleared.
        Commitment_DetailsSubReport1.Document.Dispose()
        Commitment_DetailsSubReport1.Dispose()
        Commitment_DetailsSubReport1 = Nothing
        Commitment_DetailsSubReport2.Document.Dispose()
        Commitment_DetailsSubReport2.Dispose()
        Commitment_DetailsSubReport2 = Nothing
    End Sub

    Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' Create a copy of the sub report
        Commitment_DetailsSubReport1 = New Registry_Commitment_Brief_sub1
        Commitment_DetailsSubReport2 = New Registry_Commitment_Brief_sub2
        SubReport1.Report = Commitment_DetailsSubReport1
        SubReport2.Report = Commitment_DetailsSubReport2
        Report_Setup.Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Report_Setup.Setup_Report_Data_Tables()
        ' A pass9 of -1 selects the surname-ordered query, and any other value selects the
        ' date-ordered one. PassH is appended after the query name as further SQL.
        If pass9 = -1 Then

            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Registry_Find_Commitment_Order_Surname2] " & PassH & ";")

        Else

            DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Registry_Find_Commitment_Order_Date2] " & PassH & ";")

        End If
        ' Each table or query name is paired by position with the letter at the same index, from A
        ' to H.
        DB_Access.Report_DB({"tbl_Registry_Commitment_setup", "Tbl_Registry_Location_setup", "Tbl_Registry_Officiating_setup", "Tbl_Registry_Sponsor_setup", "tbl_suburb_setup", "Tbl_Registry_Family_Link", "Qry_Registry_Connect_People", "qry_Pastoral_address_book_include_decease"}, {"A", "B", "C", "D", "E", "F", "G", "H"})
    End Sub

    Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData

        ' With MaxRowSV = 4, rows 0 to 4 each give one detail, and the sixth call sets EOF.
        pos = pos + 1
        If pos > MaxRowSV Then
            eArgs.EOF = True
            Surname = ""
            Given = ""
            c_notes = ""
            Exit Sub
        End If
        eArgs.EOF = False ' There Is more data

    End Sub

    Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format
        Report_Setup.Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint

        Report_Setup.Setup_Report_Header(Title, Logo, Header_line)

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
TryAgain:
        ' pos can pass MaxRowSV here after the skipping below, so the else branch blanks the
        ' labels instead of reading a row.
        If pos <= MaxRowSV Then
            ' When pass4 is -1, only rows whose Commitment_Record_id appears in Global_pass1 are
            ' printed. Offset becomes -1 on a match. On no match, pos moves to the next row and
            ' the whole check runs again.
            If pass4 = -1 Then
                Dim Offset As Integer = 0
                Dim J As Integer
                J = DB_Family_View_Single.ViewSV("Commitment_Record_id", pos)
                For i As Integer = 0 To UBound(Global_pass1)
                    If J = Global_pass1(i) Then
                        Offset = -1
                        Exit For
                    End If
                Next
                If Offset = 0 Then
                    pos = pos + 1
                    GoTo TryAgain
                End If
            End If
            pass1 = pos
            Surname = DB_Family_View_Single.ViewSV("Surname", pos)
            Given = DB_Family_View_Single.ViewSV("Given", pos)
            c_notes = DB_Family_View_Single.ViewSV("Notes", pos)
            Surname_Label.Text = Surname
            Given_Label.Text = Given
            ' Label15 appears only when the record has notes.
            If Len(c_notes) > 0 Then
                Notes_label.Text = c_notes
                Label15.Visible = True
            Else
                Notes_label.Text = ""
                Label15.Visible = False
            End If
            ' A pass8 of -1 starts a new page after every record.
            If pass8 = -1 Then
                Detail1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
            End If
        Else
            Surname = ""
            Given = ""
            c_notes = ""
            Surname_Label.Text = ""
            Given_Label.Text = ""
            Notes_label.Text = ""
            Label15.Visible = False
        End If
    End Sub

    Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format

    End Sub

End Class
