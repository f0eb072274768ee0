''' <summary>
''' Produces a report of students with their PINs. ReportStart lays out the report and prepares the
''' data tables. Each FetchData call moves the shared pos through Master_Table, stopping at the next
''' row whose PIN is non-empty and storing that PIN. Detail1_Format then prints that row's name and
''' PIN. FetchData must run before each detail format, since both read pos and PIN.
''' </summary>
Public Class Pickup_PIN_Report

    ''' <summary>
    ''' Starts at -1 so the first FetchData moves to row 0.
    ''' </summary>
    Dim pos As Integer = -1
    ''' <summary>
    ''' Set by FetchData for the current row and read by Detail1_Format.
    ''' </summary>
    Dim PIN As String

    Private Sub Students_1_Report_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd

    End Sub

    Private Sub PC_Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Setup_Report(Me, 0, 0, Title, Logo, Header_line, thin_line, thick_line, Footer_vision, Detail1, ReportHeader1, PageFooter1, Report_Name, Alpha_Label, 0)
        Setup_Report_Data_Tables()
        ' With a class filter the title names the class; otherwise Report_Name keeps the text
        ' Setup_Report gave it.
        If Sign_Class_Filter_Type = Class_Student_Filter.Class_Filter Then Report_Name.Text = "Pickup P.I.N. Report - '" & Sign_Class_Name & "'"
        Table_Switch(8) = -1
        Table_Switch(15) = -1
        A_Tables_To_Run.Setup_Class_Report_Data_Tables()
    End Sub

    Private Sub PC_Report_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

        Dim adult_id As Integer
        Dim ourrows As Object
        ' Rows that fail the tagging filter or have no PIN are skipped. For example, with three
        ' rows where only the middle one has a PIN, the first call stops at pos 1 and the second
        ' sets EOF and resets pos to -1.
        Do
1:            PIN = ""
2:            pos += 1
3:            If pos > Master_Table.Rows.Count - 1 Then
4:                eArgs.EOF = True
5:                pos = -1
6:                Exit Sub
7:            End If

8:            eArgs.EOF = False
9:            adult_id = Val(Master_Table.Rows(pos).Item("adult_Id"))
10:           If Class_Room_Tagging_filter_find(adult_id) Then
11:               If CInt(Master_Table.Rows(pos).Item("Mode")) = Enums.State.Pickup Then
12:                   ourrows = DtsetMV0.Tables("P").Select("adult_id=" & Str(adult_id))
13:               Else
14:                   ourrows = DtsetMV0.Tables("I").Select("adult_id=" & Str(adult_id))
15:               End If

16:               If ourrows.length > 0 Then
17:                   If Len(Vrow(ourrows(0)("PIN"))) > 0 Then PIN = Vrow(ourrows(0)("PIN"))
18:               End If


19:           End If
20:           If Len(PIN) Then Exit Do
        Loop
    End Sub

    Private Sub PageFooter1_Format_1(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Report_Page_Number(Page_Number, Me)
    End Sub

    Private Sub ReportHeader1_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader1.BeforePrint
        Setup_Report_Header(Title, Logo, Header_line)
    End Sub

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format

        PIN_Detail.Text = ""
        Class_Student.Text = ""

        ' After the last row pos is -1, so the fields stay blank.
        If pos <> -1 Then

            ' Reads the row that FetchData left at pos.
            Class_Student.Text = Master_Table.Rows(pos).Item("Surname") & " " & Master_Table.Rows(pos).Item("Name")
            PIN_Detail.Text = PIN
        End If



    End Sub


End Class
