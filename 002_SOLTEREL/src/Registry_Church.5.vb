Imports System.Diagnostics.Process
Imports System.IO
Imports System.Math
Imports System.Text.RegularExpressions.Regex
Imports TXTextControl
Imports TxSpell.Windows.Forms
Imports System.Net.WebRequestMethods
Imports GrapeCity.ActiveReports.Toc
Imports System.Net.Mime.MediaTypeNames

Partial Public Class Registry_Church
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the form may move on: after a save, after the user chooses to leave
    ''' without saving, or after an error has been reported. It returns False only when the user
    ''' declines to leave an incomplete record.
    ''' </summary>
    Public Function Save_Funeral()

        Try

            ' Surname is checked before Given Name, so only one missing field is reported per
            ' attempt.
            If Len(Trim(Funeral_Surname.Text)) = 0 Then

                ' Raises the btn_Funeral Click, so its handler runs before the prompt is shown.
                Call btn_Funeral.PerformClick()

                If MsgBox("Unable to save this Funeral Record until you have entered a 'Surname'" & Carriage_R_D & "Continue without saving this file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then

                    ' A Yes answer lets the caller continue even though nothing was written.
                    Return True
                Else
                    Return False
                End If

            End If

            If Len(Trim(funeral_Given.Text)) = 0 Then

                Call btn_Funeral.PerformClick()

                If MsgBox("Unable to save this Funeral Record until you have entered a 'Given Name'" & Carriage_R_D & "Continue without saving this file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then

                    Return True
                Else
                    Return False
                End If

            End If

            Dim Edit_Row As Integer
            Dim Test_Value As Integer
            Dim Link_Row As Integer
            ' Edit_Row = -1 means add a new row and 0 means edit row 0 of the query. It is also
            ' sent as the first cloud field.
            If Current_Funeral_Record = 0 Then

                ' Add a record
                Call OpenSE("Tbl_Registry_Funeral_Table")

                Edit_Row = -1

            Else

                ' Edit a record
                Call OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Table] WHERE [Funeral_Record_id] = " & CStr(Current_Funeral_Record) & ";")

                If MaxRowSE > -1 Then
                    Edit_Row = 0
                Else
                    ' If the stored id has no row, the record is added again under a new id from
                    ' get_unique_id, which replaces Current_Funeral_Record.
                    Edit_Row = -1
                End If

            End If

            If Edit_Row = -1 Then

                ' A row is added only when get_unique_id returns -1. Otherwise no funeral row is
                ' written, but the link step below still runs with the current id.
                If get_unique_id(Test_Value, 75) = -1 Then
                    Current_Funeral_Record = Test_Value

                    Call AddRowSE()
                    Call RowDataSE("Funeral_Record_id", Test_Value)

                    Call RowDataSE("Surname", Trim(Funeral_Surname.Text))
                    Call RowDataSE("Given", Trim(funeral_Given.Text))
                    Call RowDataSE("Location_id", ComboItemD(Funeral_Location, -1))
                    Call RowDataSE("Officating_id", ComboItemD(Funeral_Officiating, -1))
                    Call RowDataSE("Funeral_Directors_Id", ComboItemD(Directors, -1))
                    Call RowDataSE("Suburb_id", ComboItemD10(Funeral_relationship_suburb, 1, -1))

                    Call RowDataSE("Certificate_Number", Trim(Funeral_Cetificate.Text))
                    Call RowDataSE("Preffered_Name", Trim(Funeral_Preffered_Given.Text))
                    Call RowDataSE("Middle_Name", Trim(Funeral_Other.Text))
                    Call RowDataSE("Title", Trim(Funeral_Title.Text))

                    Dim Dob As String = Trim(Funeral_Birthdate.Text)
                    ' An unknown year typed as XXXX is stored as 1800. For example, 03/07/XXXX
                    ' becomes 03/07/1800. This assumes the placeholder is the last four
                    ' characters.
                    If InStr(1, Dob, "XXXX") > 0 Then
                        Dob = Left1(Dob, Len(Dob) - 4) & "1800"
                    End If
                    Call RowDataSE("BirthDate", Dob)
                    Call RowDataSE("Passed_Away", Trim(Funeral_PasseAway_date.Text))
                    Call RowDataSE("Funeral_Date", Trim(Funeral_Date.Text))

                    ' Burial_Cremated stores 1 for burial and 2 for any other choice. The edit
                    ' branch and the cloud data use the same codes.
                    If Radio_Burial.Checked Then
                        Call RowDataSE("Burial_Cremated", 1)
                    Else
                        Call RowDataSE("Burial_Cremated", 2)
                    End If

                    Call RowDataSE("Interment_id", ComboItemD(Funeral_Interment, -1))
                    Call RowDataSE("Relationship", Trim(Funeral_Relationship.Text))
                    Call RowDataSE("Rel_Surname", Trim(Funeral_Relationship_Surname.Text))
                    Call RowDataSE("Rel_Given", Trim(Funeral_Relationship_Given.Text))
                    Call RowDataSE("Rel_Title", Trim(Relative_Title.Text))
                    Call RowDataSE("Street1", Trim(Funeral_Relationship_Street1.Text))
                    Call RowDataSE("Street2", Trim(Funeral_Relationship_Street2.Text))
                    Call RowDataSE("Post_Code", Trim(Funeral_Relationship_Postcode.Text))
                    Call RowDataSE("State", Trim(Funeral_Relationship_State.Text))
                    Call RowDataSE("Phone", Trim(Funeral_Relationship_Phone.Text))
                    Call RowDataSE("Mobile", Trim(Funeral_Relationship_Mobile.Text))
                    Call RowDataSE("Email", Trim(funeral_Relationship_Email.Text))

                    Call RowDataSE("Notes", Trim(Funeral_Notes.Text))

                    Call UpdateRowSE()

                End If

            Else

                ' These columns must match the add branch above. A column added in one branch only
                ' is left stale or blank in the other case.
                Call EditSE("Surname", 0, Trim(Funeral_Surname.Text))
                Call EditSE("Given", 0, Trim(funeral_Given.Text))
                Call EditSE("Location_id", 0, ComboItemD(Funeral_Location, -1))
                Call EditSE("Officating_id", 0, ComboItemD(Funeral_Officiating, -1))
                Call EditSE("Funeral_Directors_Id", 0, ComboItemD(Directors, -1))
                Call EditSE("Suburb_id", 0, ComboItemD10(Funeral_relationship_suburb, 1, -1))
                Call EditSE("Certificate_Number", 0, Trim(Funeral_Cetificate.Text))
                Call EditSE("Preffered_Name", 0, Trim(Funeral_Preffered_Given.Text))
                Call EditSE("Middle_Name", 0, Trim(Funeral_Other.Text))
                Call EditSE("Title", 0, Trim(Funeral_Title.Text))

                Dim Dob As String = Trim(Funeral_Birthdate.Text)

                If InStr(1, Dob, "XXXX") > 0 Then
                    Dob = Left1(Dob, Len(Dob) - 4) & "1800"
                End If

                Call EditSE("BirthDate", 0, Dob)
                Call EditSE("Passed_Away", 0, Trim(Funeral_PasseAway_date.Text))
                Call EditSE("Funeral_Date", 0, Trim(Funeral_Date.Text))
                If Radio_Burial.Checked Then
                    Call EditSE("Burial_Cremated", 0, 1)
                Else
                    Call EditSE("Burial_Cremated", 0, 2)
                End If

                Call EditSE("Interment_id", 0, ComboItemD(Funeral_Interment, -1))
                Call EditSE("Relationship", 0, Trim(Funeral_Relationship.Text))
                Call EditSE("Rel_Surname", 0, Trim(Funeral_Relationship_Surname.Text))
                Call EditSE("Rel_Given", 0, Trim(Funeral_Relationship_Given.Text))
                Call EditSE("Rel_Title", 0, Trim(Relative_Title.Text))
                Call EditSE("Street1", 0, Trim(Funeral_Relationship_Street1.Text))
                Call EditSE("Street2", 0, Trim(Funeral_Relationship_Street2.Text))
                Call EditSE("Post_Code", 0, Trim(Funeral_Relationship_Postcode.Text))
                Call EditSE("State", 0, Trim(Funeral_Relationship_State.Text))
                Call EditSE("Phone", 0, Trim(Funeral_Relationship_Phone.Text))
                Call EditSE("Mobile", 0, Trim(Funeral_Relationship_Mobile.Text))
                Call EditSE("Email", 0, Trim(funeral_Relationship_Email.Text))

                Call EditSE("Notes", 0, Trim(Funeral_Notes.Text))

            End If

            Call SaveSE()


            Try

                ' The family link is keyed on the funeral id. It is updated or deleted when it
                ' exists and added only when Funeral_Connect_Surname_id is above zero.
                Call OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [funeral_id] = " & CStr(Current_Funeral_Record) & ";")

                If MaxRowSE > -1 Then

                    If Funeral_Connect_Surname_id > 0 Then

                        Call EditSE("Surname_id", 0, Funeral_Connect_Surname_id)
                        Call EditSE("Funeral_id", 0, Current_Funeral_Record)
                        Call EditSE("Funeral_Person_id", 0, Funeral_Connect_Person_id)
                        Call EditSE("Record_Date", 0, Trim(Funeral_Date.Text))

                    Else

                        ' With no surname id, every link row for this funeral is removed.
                        Call DeleteAllRowsSE()

                    End If

                    Link_Row = -1

                Else

                    If Funeral_Connect_Surname_id > 0 Then

                        Call AddRowSE()

                        Call RowDataSE("Surname_id", Funeral_Connect_Surname_id)
                        Call RowDataSE("Funeral_id", Current_Funeral_Record)
                        Call RowDataSE("Funeral_Person_id", Funeral_Connect_Person_id)
                        Call RowDataSE("Record_Date", Trim(Funeral_Date.Text))

                        Call UpdateRowSE()

                        Link_Row = -1

                    End If

                End If

                ' If there is no existing link and no surname id, nothing changed, so nothing is
                ' saved.
                If Link_Row = -1 Then

                    Call SaveSE()

                End If


                ' The fields are joined with "☺" in a fixed order that the receiving side depends
                ' on. Fields must be added or removed in step with it. An empty date is sent as an
                ' empty field, so the positions still line up.
                If Cloud_Active = -1 Then

                    Cloud_Data = CStr(Edit_Row)

                    Cloud_Data = Cloud_Data & "☺" & CStr(Current_Funeral_Record)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Surname.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(funeral_Given.Text)

                    Cloud_Data = Cloud_Data & "☺" & ComboItemD(Funeral_Location, -1)
                    Cloud_Data = Cloud_Data & "☺" & ComboItemD(Funeral_Officiating, -1)
                    Cloud_Data = Cloud_Data & "☺" & ComboItemD(Directors, -1)
                    Cloud_Data = Cloud_Data & "☺" & ComboItemD10(Funeral_relationship_suburb, 1, -1)

                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Cetificate.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Preffered_Given.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Other.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Title.Text)

                    If Len(Trim(Funeral_Birthdate.Text)) > 0 Then
                        ' The cloud value comes from the raw birthdate text, not the 1800
                        ' substitution stored above.
                        Cloud_Data = Cloud_Data & "☺" & Convert_Date_For_Cloud(CDate(Trim(Funeral_Birthdate.Text)))
                    Else
                        Cloud_Data = Cloud_Data & "☺" & ""
                    End If

                    If Len(Trim(Funeral_PasseAway_date.Text)) > 0 Then
                        Cloud_Data = Cloud_Data & "☺" & Convert_Date_For_Cloud(CDate(Trim(Funeral_PasseAway_date.Text)))
                    Else
                        Cloud_Data = Cloud_Data & "☺" & ""
                    End If

                    If Len(Trim(Funeral_Date.Text)) > 0 Then
                        Cloud_Data = Cloud_Data & "☺" & Convert_Date_For_Cloud(CDate(Trim(Funeral_Date.Text)))
                    Else
                        Cloud_Data = Cloud_Data & "☺" & ""
                    End If

                    If Radio_Burial.Checked = True Then
                        Cloud_Data = Cloud_Data & "☺" & "1"
                    Else
                        Cloud_Data = Cloud_Data & "☺" & "2"
                    End If

                    Cloud_Data = Cloud_Data & "☺" & ComboItemD(Funeral_Interment, -1)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Relationship.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Relationship_Surname.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Relationship_Given.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Relative_Title.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Relationship_Street1.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Relationship_Street2.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Relationship_Postcode.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Relationship_State.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Relationship_Phone.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(Funeral_Relationship_Mobile.Text)
                    Cloud_Data = Cloud_Data & "☺" & Trim(funeral_Relationship_Email.Text)

                    ' The two link ids go last. Zero is sent when there is no family link.
                    Cloud_Data = Cloud_Data & "☺" & Trim(CStr(Funeral_Connect_Surname_id))
                    Cloud_Data = Cloud_Data & "☺" & Trim(CStr(Funeral_Connect_Person_id))

                    Call Create_Cloud_Registry_Funeral_Update(Edit_Row, Cloud_Data, Trim(Funeral_Notes.Text))

                End If

                ' The change flag is cleared only after the link and cloud steps finish. If either
                ' throws, the error is swallowed, the funeral row stays saved, the flag stays set,
                ' and the lock step still runs.
                Funeral_Change = 0

            Catch ex As Exception

            End Try

            ' On a network install, a lock row is added only when none exists for this funeral id.
            ' It is never removed here.
            If Network = -1 Then

                Call OpenSE("SELECT * FROM [Tbl_Registry_funeral_Lock] WHERE [Funeral_id] = " & CStr(Current_Funeral_Record) & ";")

                If MaxRowSE = -1 Then

                    Call AddRowSE()

                    Call RowDataSE("Funeral_id", Current_Funeral_Record)

                    Call UpdateRowSE()
                    Call SaveSE()

                End If

            End If

            ' Delete is enabled because a saved record now exists.
            Tool_Delete.Enabled = True

        Catch ex As Exception

            Dim Mode As String = ""
            ' The error is reported, and the function still returns True below.
            Call err("Registry Save Funeral", ex, Mode, 0)

        End Try

        Return True

    End Function

End Class
