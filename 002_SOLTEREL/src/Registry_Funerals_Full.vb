''' <summary>
''' Prints a full funeral registry report from a row view loaded when the report starts, ordered by
''' surname when pass9 is -1 and otherwise by date, with PassH appended to the query. ReportStart
''' creates the two subreports, runs the shared report setup and loads the lookup tables, and
''' ReportEnd disposes the subreports, so ReportStart must have run first. FetchData moves the pos
''' cursor through the view and accepts every row when pass4 is not -1. Otherwise it keeps only rows
''' whose Funeral_Record_id is listed in Global_pass1. It passes the accepted row's notes to
''' Detail1_Format through c_notes.
''' </summary>
Public Class Registry_Funerals_Full

   Dim c_notes As String
   ''' <summary>
   ''' pos starts at -1 so that the first increment in FetchData lands on row 0. It is never reset,
   ''' so each report instance reads the view only once.
   ''' </summary>
   Dim pos As Integer = -1
   Dim Funeral_DetailsSubReport1 As Registry_Funeral_Brief_sub1 = Nothing
   Dim Funeral_DetailsSubReport2 As Registry_Funeral_Brief_sub2 = Nothing

   Private Sub Registry_Funeral_Full_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd

      Funeral_DetailsSubReport1.Document.Dispose()
      Funeral_DetailsSubReport1.Dispose()

      Funeral_DetailsSubReport1 = Nothing

      Funeral_DetailsSubReport2.Document.Dispose()
      Funeral_DetailsSubReport2.Dispose()

      Funeral_DetailsSubReport2 = Nothing

   End Sub

   Private Sub PC_Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart

      Funeral_DetailsSubReport1 = New Registry_Funeral_Brief_sub1
      Funeral_DetailsSubReport2 = New Registry_Funeral_Brief_sub2

      Me.SubReport1.Report = Funeral_DetailsSubReport1
      Me.SubReport2.Report = Funeral_DetailsSubReport2

      Call Report_Setup.Setup_Report(Me, 0, 0, Me.Title, Me.Logo, Me.Header_line, Me.thin_line, Me.thick_line, Me.Footer_vision, Me.Detail1, Me.ReportHeader1, Me.PageFooter1, Me.Report_Name, Me.Alpha_Label, 0)
      Call Report_Setup.Setup_Report_Data_Tables()

      If pass9 = -1 Then
         Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Registry_Find_Funeral_Order_Surname2] " & PassH & ";")
      Else
         Call DB_Family_View_Single.OpenSV("SELECT * FROM [Qry_Registry_Find_Funeral_Order_Date2] " & PassH & ";")
      End If

      ' Each table or query name is paired by position with the letter in the second array, and
      ' both arrays hold eight entries.
      Call DB_Access.Report_DB(New String(7) {"Tbl_Registry_Director_setup", "Tbl_Registry_Location_setup", "Tbl_Registry_Officiating_setup", "Tbl_Registry_Interment_setup", "Tbl_suburb_setup", "Tbl_Registry_Family_Link", "Qry_Registry_Connect_People", "Qry_Pastoral_address_book_include_decease"}, New String(7) {"A", "B", "C", "D", "E", "F", "G", "H"})

   End Sub

   Private Sub PC_Report_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

      Dim intCounter As Integer
      Dim Funeral_Record_id As Integer
      Dim quit_value As Integer

      Do

         pos = pos + 1

         ' MaxRowSV is treated as the last valid index: with MaxRowSV at 3, rows 0 to 3 can print
         ' and pos 4 ends the report. Clearing c_notes keeps the last row's notes from being
         ' reused.
         If pos > MaxRowSV Then

            eArgs.EOF = True

            c_notes = ""

            Exit Sub

         End If

         If pass4 <> -1 Then Exit Do

         Funeral_Record_id = CInt(ViewSV("Funeral_Record_id", pos))
         quit_value = 0

         ' A linear search of Global_pass1; a match sets quit_value to -1, which ends the Do loop
         ' on this row.
         For intCounter = 0 To UBound(Global_pass1)
            If Funeral_Record_id = Global_pass1(intCounter) Then
               quit_value = -1
               Exit For
            End If
         Next

      Loop While quit_value = 0

      ' pass1 holds the accepted row index so that code outside this report can read the current
      ' row.
      pass1 = pos

      c_notes = CStr(ViewSV("Notes", pos))

      eArgs.EOF = False

   End Sub

   Private Sub PageFooter1_Format_1(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter1.Format

      Call Report_Setup.Report_Page_Number(Me.Page_Number, Me)

   End Sub

   Private Sub ReportHeader1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.BeforePrint

      Call Report_Setup.Setup_Report_Header(Me.Title, Me.Logo, Me.Header_line) ' CUSTOMISE THESE ITEMS

   End Sub

   Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format

      ' Label15 is shown only when the current row has notes.
      If Len(c_notes) > 0 Then

         Notes_label.Text = c_notes

         Label15.Visible = True

      Else

         Notes_label.Text = ""

         Label15.Visible = False

      End If

      ' NewPage.After is set on the section and never cleared, so every later detail also starts a
      ' new page.
      If pass8 = -1 Then

         Me.Detail1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After ' force single funeral per page - density!

      End If

   End Sub

   Private Sub ReportHeader1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format

   End Sub

End Class
