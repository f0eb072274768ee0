' Fills one detail row of a student details report with optional fields: alerts, contact details,
' birthdate and age, address, class, notes and medical text. The Format handler first blanks every
' value and caption, then sets a field and its caption only when that field's pass flag is set and
' the looked-up text is non-empty. Mobile, email, home phone and birthdate come back together
' through ByRef strings from one call to Get_Student_Details_local. That method reads
' Class_portrait_mode to choose between person tables "C", "V" and "D" and student table "B".
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Imports VB = Microsoft.VisualBasic
Public Partial Class D_Student_Details_2

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' Everything is blanked first so that text from a previous formatting of the section never
        ' carries over to a row whose flag or data is missing.
        Alerts.Text = ""
        Mobile.Text = ""
        Email.Text = ""
        Home.Text = ""
        Address.Text = ""
        Birthdate.Text = ""
        Class_L.Text = ""
        Notes.Text = ""
        medical.Text = ""


        lb1.Text = ""
        lb2.Text = ""
        lb3.Text = ""
        lb4.Text = ""
        lb5.Text = ""
        lb6.Text = ""
        lb7.Text = ""
        lb8.Text = ""
        lb9.Text = ""
        lbage.Text = ""
        Age.Text = ""
        ' These locals are filled through ByRef by Get_Student_Details_local and stay empty when
        ' none of the four contact flags is set.
        Dim mob As String = ""
        Dim eml As String = ""
        Dim brth As String = ""
        Dim hm As String = ""


        If Startup_Shutdown.pass35 = True Then
            medical.Text = Student_Details_Medical_Details(0, -1)
            If Len(medical.Text) > 0 Then lb9.Text = "Medical:"
        End If

        ' One lookup serves all four contact fields, so it runs if any of their flags is set; the
        ' pos argument 0 is not read by the method.
        If pass27 = True Or pass28 = True Or pass29 = True Or pass30 = True Then

            Get_Student_Details_local(0, mob, eml, brth, hm)

        End If


        If pass26 = True Then
            Alerts.Text = Student_Details_Alerts_For_Report()
            If Len(Alerts.Text) > 0 Then lb1.Text = "Alerts:"
        End If

        If pass27 = True Then
            If Len(mob) > 0 Then
                Mobile.Text = mob
                lb2.Text = "Mobile:"
            End If
        End If
        If pass28 = True Then
            If Len(eml) > 0 Then
                Email.Text = eml
                lb3.Text = "Email:"
            End If
        End If
        If pass29 = True Then
            If Len(hm) > 0 Then
                Home.Text = hm
                lb4.Text = "Home Ph:"
            End If
        End If
        Dim Ddate As String
        ' contact_type stays 0 and is passed unchanged to the address, notes and class lookups
        ' below.
        Dim contact_type As Integer = 0
        If Startup_Shutdown.pass30 = True Then
            If Len(brth) > 0 Then
                Birthdate.Text = brth
                lb6.Text = "BirthDate:"
                lbage.Text = "Age:"
                Try
                    ' A year masked as XXXX by Get_Student_Details_local marks a placeholder
                    ' birthdate, so no age is shown for it.
                    If InStr(1, UCase(brth), "XXXX") > 0 Then
                        lbage.Text = ""
                        Age.Text = ""
                    Else

                        ' Age is computed only when date_Test returns -1; any other result leaves
                        ' the "Age:" caption with an empty value, and any exception clears both.
                        Dim typ As Integer = date_Test(brth, -1)
                        If typ = -1 Then
                            Ddate = Trim$(brth)
                            Age.Text = Workout_Age((Ddate), Now) & " years"
                        End If
                    End If
                Catch ex As Exception
                    lbage.Text = ""
                    Age.Text = ""
                End Try
            End If
        End If


        If Startup_Shutdown.pass31 = True Then
            Address.Text = Student_Details_Report_Address_Details(contact_type, -1)
            If Len(Address.Text) > 0 Then lb5.Text = "Address:"
        End If

        If Startup_Shutdown.pass33 = True Then
            ' Notes text passes through Class_Notes_Test before display, and its caption depends
            ' on the result, not on the raw notes.
            Notes.Text = Class_Notes_Test(Student_Details_Report_Notes_Details(contact_type, -1))
            If Len(Notes.Text) > 0 Then lb8.Text = "Notes:"
        End If
        If Startup_Shutdown.pass32 = True Then
            Class_L.Text = Student_Details_Report_Class_Details(contact_type, -1)
            If Len(Class_L.Text) > 0 Then lb7.Text = "Class:"
        End If

    End Sub

    Public Sub Get_Student_Details_local(ByVal pos As Integer, ByRef Mb As String, ByRef Eml As String, ByRef Brth As String, ByRef hm As String)
        ' Mb and Brth are reset here, but Eml and hm keep whatever the caller passed unless a
        ' matching row supplies them.
        Mb = ""
        Brth = ""
        Dim pr As Integer = Class_portrait_mode
        Dim per As Integer = Class_portrait_Person
        Dim stu As Integer = Class_portrait_Student
        Dim rowsm5 As Object

        Dim sur As Integer
        ' The surname id is only needed to find the home phone in table "D"; without this flag sur
        ' stays 0.
        If pass29 = True Then
            ' Str puts a leading space before a non-negative number, so the filter reads like
            ' "person_id= 5", which DataTable.Select still accepts.
            rowsm5 = DtsetMV0.Tables("V").Select("person_id=" & Str(per))
            If rowsm5.length > 0 Then
                sur = Vrow(rowsm5(0)("Surname_id"))
            End If
        End If
        If pr = 1 Then
            rowsm5 = DtsetMV0.Tables("C").Select("person_id=" & Str(per))
            If rowsm5.length > 0 Then
                If Startup_Shutdown.pass27 = True Then Mb = Vrow(rowsm5(0)("Mobile_phone"))
                If Startup_Shutdown.pass28 = True Then Eml = Vrow(rowsm5(0)("Personal_email"))
                If Startup_Shutdown.pass30 = True Then
                    Brth = Date_Short_Time(Vrow(rowsm5(0)("Birthdate")))
                    ' A date containing "1800" has its last four characters replaced with XXXX,
                    ' which Detail1_Format then treats as having no age.
                    If InStr(1, Brth, "1800") > 0 Then
                        Brth = Left1(Brth, Len(Brth) - 4) & "XXXX"
                    End If
                End If
            End If
            If Startup_Shutdown.pass29 = True Then
                rowsm5 = DtsetMV0.Tables("D").Select("Surname_id=" & Str(sur))
                If rowsm5.length > 0 Then
                    hm = Vrow(rowsm5(0)("phone"))
                End If
            End If
        Else
            ' In student mode every field, including home phone, comes from the single "B" row
            ' keyed by Student_id, so no surname lookup is needed.
            rowsm5 = DtsetMV0.Tables("B").Select("Student_id=" & Str(stu))
            If rowsm5.length > 0 Then
                If Startup_Shutdown.pass27 = True Then Mb = Vrow(rowsm5(0)("mobile"))
                If Startup_Shutdown.pass28 = True Then Eml = Vrow(rowsm5(0)("Email"))
                If Startup_Shutdown.pass29 = True Then hm = Vrow(rowsm5(0)("phone"))
                If Startup_Shutdown.pass30 = True Then
                    Brth = Date_Short_Time(Vrow(rowsm5(0)("Birthdate")))
                    If InStr(1, Brth, "1800") > 0 Then
                        Brth = Left1(Brth, Len(Brth) - 4) & "XXXX"
                    End If
                End If
            End If
        End If
    End Sub
End Class
