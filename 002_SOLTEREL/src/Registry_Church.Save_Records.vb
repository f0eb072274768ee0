' Saves the funeral, commitment and wedding records typed into the Registry_Church form. Each save
' first checks the required names, then writes or edits the record row through the SE calls, then
' the record's family link row in Tbl_Registry_Family_Link. When Cloud_Active is -1 it also sends
' a ☺-separated cloud record, and when Network is -1 it adds a lock row. Save_Funeral does these
' steps inline, while Save_Commitment and Save_Marriage share them through the private helpers
' below. The Current_*_Record fields carry the record id between calls: 0 means no record yet, and
' adding a row replaces it with the new id.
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
    ''' Returns False only when a name is missing and the user chooses to stay. It returns True when
    ''' the user moves on unsaved, and also every time the checks pass, even if a later step threw
    ''' and err reported it. The funeral row is saved before the link, cloud and lock steps, so a
    ''' failure in those steps leaves the row written.
    ''' </summary>
    Public Function Save_Funeral()

        Try

            ' Trim makes a surname of only spaces count as missing. The btn_Funeral click is
            ' raised before the question is asked.
            If Len(Trim(Funeral_Surname.Text)) = 0 Then

                Call btn_Funeral.PerformClick()

                ' Yes returns True so the caller can go on with nothing saved; No returns False.
                If MsgBox("Unable to save this Funeral Record until you have entered a 'Surname'" & Carriage_R_D & "Continue without saving this file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes Then

                    Return True
                Else
                    Return False
                End If

            End If

            ' Reached only when the surname is present, so at most one question is asked per save.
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
            ' A Current_Funeral_Record of 0 means nothing has been saved yet, so the whole table
            ' is opened as the row set that AddRowSE adds to.
            If Current_Funeral_Record = 0 Then

                ' Add a record
                Call OpenSE("Tbl_Registry_Funeral_Table")

                Edit_Row = -1

            Else

                ' Edit a record
                Call OpenSE("SELECT * FROM [Tbl_Registry_Funeral_Table] WHERE [Funeral_Record_id] = " & CStr(Current_Funeral_Record) & ";")

                ' MaxRowSE is -1 when the query matched no rows. Otherwise row 0 is the record to
                ' edit; for example, id 42 found gives Edit_Row 0.
                If MaxRowSE > -1 Then
                    Edit_Row = 0
                Else
                    ' If the stored id has no row, the record is added again under a new id from
                    ' get_unique_id, which replaces Current_Funeral_Record.
                    Edit_Row = -1
                End If

            End If

            ' Edit_Row also serves as the added/edited flag: it is sent first in the cloud data,
            ' -1 for an add and 0 for an edit.
            If Edit_Row = -1 Then

                ' A row is added only when get_unique_id returns -1. Otherwise no funeral row is
                ' written, but the link step below still runs with the current id.
                If get_unique_id(Test_Value, 75) = -1 Then
                    ' The new id is read back from Test_Value after the call, and 75 is the
                    ' counter argument used for funerals.
                    Current_Funeral_Record = Test_Value

                    ' The new row is built in order: AddRowSE starts it, RowDataSE fills each
                    ' column, and UpdateRowSE ends it before SaveSE.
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
                    ' A birth date with an unknown year is stored with the year 1800, for example
                    ' "05/06/XXXX" becomes "05/06/1800". InStr only tests that "XXXX" is present,
                    ' and the last four characters are the ones replaced.
                    If InStr(1, Dob, "XXXX") > 0 Then
                        Dob = Left1(Dob, Len(Dob) - 4) & "1800"
                    End If
                    Call RowDataSE("BirthDate", Dob)
                    Call RowDataSE("Passed_Away", Trim(Funeral_PasseAway_date.Text))
                    Call RowDataSE("Funeral_Date", Trim(Funeral_Date.Text))

                    ' Burial_Cremated is 1 when Radio_Burial is checked, and 2 in every other
                    ' case.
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

                ' The edit path writes the same columns to row 0 through EditSE, but leaves
                ' Funeral_Record_id alone, so the id does not change.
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

            ' SaveSE runs on both paths, including when get_unique_id gave no id and nothing was
            ' added.
            Call SaveSE()


            Try

                ' The link row is found by funeral_id, using the id that may have just been set by
                ' the add above.
                Call OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [funeral_id] = " & CStr(Current_Funeral_Record) & ";")

                If MaxRowSE > -1 Then

                    ' There are four cases: a link exists with a surname id above 0, so it is
                    ' updated; a link exists with none, so it is deleted; no link exists with an
                    ' id above 0, so one is added; no link and no id, so nothing is saved.
                    If Funeral_Connect_Surname_id > 0 Then

                        Call EditSE("Surname_id", 0, Funeral_Connect_Surname_id)
                        Call EditSE("Funeral_id", 0, Current_Funeral_Record)
                        Call EditSE("Funeral_Person_id", 0, Funeral_Connect_Person_id)
                        Call EditSE("Record_Date", 0, Trim(Funeral_Date.Text))

                    Else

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

                ' Link_Row stays 0 only in the last of those cases, and then SaveSE is skipped.
                If Link_Row = -1 Then

                    Call SaveSE()

                End If


                ' The fields follow the row's column order, each preceded by ☺, and begin with
                ' Edit_Row and the record id. Funeral_Notes is not in the string; it is passed as
                ' its own argument.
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

                    ' If the date text cannot be converted, CDate throws here, and the inner Catch
                    ' reports the error.
                    If Len(Trim(Funeral_Birthdate.Text)) > 0 Then
                        ' The cloud value uses the same 1800 substitution stored above.
                        Cloud_Data = Cloud_Data & "☺" & Convert_Date_For_Cloud(CDate(Registry_Birthdate(Funeral_Birthdate.Text)))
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

                    ' The linked family and person ids are sent even when the link step wrote
                    ' nothing.
                    Cloud_Data = Cloud_Data & "☺" & Trim(CStr(Funeral_Connect_Surname_id))
                    Cloud_Data = Cloud_Data & "☺" & Trim(CStr(Funeral_Connect_Person_id))

                    Call Create_Cloud_Registry_Funeral_Update(Edit_Row, Cloud_Data, Trim(Funeral_Notes.Text))

                End If

                ' The change flag is cleared only after the link and cloud steps finish. If either
                ' throws, the error is reported, the funeral row stays saved, the flag stays set,
                ' and the lock step still runs.
                Funeral_Change = 0

            Catch ex As Exception

                Dim Mode As String = ""
                Call err("Registry Save Funeral", ex, Mode, 0)

            End Try

            ' A lock row is added once per funeral id when Network is -1; an existing lock row is
            ' left as it is. This step runs after the inner Try, even when that step failed.
            If Network = -1 Then

                Call OpenSE("SELECT * FROM [Tbl_Registry_funeral_Lock] WHERE [Funeral_id] = " & CStr(Current_Funeral_Record) & ";")

                If MaxRowSE = -1 Then

                    Call AddRowSE()

                    Call RowDataSE("Funeral_id", Current_Funeral_Record)

                    Call UpdateRowSE()
                    Call SaveSE()

                End If

            End If

            ' Reached on every path past the name checks unless the lock step throws.
            Tool_Delete.Enabled = True

        Catch ex As Exception

            Dim Mode As String = ""
            Call err("Registry Save Funeral", ex, Mode, 0)

        End Try

        Return True

    End Function

    ' ---------------------------------------------------------------------------------------
    ' Commitment and wedding saves, in Save_Funeral's steps: names checked, the record row added
    ' (ids from get_unique_id 73 and 74) or edited, its family links, the cloud record in the
    ' field order the cloud program reads it, the network lock.
    ' ---------------------------------------------------------------------------------------

    ''' <summary>A birth date typed with an unknown year ("XXXX") is kept with the year 1800.</summary>
    Private Shared Function Registry_Birthdate(text As String) As String
        ' For example, "XXXX" at the end of "12/01/XXXX" becomes "1800", giving "12/01/1800". Text
        ' without "XXXX" comes back only trimmed.
        text = Trim(text)
        If InStr(1, text, "XXXX") > 0 Then text = Left1(text, Len(text) - 4) & "1800"
        Return text
    End Function

    ''' <summary>
    ''' Empty text, or text IsDate rejects, gives "", so CDate is never reached with bad input.
    ''' "12/03/2020" gives Convert_Date_For_Cloud of that date.
    ''' </summary>
    Private Shared Function Cloud_Date(text As String) As String
        Return If(Len(Trim(text)) > 0 AndAlso IsDate(Trim(text)), Convert_Date_For_Cloud(CDate(Trim(text))), "")
    End Function

    ''' <summary>Nothing when the names are there; else what Save_Funeral returns for a missing name (True to move on unsaved).</summary>
    Private Function Registry_Names_Given(what As String, tab_button As ToolStripButton, ParamArray fields() As Object) As Object
        ' The fields arrive in pairs: a control, then the label shown in the message. Stepping by
        ' 2 up to Length-2 skips an unpaired last item. The first empty control stops the loop,
        ' and its answer comes back as a boxed Boolean.
        For i As Integer = 0 To fields.Length - 2 Step 2
            If Len(Trim(CType(fields(i), Control).Text)) = 0 Then
                tab_button.PerformClick()
                Return MsgBox("Unable to save this " & what & " Record until you have entered a '" & fields(i + 1) & "'" & Carriage_R_D & "Continue without saving this file?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.Yes
            End If
        Next
        ' Nothing is returned only after every pair has passed, which callers take as leave to
        ' save.
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes the record's (column, value) pairs: a new row under a new id (into record) when record
    ''' is 0 or its row is gone, else its row edited. -1 added, 0 edited, 1 when no id could be had.
    ''' </summary>
    Private Function Save_Registry_Row(table As String, key As String, ByRef record As Integer, counter As Integer, fields(,) As Object) As Integer
        Dim added As Integer = 0
        ' The query runs even when record is 0; the test below then chooses an add whatever it
        ' returned.
        OpenSE("SELECT * FROM [" & table & "] WHERE [" & key & "] = " & record & ";")
        If record = 0 OrElse MaxRowSE = -1 Then
            ' If get_unique_id does not return -1, the method returns 1 before any row or SaveSE,
            ' and callers then return True without the link, cloud or lock steps. As with
            ' Test_Value in Save_Funeral, the new id comes back through record, which is ByRef, so
            ' it lands in the caller's Current_*_Record field.
            If get_unique_id(record, counter) <> -1 Then Return 1
            AddRowSE()
            RowDataSE(key, record)
            added = -1
        End If
        ' Each row of fields holds a column name at (i, 0) and its value at (i, 1). A new row is
        ' filled with RowDataSE; an existing row has row 0 edited with EditSE.
        For i As Integer = 0 To fields.GetUpperBound(0)
            If added = -1 Then RowDataSE(fields(i, 0), fields(i, 1)) Else EditSE(fields(i, 0), 0, fields(i, 1))
        Next
        If added = -1 Then UpdateRowSE()
        SaveSE()
        Return added
    End Function

    ''' <summary>The family link of a record (where picks its row): kept with the linked family and person, removed without one.</summary>
    Private Sub Save_Registry_Link(where As String, surname_id As Integer, fields(,) As Object)
        ' The caller builds the where text. A surname_id of 0 or less deletes every matched row
        ' (none is fine) and still reaches SaveSE.
        OpenSE("SELECT * FROM [Tbl_Registry_Family_Link] WHERE " & where & ";")
        If surname_id <= 0 Then
            DeleteAllRowsSE()
        Else
            ' The loop and UpdateRowSE test MaxRowSE = -1 again to choose the new-row calls, so
            ' the add path relies on MaxRowSE still reading -1 after AddRowSE.
            If MaxRowSE = -1 Then AddRowSE()
            For i As Integer = 0 To fields.GetUpperBound(0)
                If MaxRowSE = -1 Then RowDataSE(fields(i, 0), fields(i, 1)) Else EditSE(fields(i, 0), 0, fields(i, 1))
            Next
            If MaxRowSE = -1 Then UpdateRowSE()
        End If
        ' SaveSE runs for a delete, an add or an edit alike.
        SaveSE()
    End Sub

    Private Sub Registry_Lock(table As String, key As String, record As Integer)
        ' Any Network value other than -1 skips the lock entirely.
        If Network <> -1 Then Exit Sub
        OpenSE("SELECT * FROM [" & table & "] WHERE [" & key & "] = " & record & ";")
        ' In a single-line If, all four colon-separated calls belong to Then, so they run only
        ' when no lock row exists yet.
        If MaxRowSE = -1 Then AddRowSE() : RowDataSE(key, record) : UpdateRowSE() : SaveSE()
    End Sub

    Public Function Save_Commitment() As Boolean
        Try
            ' Two name pairs are checked. A non-Nothing result is returned as the Boolean
            ' Save_Funeral would give.
            Dim ok As Object = Registry_Names_Given("Commitment", btn_Commitment, Comm_Surname, "Surname", Comm_Given, "Given Name")
            If ok IsNot Nothing Then Return ok
            ' The order of these pairs matters to the cloud loop below: BirthDate is at index 12,
            ' Commitment_Date at 21 and Notes at 24. Inserting a pair shifts those indexes.
            Dim values(,) As Object = {{"Commitment_Type", ComboItemD(Commitment_Type, -1)}, {"Surname", Trim(Comm_Surname.Text)}, {"Given", Trim(Comm_Given.Text)},
                {"Location_id", ComboItemD(Commitment_Location, -1)}, {"Officating_id", ComboItemD(Comittment_Officiating, -1)}, {"Suburb_id", ComboItemD10(Commitment_suburb, 1, -1)},
                {"Sponsor1_id", ComboItemD(Sponsor1, -1)}, {"Sponsor2_id", ComboItemD(Sponsor2, -1)}, {"Certificate_Number", Trim(Commitment_certificate.Text)},
                {"Preffered_Name", Trim(Comm_Preffered_Given.Text)}, {"Middle_Name", Trim(Comm_Other.Text)}, {"Title", Trim(Comm_title.Text)},
                {"BirthDate", Registry_Birthdate(Com_Birthdate.Text)}, {"Place_Of_Birth", Trim(Comm_Birthplace.Text)}, {"Street1", Trim(Comm_street1.Text)},
                {"Street2", Trim(Comm_street2.Text)}, {"Post_Code", Trim(commitment_postcode.Text)}, {"State", Trim(Commitment_state.Text)}, {"Phone", Trim(Comm_phone.Text)},
                {"Mobile", Trim(Comm_mobile.Text)}, {"Email", Trim(comm_email.Text)}, {"Commitment_Date", Trim(Commitment_date.Text)},
                {"Sponsor1", Trim(Comm_sponsor1.Text)}, {"Sponsor2", Trim(Comm_sponsor2.Text)}, {"Notes", Trim(Comm_notes.Text)}}
            ' Current_Commitment_Record is passed ByRef and is replaced by the new id when a row
            ' is added.
            Dim added As Integer = Save_Registry_Row("Tbl_Registry_Commitment_Table", "Commitment_Record_id", Current_Commitment_Record, 73, values)
            If added = 1 Then Return True
            ' Commitment_group_id takes the same combo value that was stored as Commitment_Type.
            Save_Registry_Link("[Commitment_id] = " & Current_Commitment_Record, Commitement_Connect_Surname_id,
                {{"Surname_id", Commitement_Connect_Surname_id}, {"Commitment_id", Current_Commitment_Record}, {"Commitment_Person_id", Commitement_Connect_Person_id},
                 {"Commitment_group_id", ComboItemD(Commitment_Type, -1)}, {"Record_Date", Trim(Commitment_date.Text)}})
            If Cloud_Active = -1 Then
                ' The Integer values become text in the list, so the string starts with "-1" or
                ' "0", then the record id.
                Dim cloud As New List(Of String) From {added, Current_Commitment_Record}
                ' The loop stops at 23, before Notes at 24, which is sent as its own argument.
                ' Indexes 12 and 21 go through Cloud_Date, and `& ""` turns Nothing into "". That
                ' gives 2 + 24 + 2 = 28 fields.
                For i As Integer = 0 To 23
                    cloud.Add(If(i = 12 Or i = 21, Cloud_Date(values(i, 1)), values(i, 1) & ""))
                Next
                cloud.Add(Commitement_Connect_Surname_id)
                cloud.Add(Commitement_Connect_Person_id)
                Create_Cloud_Registry_Commitment_Update(added, String.Join("☺", cloud), Trim(Comm_notes.Text))
            End If
            ' The lock is written before Commitment_Change is cleared, so if it throws, the flag
            ' stays set.
            Registry_Lock("Tbl_Registry_Commitment_Lock", "Commitment_id", Current_Commitment_Record)
            Commitment_Change = 0
            Tool_Delete.Enabled = True
        Catch ex As Exception
            err("Registry Save Commitment", ex, "", 0)
        End Try
        Return True
    End Function

    Public Function Save_Marriage() As Boolean
        Try
            ' Four pairs are checked in order: groom surname, groom given, bride surname, bride
            ' given. Only the first missing one is asked about.
            Dim ok As Object = Registry_Names_Given("Wedding", btn_Marriage, Groom_Surname, "Groom's Surname", Groom_Given, "Groom's Given Name", Bride_Surname, "Bride's Surname", Bride_Given, "Bride's Given Name")
            If ok IsNot Nothing Then Return ok
            ' There are 54 pairs. The cloud loop depends on Marriage_Date at 7, Submission_Date at
            ' 8, Groom_BirthDate at 15, Bride_BirthDate at 36 and Marriage_Notes last at 53.
            ' Conjugal and Marriage_Total store SelectedIndex, not text.
            Dim values(,) As Object = {{"Groom_Surname", Trim(Groom_Surname.Text)}, {"Groom_Given", Trim(Groom_Given.Text)}, {"Bride_Surname", Trim(Bride_Surname.Text)},
                {"Bride_Given", Trim(Bride_Given.Text)}, {"Location_id", ComboItemD(Marriage_Location, -1)}, {"Certificate_Number", Trim(Marriage_Cetificate.Text)},
                {"Officating_id", ComboItemD(Marriage_Officiating, -1)}, {"Marriage_Date", Trim(Marriage_date.Text)}, {"Submission_Date", Trim(Submission_date.Text)},
                {"Witness1", Trim(Marriage_Witness1.Text)}, {"Witness2", Trim(Marriage_Witness2.Text)},
                {"Groom_Suburb_id", ComboItemD10(Groom_suburb, 1, -1)}, {"Groom_Preffered_Name", Trim(Groom_Preffered_Given.Text)}, {"Groom_Middle_Name", Trim(Groom_Other.Text)},
                {"Groom_Title", Trim(Groom_Title.Text)}, {"Groom_BirthDate", Registry_Birthdate(Groom_Birthdate.Text)}, {"Groom_Place_Of_Birth", Trim(Groom_Birth_Place.Text)},
                {"Groom_Residancy_Period", Trim(Groom_Residenance_Period.Text)}, {"Groom_Occupation", ComboItemD(Groom_Occupation, -1)}, {"Groom_Conjugal", Groom_Conjugal.SelectedIndex},
                {"Groom_Marriage_Total", Groom_Marriage.SelectedIndex}, {"Groom_Street1", Trim(Groom_Street1.Text)}, {"Groom_Street2", Trim(Groom_Street2.Text)},
                {"Groom_Post_Code", Trim(Groom_postcode.Text)}, {"Groom_State", Trim(Groom_State.Text)}, {"Groom_Phone", Trim(Groom_Phone.Text)}, {"Groom_Mobile", Trim(Groom_Mobile.Text)},
                {"Groom_Email", Trim(Groom_Email.Text)}, {"Groom_Fathers_Name", Trim(Groom_Father.Text)}, {"Groom_Fathers_Country", Trim(Groom_Father_Country.Text)},
                {"Groom_Mothers_Name", Trim(Groom_Mother.Text)}, {"Groom_Mothers_Country", Trim(Groom_mother_Country.Text)},
                {"Bride_Suburb_id", ComboItemD10(Bride_Suburb, 1, -1)}, {"Bride_Preffered_Name", Trim(Bride_Preffered_Given.Text)}, {"Bride_Middle_Name", Trim(Bride_Other.Text)},
                {"Bride_Title", Trim(Bride_Title.Text)}, {"Bride_BirthDate", Registry_Birthdate(Bride_Birthdate.Text)}, {"Bride_Place_Of_Birth", Trim(Bride_Birth_Place.Text)},
                {"Bride_Residancy_Period", Trim(Bride_Residenance_Period.Text)}, {"Bride_Occupation", ComboItemD(Bride_Occupation, -1)}, {"Bride_Conjugal", Bride_Conjugal.SelectedIndex},
                {"Bride_Marriage_Total", Bride_Marriage.SelectedIndex}, {"Bride_Street1", Trim(Bride_Street1.Text)}, {"Bride_Street2", Trim(Bride_Street2.Text)},
                {"Bride_Post_Code", Trim(Bride_Postcode.Text)}, {"Bride_State", Trim(Bride_State.Text)}, {"Bride_Phone", Trim(Bride_Phone.Text)}, {"Bride_Mobile", Trim(Bride_mobile.Text)},
                {"Bride_Email", Trim(Bride_Email.Text)}, {"Bride_Fathers_Name", Trim(Bride_Father.Text)}, {"Bride_Fathers_Country", Trim(Bride_Father_Country.Text)},
                {"Bride_Mothers_Name", Trim(Bride_Mother.Text)}, {"Bride_Mothers_Country", Trim(Bride_Mother_country.Text)}, {"Marriage_Notes", Trim(Marriage_Notes.Text)}}
            ' Current_Marriage_Record is replaced by the new id when a row is added with counter
            ' 74.
            Dim added As Integer = Save_Registry_Row("Tbl_Registry_Marriage_Table", "Marriage_Record_id", Current_Marriage_Record, 74, values)
            If added = 1 Then Return True
            ' There is one link row per partner, with Marriage_pos 1 for the groom and 2 for the
            ' bride. Each is handled on its own, so a groom without a surname id deletes only the
            ' groom's row.
            For Each link In {New Object() {1, Groom_Connect_Surname_id, Groom_Connect_Person_id}, New Object() {2, Bride_Connect_Surname_id, Bride_Connect_Person_id}}
                Save_Registry_Link("[marriage_id] = " & Current_Marriage_Record & " AND [Marriage_pos]=" & link(0), link(1),
                    {{"Surname_id", link(1)}, {"Marriage_id", Current_Marriage_Record}, {"Marriage_Person_id", link(2)}, {"Marriage_pos", link(0)}, {"Record_Date", Trim(Marriage_date.Text)}})
            Next
            If Cloud_Active = -1 Then
                ' As for commitments, the string starts with the added flag and the record id.
                Dim cloud As New List(Of String) From {added, Current_Marriage_Record}
                ' The loop stops at 52, leaving Marriage_Notes for its own argument. Indexes 7, 8,
                ' 15 and 36 are dates, giving 2 + 53 + 4 = 59 fields.
                For i As Integer = 0 To 52
                    cloud.Add(If(i = 7 Or i = 8 Or i = 15 Or i = 36, Cloud_Date(values(i, 1)), values(i, 1) & ""))
                Next
                cloud.AddRange({Groom_Connect_Surname_id, Groom_Connect_Person_id, Bride_Connect_Surname_id, Bride_Connect_Person_id})
                Create_Cloud_Registry_Marriage_Update(added, String.Join("☺", cloud), Trim(Marriage_Notes.Text))
            End If
            ' As with commitments, the lock comes before Marriage_Change is cleared, so a failure
            ' here leaves the flag set.
            Registry_Lock("Tbl_Registry_Marriage_Lock", "Marriage_id", Current_Marriage_Record)
            Marriage_Change = 0
            Tool_Delete.Enabled = True
        Catch ex As Exception
            err("Registry Save Wedding", ex, "", 0)
        End Try
        Return True
    End Function

End Class
