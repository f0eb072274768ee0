' Links the commitment, bride and groom entries of a church registry form to people picked in
' Registry_Family_Add, optionally copies their details into the entry fields, and clears or saves
' the registry tabs. Each link handler exchanges values with that dialog through shared variables:
' pass4 and pass5 go in, and pass1, pass2, pass3, pass6, PassB and PassC are read after it closes.
' Once a link is accepted, the handler sets its tab's change flag. Then, only when pass6 is
' nonzero and the query on Qry_Registry_Connect_People_Details returns a row, it fills the fields
' from row 0, asking first if any field already holds data. The reset routines break the links by
' clicking the break-link buttons while Break_link_active is -1, blank the controls, and zero the
' record and change flags that Save_Registry_Data reads to decide whether the open tab needs
' saving.
Partial Public Class Registry_Church
    Inherits System.Windows.Forms.Form

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Btn_Bride_Link.Click
        Try

            ' pass3 is cleared before the dialog opens so a -1 left from an earlier call cannot
            ' abort this link; only a -1 found in pass3 after the dialog closes stops the handler.
            pass3 = 0 'sub doesn't exist

            'get bride details (for checking purposes)
            If Bride_Connect_Person_id > 0 And Bride_Connect_Surname_id > 0 Then
                ' The current link is handed to the dialog only when both ids are positive; if
                ' either is zero or negative, both are sent as 0, so a half-set link is never
                ' passed on.
                pass4 = Bride_Connect_Person_id
                pass5 = Bride_Connect_Surname_id
            Else
                pass4 = 0
                pass5 = 0
            End If

            ' The dialog is modal, so everything below runs after it closes and reads the values
            ' it left in pass1, pass2, pass3, pass6, PassB and PassC.
            Call Registry_Family_Add.ShowDialog()        '(sets pass1 and pass2)

            If pass3 = -1 Then Exit Sub

            ' Marking the marriage tab as changed makes Save_Registry_Data in mode 2 save it even
            ' if no field is touched later.
            Marriage_Change = -1

            ' The link is stored and shown before any data is loaded, so it stays in place even
            ' when no row is found or the user declines the import below.
            Bride_Connect_Person_id = pass1
            Bride_Connect_Surname_id = pass2
            Bride_Connect_Surname = PassB
            ' Each ampersand is doubled so the control shows it literally instead of treating it
            ' as an access-key marker; for example "Smith & Jones" becomes "Smith && Jones" and
            ' displays as "Smith & Jones".
            Dim textKeep = PassB.Replace("&", "&&")
            Bride_Family_Link.Text = textKeep & " (" & PassC & ")"

            Bride_Family_Link.Visible = True
            Bride_link.Visible = True
            Btn_Bride_Break_Link.Enabled = True
            btn_Bride_View_all_Links.Enabled = True


            'can I load data from family tree?
            If pass6 = 0 Then Exit Sub 'no


            'LOAD data from familytree (if you can)

            OpenSV("SELECT * FROM [Qry_Registry_Connect_People_Details" &
                    "] WHERE [person_ID]=" & Trim(Str(pass1)) & ";")
            ' MaxRowSV of -1 means the query returned no rows; the link is kept but no fields are
            ' filled.
            If MaxRowSV = -1 Then Exit Sub 'no data



            ' Any non-blank text box, or a suburb or occupation selection beyond index 0, counts
            ' as existing data; a combo at index 0 or -1 does not trigger the prompt.
            If Len(Trim(Bride_Given.Text)) > 0 _
            Or Len(Trim(Bride_Surname.Text)) > 0 _
            Or Len(Trim(Bride_Preffered_Given.Text)) > 0 _
            Or Len(Trim(Bride_Other.Text)) > 0 _
            Or Len(Trim(Bride_Birthdate.Text)) > 0 _
            Or Len(Trim(Bride_Street1.Text)) > 0 _
            Or Len(Trim(Bride_Street2.Text)) > 0 _
            Or Len(Trim(Bride_Postcode.Text)) > 0 _
            Or Len(Trim(Bride_State.Text)) > 0 _
            Or Len(Trim(Bride_Phone.Text)) > 0 _
            Or Len(Trim(Bride_mobile.Text)) > 0 _
            Or Len(Trim(Bride_Email.Text)) > 0 _
            Or Bride_Suburb.SelectedIndex > 0 _
            Or Bride_Occupation.SelectedIndex > 0 _
            Then
                ' MsgBox returns the button pressed; answering No leaves every field as typed
                ' while keeping the new link.
                Dim i As Integer = MsgBox("Some data already exists that has been entered." & Carriage_R_D &
                "Continue with importing data from the family file?",
                  MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If i = vbNo Then
                    Exit Sub
                End If
            End If

            'Given Name
            Try
                ' Any failure reading or converting the Name column is swallowed here, leaving the
                ' given-name box as it was while the rest of the import continues.
                Bride_Given.Text = Dtset_S_V.Tables("QRY_1").Rows(0).Item("Name")
            Catch ex As Exception
            End Try

            'bride and groom surname may differ
            'it depends on whether the 'other surname' has been activated or not!

            'Bride's surname  (depends on which has been specified on form)
            Dim other_surname As String = ViewSV("Other_surname", 0)
            Dim surname_hide As Integer = ViewSV("Surname_hidden", 0)
            ' The other surname wins only when it is non-empty and Surname_hidden is 0; for
            ' example Other_surname "Brown" with Surname_hidden 0 gives "Brown", while
            ' Surname_hidden 1 or an empty Other_surname falls back to Surname.
            If Len(other_surname) > 0 And surname_hide = 0 Then
                Bride_Surname.Text = other_surname
            Else
                Bride_Surname.Text = ViewSV("Surname", 0)
            End If

            Bride_Preffered_Given.Text = ViewSV("Preferred_Name", 0)
            Bride_Other.Text = ViewSV("Middle_name", 0)

            Bride_Title.Text = ViewSV("Title", 0)

            Bride_Birthdate.Text = Date_Short_Time(ViewSV("Birthdate", 0))

            Try
                ' The length guard ensures Right1 and Left1 get at least seven characters; a date
                ' such as "03/07/1800" (10 characters) keeps its first 6 characters and becomes
                ' "03/07/XXXX".
                If Len(Bride_Birthdate.Text) > 6 Then
                    If Right1(Bride_Birthdate.Text, 4) = "1800" Then
                        Bride_Birthdate.Text = Left1(Bride_Birthdate.Text, Len(Bride_Birthdate.Text) - 4) & "XXXX"
                    End If
                End If
            Catch ex As Exception

            End Try

            ' The age is computed only from a non-blank birth date, and the result goes to the
            ' paired age box.
            If Len(Trim(Bride_Birthdate.Text)) <> 0 Then
                Call Work_out_birthday_age(Bride_Birthdate, Bride_Age)
            End If

            Bride_Street1.Text = ViewSV("Res_street", 0)
            Bride_Street2.Text = ViewSV("Res_street2", 0)

            Dim suburb_id As Integer = ViewSV("suburb_id", 0)

            ' The first combo item whose id matches the record's suburb_id is selected; if none
            ' matches, the current selection is left unchanged.
            For i = 0 To Bride_Suburb.Items.Count - 1
                If ComboItemD10(Bride_Suburb, 1, i) = suburb_id Then
                    Bride_Suburb.SelectedIndex = i
                    Exit For
                End If
            Next
            Bride_Postcode.Text = ViewSV("postcode_var", 0)
            Bride_State.Text = ViewSV("Res_state", 0)

            Bride_Phone.Text = ViewSV("phone", 0)

            Dim mobile_phone As String = ViewSV("Mobile_phone", 0)
            'Bride's phone takes precedence ... check that first
            Dim family_mobile As String = ViewSV("family_mobile", 0)

            ' The person's own mobile is preferred over the family mobile; if both are empty, the
            ' box keeps whatever it already held rather than being cleared.
            If Len(mobile_phone) > 0 Then
                Bride_mobile.Text = mobile_phone
            ElseIf Len(family_mobile) > 0 Then
                Bride_mobile.Text = family_mobile
            End If

            Dim personal_email As String = ViewSV("Personal_email", 0)
            Dim Family_email As String = ViewSV("Family_email", 0)
            ' Email follows the same order as mobile: personal first, then family, otherwise the
            ' box is left untouched.
            If Len(personal_email) > 0 Then
                Bride_Email.Text = personal_email
            ElseIf Len(Family_email) > 0 Then
                Bride_Email.Text = Family_email
            End If


            'get Occupation
            Dim occupation_id_to_use As Integer = ViewSV("occupation_id", 0)
            ' The occupation is matched by id in the same first-match way as the suburb, but using
            ' ComboItemD; no match keeps the existing selection.
            For i = 0 To Bride_Occupation.Items.Count - 1
                If ComboItemD(Bride_Occupation, i) = occupation_id_to_use Then
                    Bride_Occupation.SelectedIndex = i
                    Exit For
                End If
            Next

        Catch ex As Exception
            Dim ErrLabel As String = ""
            ' Any exception not caught by the inner handlers ends the import at that point and is
            ' reported under this label, so fields after the failing one stay as they were.
            err("Registry Bride Link", ex, ErrLabel, 0)
        End Try
    End Sub

    Private Sub btn_Marriage_Link_Click(sender As Object, e As EventArgs) Handles btn_Groom_Link.Click
        Try

            ' The groom handler follows the bride handler step for step, using the groom link ids,
            ' the groom controls and the marriage change flag.
            pass3 = 0 'sub doesn't exist

            'get groom details (for checking purposes)
            If Groom_Connect_Person_id > 0 And Groom_Connect_Surname_id > 0 Then
                ' Both groom ids must be positive for the existing link to be passed to the
                ' dialog; otherwise 0 and 0 are sent.
                pass4 = Groom_Connect_Person_id
                pass5 = Groom_Connect_Surname_id
            Else
                pass4 = 0
                pass5 = 0
            End If

            Call Registry_Family_Add.ShowDialog()        '(sets pass1 and pass2)

            If pass3 = -1 Then Exit Sub

            ' The marriage tab is marked changed as soon as the groom link is accepted, before any
            ' import.
            Marriage_Change = -1

            Groom_Connect_Person_id = pass1
            Groom_Connect_Surname_id = pass2
            Groom_Connect_surname = PassB
            ' Ampersands are doubled for display only; Groom_Connect_surname keeps the undoubled
            ' PassB.
            Dim textKeep = PassB.Replace("&", "&&")
            Groom_Family_Link.Text = textKeep & " (" & PassC & ")"

            Groom_Family_Link.Visible = True
            Groom_link.Visible = True
            Btn_Groom_Break_Link.Enabled = True
            btn_Groom_View_all_Links.Enabled = True

            'can I load data from family tree?
            If pass6 = 0 Then Exit Sub 'no


            'LOAD data from familytree (if you can)

            OpenSV("SELECT * FROM [Qry_Registry_Connect_People_Details" &
                    "] WHERE [person_ID]=" & Trim(Str(pass1)) & ";")
            If MaxRowSV = -1 Then Exit Sub 'no data


            ' The same fourteen groom fields, including the suburb and occupation combos above
            ' index 0, decide whether to ask before overwriting.
            If Len(Trim(Groom_Given.Text)) > 0 _
            Or Len(Trim(Groom_Surname.Text)) > 0 _
            Or Len(Trim(Groom_Preffered_Given.Text)) > 0 _
            Or Len(Trim(Groom_Other.Text)) > 0 _
            Or Len(Trim(Groom_Birthdate.Text)) > 0 _
            Or Len(Trim(Groom_Street1.Text)) > 0 _
            Or Len(Trim(Groom_Street2.Text)) > 0 _
            Or Len(Trim(Groom_postcode.Text)) > 0 _
            Or Len(Trim(Groom_State.Text)) > 0 _
            Or Len(Trim(Groom_Phone.Text)) > 0 _
            Or Len(Trim(Groom_Mobile.Text)) > 0 _
            Or Len(Trim(Groom_Email.Text)) > 0 _
            Or Groom_suburb.SelectedIndex > 0 _
            Or Groom_Occupation.SelectedIndex > 0 _
            Then
                Dim i As Integer = MsgBox("Some data already exists that has been entered." & Carriage_R_D &
                "Continue with importing data from the family file?",
                  MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If i = vbNo Then
                    Exit Sub
                End If
            End If

            'Given Name
            Try
                Groom_Given.Text = Dtset_S_V.Tables("QRY_1").Rows(0).Item("Name")
            Catch ex As Exception
            End Try

            'bride and groom surname may differ
            'it depends on whether the 'other surname' has been activated or not!

            'Groom's surname  (depends on which has been specified on form)
            Dim other_surname As String = ViewSV("Other_surname", 0)
            Dim surname_hide As Integer = ViewSV("Surname_hidden", 0)
            ' The surname rule matches the bride's: Other_surname only when it is non-empty and
            ' Surname_hidden is 0.
            If Len(other_surname) > 0 And surname_hide = 0 Then
                Groom_Surname.Text = other_surname
            Else
                Groom_Surname.Text = ViewSV("Surname", 0)
            End If

            Groom_Preffered_Given.Text = ViewSV("Preferred_Name", 0)
            Groom_Other.Text = ViewSV("Middle_name", 0)

            Groom_Title.Text = ViewSV("Title", 0)

            Groom_Birthdate.Text = Date_Short_Time(ViewSV("Birthdate", 0))

            Try
                If Len(Groom_Birthdate.Text) > 6 Then
                    ' Years reading "1800" are shown masked as "XXXX", with the length check
                    ' protecting the substring calls.
                    If Right1(Groom_Birthdate.Text, 4) = "1800" Then
                        Groom_Birthdate.Text = Left1(Groom_Birthdate.Text, Len(Groom_Birthdate.Text) - 4) & "XXXX"
                    End If
                End If
            Catch ex As Exception

            End Try

            If Len(Trim(Groom_Birthdate.Text)) <> 0 Then
                Call Work_out_birthday_age(Groom_Birthdate, Groom_age)
            End If

            Groom_Street1.Text = ViewSV("Res_street", 0)
            Groom_Street2.Text = ViewSV("Res_street2", 0)

            Dim suburb_id As Integer = ViewSV("suburb_id", 0)

            For i = 0 To Groom_suburb.Items.Count - 1
                If ComboItemD10(Groom_suburb, 1, i) = suburb_id Then
                    Groom_suburb.SelectedIndex = i
                    Exit For
                End If
            Next
            Groom_postcode.Text = ViewSV("postcode_var", 0)
            Groom_State.Text = ViewSV("Res_state", 0)

            Groom_Phone.Text = ViewSV("phone", 0)

            Dim mobile_phone As String = ViewSV("Mobile_phone", 0)
            'Groom's phone takes precedence ... check that first
            Dim family_mobile As String = ViewSV("family_mobile", 0)

            ' Own mobile first, then family mobile, otherwise the existing text stays.
            If Len(mobile_phone) > 0 Then
                Groom_Mobile.Text = mobile_phone
            ElseIf Len(family_mobile) > 0 Then
                Groom_Mobile.Text = family_mobile
            End If

            Dim personal_email As String = ViewSV("Personal_email", 0)
            Dim Family_email As String = ViewSV("Family_email", 0)
            If Len(personal_email) > 0 Then
                Groom_Email.Text = personal_email
            ElseIf Len(Family_email) > 0 Then
                Groom_Email.Text = Family_email
            End If


            'get Occupation
            Dim occupation_id_to_use As Integer = ViewSV("occupation_id", 0)
            ' The first occupation item whose id equals occupation_id is selected.
            For i = 0 To Groom_Occupation.Items.Count - 1
                If ComboItemD(Groom_Occupation, i) = occupation_id_to_use Then
                    Groom_Occupation.SelectedIndex = i
                    Exit For
                End If
            Next

        Catch ex As Exception
            Dim ErrLabel As String = ""
            err("Registry Groom Link", ex, ErrLabel, 0)
        End Try

    End Sub

    Private Sub Btn_File_Link_Click(sender As Object, e As EventArgs) Handles Btn_Commitment_Link.Click
        Try

            pass3 = 0 'sub doesn't exist

            'get commitmnent details (for checking purposes)
            If Commitement_Connect_Person_id > 0 And Commitement_Connect_Surname_id > 0 Then
                pass4 = Commitement_Connect_Person_id
                pass5 = Commitement_Connect_Surname_id
            Else
                pass4 = 0
                pass5 = 0
            End If

            Call Registry_Family_Add.ShowDialog()        '(sets pass1 and pass2)

            If pass3 = -1 Then Exit Sub

            ' This handler sets Commitment_Change rather than Marriage_Change, so only the
            ' commitment tab is flagged for saving.
            Commitment_Change = -1

            Commitement_Connect_Person_id = pass1
            Commitement_Connect_Surname_id = pass2

            Commitement_Connect_Surname = PassB
            Dim textKeep = PassB.Replace("&", "&&")
            Comm_Family_Link.Text = textKeep & " (" & PassC & ")"


            Comm_Family_Link.Visible = True
            comm_link.Visible = True
            Btn_Comm_Break_Link.Enabled = True
            btn_Comm_View_all_Links.Enabled = True


            'can I load data from family tree?
            If pass6 = 0 Then Exit Sub 'no


            'LOAD data from familytree (if you can)

            OpenSV("SELECT * FROM [Qry_Registry_Connect_People_Details" &
                    "] WHERE [person_ID]=" & Trim(Str(pass1)) & ";")
            If MaxRowSV = -1 Then Exit Sub 'no data

            ' The commitment check covers no occupation field, and the import below sets none:
            ' only names, birth date, address, suburb, phones and email.
            If Len(Trim(Comm_Surname.Text)) > 0 _
            Or Len(Trim(Comm_Given.Text)) > 0 _
            Or Len(Trim(Comm_Preffered_Given.Text)) > 0 _
            Or Len(Trim(Comm_Other.Text)) > 0 _
            Or Len(Trim(Com_Birthdate.Text)) > 0 _
            Or Len(Trim(Comm_street1.Text)) > 0 _
            Or Len(Trim(Comm_street2.Text)) > 0 _
            Or Len(Trim(commitment_postcode.Text)) > 0 _
            Or Len(Trim(Commitment_state.Text)) > 0 _
            Or Len(Trim(Comm_phone.Text)) > 0 _
            Or Len(Trim(Comm_mobile.Text)) > 0 _
            Or Len(Trim(comm_email.Text)) > 0 _
            Or Commitment_suburb.SelectedIndex > 0 _
            Then
                Dim i As Integer = MsgBox("Some data already exists that has been entered." & Carriage_R_D &
                "Continue with importing data from the family file?",
                  MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc)
                If i = vbNo Then
                    Exit Sub
                End If
            End If

            'Given Name
            Try
                Comm_Given.Text = Dtset_S_V.Tables("QRY_1").Rows(0).Item("Name")
            Catch ex As Exception
            End Try

            'bride and groom surname may differ
            'it depends on whether the 'other surname' has been activated or not!

            'commitment surname  (depends on which has been specified on form)
            Dim other_surname As String = ViewSV("Other_surname", 0)
            Dim surname_hide As Integer = ViewSV("Surname_hidden", 0)
            ' The same other-surname rule as for bride and groom picks the commitment surname.
            If Len(other_surname) > 0 And surname_hide = 0 Then
                Comm_Surname.Text = other_surname
            Else
                Comm_Surname.Text = ViewSV("Surname", 0)
            End If


            Comm_Preffered_Given.Text = ViewSV("Preferred_Name", 0)
            Comm_Other.Text = ViewSV("Middle_name", 0)

            Comm_title.Text = ViewSV("Title", 0)

            Com_Birthdate.Text = Date_Short_Time(ViewSV("Birthdate", 0))

            Try
                If Len(Com_Birthdate.Text) > 6 Then
                    ' A "1800" year is masked as "XXXX" here too, for example "03/07/1800" to
                    ' "03/07/XXXX".
                    If Right1(Com_Birthdate.Text, 4) = "1800" Then
                        Com_Birthdate.Text = Left1(Com_Birthdate.Text, Len(Com_Birthdate.Text) - 4) & "XXXX"
                    End If
                End If
            Catch ex As Exception

            End Try

            If Len(Trim(Com_Birthdate.Text)) <> 0 Then
                Call Work_out_birthday_age(Com_Birthdate, Com_age)
            End If

            Comm_street1.Text = ViewSV("Res_street", 0)
            Comm_street2.Text = ViewSV("Res_street2", 0)

            Dim suburb_id As Integer = ViewSV("suburb_id", 0)

            ' The suburb is selected by the first matching id; with no match, the selection stays
            ' as it was.
            For i = 0 To Commitment_suburb.Items.Count - 1
                If ComboItemD10(Commitment_suburb, 1, i) = suburb_id Then
                    Commitment_suburb.SelectedIndex = i
                    Exit For
                End If
            Next
            commitment_postcode.Text = ViewSV("postcode_var", 0)
            Commitment_state.Text = ViewSV("Res_state", 0)

            Comm_phone.Text = ViewSV("phone", 0)

            Dim mobile_phone As String = ViewSV("Mobile_phone", 0)
            'Commitment phone takes precedence ... check that first
            Dim family_mobile As String = ViewSV("family_mobile", 0)

            ' The personal mobile wins over the family mobile; if both are empty, the box is
            ' unchanged.
            If Len(mobile_phone) > 0 Then
                Comm_mobile.Text = mobile_phone
            ElseIf Len(family_mobile) > 0 Then
                Comm_mobile.Text = family_mobile
            End If

            Dim personal_email As String = ViewSV("Personal_email", 0)
            Dim Family_email As String = ViewSV("Family_email", 0)
            If Len(personal_email) > 0 Then
                comm_email.Text = personal_email
            ElseIf Len(Family_email) > 0 Then
                comm_email.Text = Family_email
            End If

        Catch ex As Exception
            Dim ErrLabel As String = ""
            err("Registry Commitment Link", ex, ErrLabel, 0)
        End Try
    End Sub


    Sub unload_PreFlight()
        ' Resume Next lets each Dispose run even if an earlier one raises an error, so one failing
        ' form does not keep the others alive.
        On Error Resume Next

        Commitment_Pre_Flight.Dispose()
        Funerals_Pre_Flight.Dispose()
        Weddings_Pre_Flight.Dispose()
    End Sub

    Sub Reset_Commitment()
        ' Sponsor_Change is held at -1 through the reset and set back to 0 at the end.
        Sponsor_Change = -1
        ' Break_link_active is -1 only for the duration of the programmatic click and is restored
        ' to 0 straight after.
        Break_link_active = -1
        Btn_Comm_Break_Link.PerformClick()
        Break_link_active = 0
        ' A SelectedIndex of -1 leaves each combo with no item chosen, which the link import's
        ' existing-data check does not count as entered data.
        Commitment_Type.SelectedIndex = -1
        Commitment_Location.SelectedIndex = -1
        Comittment_Officiating.SelectedIndex = -1
        Commitment_suburb.SelectedIndex = -1
        Sponsor1.SelectedIndex = -1
        Sponsor2.SelectedIndex = -1
        Registry_Main_Tab.Text = ""
        Comm_Surname.Text = ""
        Comm_Given.Text = ""
        Comm_Preffered_Given.Text = ""
        Comm_Other.Text = ""
        Comm_title.Text = ""
        Com_Birthdate.Text = ""
        Comm_Birthplace.Text = ""
        Comm_street1.Text = ""
        Comm_street2.Text = ""
        commitment_postcode.Text = ""
        Commitment_state.Text = ""
        Comm_phone.Text = ""
        Comm_mobile.Text = ""
        comm_email.Text = ""
        Commitment_date.Text = ""
        Commitment_certificate.Text = ""
        Comm_sponsor1.Text = ""
        Comm_sponsor2.Text = ""
        Comm_notes.Text = ""
        Com_age.Text = "" 'the age box
        ' Zeroing the record number and change flag means Save_Registry_Data in mode 2 will not
        ' try to save the blank commitment tab.
        Current_Commitment_Record = 0
        Commitment_Change = 0          'data record
        Sponsor_Change = 0
    End Sub

    ''' <summary>
    ''' Clears the wedding entry and both family links, as Reset_Commitment does for commitments.
    ''' </summary>
    Sub Reset_Marriage()
        ' The groom link is broken before the bride link, both within the same Break_link_active
        ' window.
        Break_link_active = -1
        Btn_Groom_Break_Link.PerformClick()
        Btn_Bride_Break_Link.PerformClick()
        Break_link_active = 0
        ' Each combo in the list is set to no selection.
        For Each c As ComboBox In {Marriage_Location, Marriage_Officiating, Groom_suburb, Bride_Suburb, Groom_Occupation, Bride_Occupation, Groom_Conjugal, Bride_Conjugal, Groom_Marriage, Bride_Marriage}
            c.SelectedIndex = -1
        Next
        ' Every listed control, including the two age boxes, has its text blanked.
        For Each t As Control In {Groom_Surname, Groom_Given, Groom_Preffered_Given, Groom_Other, Groom_Title, Groom_Birthdate, Groom_Birth_Place, Groom_Residenance_Period,
                                  Groom_Street1, Groom_Street2, Groom_postcode, Groom_State, Groom_Phone, Groom_Mobile, Groom_Email, Groom_Father, Groom_Father_Country, Groom_Mother, Groom_mother_Country,
                                  Bride_Surname, Bride_Given, Bride_Preffered_Given, Bride_Other, Bride_Title, Bride_Birthdate, Bride_Birth_Place, Bride_Residenance_Period,
                                  Bride_Street1, Bride_Street2, Bride_Postcode, Bride_State, Bride_Phone, Bride_mobile, Bride_Email, Bride_Father, Bride_Father_Country, Bride_Mother, Bride_Mother_country,
                                  Marriage_Cetificate, Marriage_date, Submission_date, Marriage_Witness1, Marriage_Witness2, Marriage_Notes, Groom_age, Bride_Age}
            t.Text = ""
        Next
        ' Zeroing these keeps a later mode 2 save from writing the blank marriage tab.
        Current_Marriage_Record = 0
        Marriage_Change = 0
    End Sub

    ''' <summary>
    ''' Clears the funeral entry and its family link, as Reset_Commitment does for commitments.
    ''' </summary>
    Sub Reset_Funeral()
        ' The funeral link is broken while Break_link_active is -1, then the flag returns to 0.
        Break_link_active = -1
        Btn_Funeral_Break_Link.PerformClick()
        Break_link_active = 0
        ' The funeral combos, including the relationship suburb, are set to no selection.
        For Each c As ComboBox In {Funeral_Location, Funeral_Officiating, Directors, Funeral_Interment, Funeral_relationship_suburb}
            c.SelectedIndex = -1
        Next
        ' Every funeral and relative text control listed here, plus Death_Calc, is blanked.
        For Each t As Control In {Funeral_Surname, funeral_Given, Funeral_Preffered_Given, Funeral_Other, Funeral_Title, Funeral_Birthdate, Funeral_PasseAway_date, Funeral_Date,
                                  Funeral_Cetificate, Funeral_Notes, Funeral_Relationship, Funeral_Relationship_Surname, Funeral_Relationship_Given, Relative_Title,
                                  Funeral_Relationship_Street1, Funeral_Relationship_Street2, Funeral_Relationship_Postcode, Funeral_Relationship_State,
                                  Funeral_Relationship_Phone, Funeral_Relationship_Mobile, funeral_Relationship_Email, Death_Calc}
            t.Text = ""
        Next
        ' With the record and change flag at 0, Save_Registry_Data in mode 2 skips this tab.
        Current_Funeral_Record = 0
        Funeral_Change = 0
    End Sub

    ''' <summary>
    ''' Saves the tab on screen: mode 1 from the Save button, mode 2 before the form moves on (then
    ''' only when the tab has changes). 0 stops the caller: the save returned False because the user
    ''' keeps an incomplete record open.
    ''' </summary>
    Function Save_Registry_Data(mode As Integer) As Integer
        ' Tab 0 is commitment, 1 is marriage and 2 is funeral; any other tab index saves nothing
        ' and returns -1.
        Select Case Registry_Main_Tab.SelectedIndex
            ' AndAlso calls the save only when the condition before it is true; for example mode 2
            ' with Commitment_Change 0 skips Save_Commitment and returns -1, while mode 1 always
            ' calls it.
            Case 0 : If (mode = 1 Or Commitment_Change = -1) AndAlso Not Save_Commitment() Then Return 0
            Case 1 : If (mode = 1 Or Marriage_Change = -1) AndAlso Not Save_Marriage() Then Return 0
            Case 2 : If (mode = 1 Or Funeral_Change = -1) AndAlso Not Save_Funeral() Then Return 0
        End Select
        ' -1 tells the caller it may proceed, either because the save succeeded or because nothing
        ' needed saving.
        Return -1
    End Function

    ''' <summary>
    ''' Rebuilds the commitment type list from Qry_Registry_Comittment_list, the list Registry_New_Item adds to.
    ''' </summary>
    Sub load_Commitment()
        ' Items are cleared before refilling, so entries from an earlier load are removed rather
        ' than kept alongside the new ones.
        Commitment_Type.Items.Clear()
        Registry_Fill("Qry_Registry_Comittment_list", "Commitment", Commitment_Type)
    End Sub

End Class
