' Lays out one detail band per request row for a person. At report start, the matching rows are
' loaded into five parallel arrays, and each detail format reads the next index from them. The
' fetch handler and the format handler share the pos cursor. Fetch ends the data once pos passes
' the last index, then resets pos to -1 for the next run. The flags pass5, pass6, pass7, pass10
' and pass11 decide which fields, the separator line and the address subreport appear.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Public Class Team_Request_Report_By_Team_Sub_Sub

  '*****************************************************************
  ' Private Variables
  '*****************************************************************
  Private F_Date() As String
  Private F_surname_id() As Integer
  Private F_Requested_by() As String
  ''' <summary>
  ''' Index of the row being formatted; -1 means none yet, so the first Format lands on 0.
  ''' </summary>
  Private pos As Integer = -1
  Private F_Email() As Integer
  Private F_Notes() As String
  Private Address_SubReport As Visitation_Address = Nothing

  Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format
    ' ___________________________________________________________________________________________________________________
    'Date:    Family:                             Requested By:        Email Sent:   XXXXX
    'XX/XX/XXXX
    ' ___________________________________________________________________________________________________________________
    Dim surname As String = ""
    Dim name As String = ""
    Date_In.Text = ""
    Family_Name.Text = ""
    Requested_By.Text = ""
    Email.Text = ""
    Notes.Text = ""
    pos += 1
    ' Past the last row, one extra band is blanked here; with no rows at all, UBound is -1 and
    ' even the first band lands here.
    If pos > UBound(F_surname_id) Then
      '******************************************************
      '      make all objects disappear
      '******************************************************
      Make_All_Objects_Invisible(Me)
      Exit Sub
    End If
    pass14 = F_surname_id(pos)
    Dim count As Integer = 0
    Dim dro As Object
    ' The first row supplies the surname. Living members' names are joined with " & ", so Ann and
    ' Bob under Lee give "Ann & Bob Lee". A deceased first member leaves name empty until the next
    ' living one.
    For Each dro In LRow4("surname_id =" & F_surname_id(pos))
      If count = 0 Then
        surname = Mrow(dro, "surname")
        If Mrow(dro, "decease") = 0 Then
          name = Mrow(dro, "name")
        End If
        count = -1
      Else
        If Mrow(dro, "decease") = 0 Then
          If Len(name) > 0 Then
            name = name & " & " & Mrow(dro, "name")
          Else
            name = Mrow(dro, "name")
          End If
        End If
      End If
    Next
    Family_Name.Text = name & " " & surname
    Date_In.Text = F_Date(pos)
    If pass5 = True Then
      Requested_By.Text = F_Requested_by(pos)
    End If
    If pass7 = True Then
      If F_Email(pos) = 1 Then
        Email.Text = "Yes"
      Else
        Email.Text = "No"
      End If
    End If
    If pass6 = True Then
      Notes.Text = F_Notes(pos)
    End If
    ' Captions hide whenever their field stays empty, whether its flag was off or the stored value
    ' was blank.
    If Len(Requested_By.Text) = 0 Then
      Label3.Visible = False
    Else
      Label3.Visible = True
    End If
    If Len(Email.Text) = 0 Then
      Label4.Visible = False
    Else
      Label4.Visible = True
    End If
    If Len(Notes.Text) = 0 Then
      Notes_label.Text = ""
    Else
      Notes_label.Text = "Pre Visit Notes..."
    End If
    If pass10 = True Then
      ' With pass10 on, the separator is hidden under the last row only.
      If pos + 1 > UBound(F_surname_id) Then
        Line1.Visible = False
      Else
        Line1.Visible = True
      End If
    End If
  End Sub

  Private Sub Team_History_Report_By_Team_Sub_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
    eArgs.EOF = False
    ' Fetch runs before each Format, so with rows 0 to 2, EOF is set only once pos has reached 3.
    If pos > UBound(F_surname_id) Then
      eArgs.EOF = True
      pos = -1
    End If
  End Sub

  Private Sub Team_Request_Report_By_Team_Sub_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
    If pass11 = True Then
      ' Releases the address report that ReportStart built under the same flag.
      Address_SubReport.Document.Dispose()
      Address_SubReport.Dispose()
      Address_SubReport = Nothing
    End If
  End Sub

  Private Sub Team_History_Report_By_Team_Sub_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
    '
    ' Initial variables
    '
    If pass11 = True Then
      SubReport1.Visible = True  'Printing an address block
      Address_SubReport = New Visitation_Address
      SubReport1.Report = Address_SubReport
    End If
    Setup_Sub_Report(Me)

    Make_All_Objects_Visible(Me)

    ' The arrays are emptied to UBound -1 so each run reloads them. They grow in step, so one
    ' index addresses the same request in all five.
    ReDim F_Date(-1)
    ReDim F_surname_id(-1)
    ReDim F_Requested_by(-1)
    ReDim F_Email(-1)
    ReDim F_Notes(-1)
    Dim dro As Object
    For Each dro In LRow3("person_id=" & Report_person_id(pass12) & PassC)
      ReDim Preserve F_Date(UBound(F_Date) + 1)
      ReDim Preserve F_surname_id(UBound(F_surname_id) + 1)
      ReDim Preserve F_Requested_by(UBound(F_Requested_by) + 1)
      ReDim Preserve F_Email(UBound(F_Email) + 1)
      ReDim Preserve F_Notes(UBound(F_Notes) + 1)
      F_Date(UBound(F_Date)) = Date_Short_Time(Mrow(dro, "Request_Date"))
      F_surname_id(UBound(F_surname_id)) = Mrow(dro, "surname_id")
      F_Requested_by(UBound(F_Requested_by)) = Mrow(dro, "requested_by")
      F_Email(UBound(F_Email)) = Mrow(dro, "Email")
      F_Notes(UBound(F_Notes)) = Mrow(dro, "Pre_Notes")

    Next
    Detail1.KeepTogether = True
  End Sub

End Class
