' Two loaders fill the church registry form from the database, one for a commitment record and one
' for a marriage record. On a network install each loader first checks a lock table. If a lock row
' exists for the id, it reports this and stops. Otherwise it writes its own lock row and then
' releases the lock held on the previously shown record. It then resets the form, stores the new
' current id, copies each column of the record row into its control (selecting combo entries by
' scanning for stored ids), loads family link rows to show link text and enable link buttons, and
' zeroes the change counter.
Option Explicit On
Imports System
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports SOLTEREL.My
Imports TXTextControl.DocumentServer.Pdf
Imports TXTextControl.DocumentServer.Pdf.Annotations
Imports TXTextControl.DocumentServer.Pdf.Signatures
Imports TXTextControl
Imports System.Environment
Imports System.Linq
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Partial Public Class Registry_Church
    Inherits System.Windows.Forms.Form
#Region "Load Certificates"
    ''' <summary>
    ''' Test_Validate returning -1 abandons the load before any lock is touched. The lock for the
    ''' new id is written before the lock for Current_Commitment_Record is removed.
    ''' Current_Commitment_Record is replaced only after Reset_Commitment, so the previous id is
    ''' still available when its lock is released.
    ''' </summary>
    Public Sub Load_Commitment_Record(id As Integer)
        Try
            Dim ran, PID As Integer
            Dim bd As String
            If Test_Validate() = -1 Then Exit Sub
            If Startup_Shutdown.Network = TRUE Then
                ' Any lock row for this id (MaxRowSE above -1) blocks the load. The user sees the
                ' message, and neither the form nor the current record changes.
                Call OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Lock] WHERE [Commitment_id] = " & id & ";")
                If (MaxRowSE > -1) Then
                    MsgBox("Unable to open this record as another user is currently editing this record on the network" _
                           & Carriage_R_D & "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc) : Exit Sub
                End If
                ' With no lock row, the record is claimed by adding and saving a row holding this
                ' id, so the check above refuses it to other users.
                If (MaxRowSE = -1) Then
                    Call AddRowSE()
                    Call RowDataSE("Commitment_id", id)
                    Call UpdateRowSE()
                    Call SaveSE()
                End If
                'Remove the record from lock file
                If (Current_Commitment_Record > 0) Then
                    ' Current_Commitment_Record still holds the previously shown id here, so this
                    ' deletes that record's lock rows, not the one just written for id.
                    Call OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Lock] WHERE [Commitment_id] = " & Current_Commitment_Record & ";")
                    If (MaxRowSE > -1) Then Call DeleteAllRowsSE() : Call SaveSE()
                End If
            End If
            ' The flag stays True while the controls are filled. It is cleared again on each exit
            ' that follows: a successful load, a missing record, or an exception.
            loading_Comm_record = TRUE
            Call Reset_Commitment()
            Current_Commitment_Record = id
            Call OpenSV("SELECT * FROM [Tbl_Registry_Commitment_Table] WHERE [commitment_Record_id] = " & id & ";")
            If (MaxRowSV > -1) Then
                ' Each combo item carries an id read by ComboItemD. The loop selects the first
                ' item whose id equals the stored value. If nothing matches, the selection stays
                ' as Reset_Commitment left it. This scan runs even for a stored id of 0, unlike
                ' the guarded scans below.
                PID = ViewSV("Commitment_Type", 0)
                For ran = 0 To Commitment_Type.Items.Count - 1 Step 1
                    If (ComboItemD(Commitment_Type, ran) = PID) Then Commitment_Type.SelectedIndex = ran : Exit For
                Next ran
                Comm_Surname.Text = ViewSV("Surname", 0)
                Comm_Given.Text = ViewSV("Given", 0)
                PID = ViewSV("Location_id", 0)
                ' A stored id of zero or less means no entry, so the scan is skipped and the combo
                ' keeps its reset state.
                If (PID > 0) Then
                    For ran = 0 To Commitment_Location.Items.Count - 1 Step 1
                        If (ComboItemD(Commitment_Location, ran) = PID) Then Commitment_Location.SelectedIndex = ran : Exit For
                    Next ran
                End If
                PID = ViewSV("Officating_id", 0)
                If (PID > 0) Then
                    For ran = 0 To Comittment_Officiating.Items.Count - 1 Step 1
                        If (ComboItemD(Comittment_Officiating, ran) = PID) Then Comittment_Officiating.SelectedIndex = ran : Exit For
                    Next ran
                End If
                PID = ViewSV("Suburb_id", 0)
                If (PID > 0) Then
                    For ran = 0 To Commitment_suburb.Items.Count - 1 Step 1
                        ' The suburb combo is matched through ComboItemD10 with a second argument
                        ' of 1 rather than ComboItemD. Otherwise it uses the same first-match
                        ' scan.
                        If (ComboItemD10(Commitment_suburb, 1, ran) = PID) Then Commitment_suburb.SelectedIndex = ran : Exit For
                    Next ran
                End If
                PID = ViewSV("Sponsor1_id", 0)
                If (PID > 0) Then
                    For ran = 0 To Sponsor1.Items.Count - 1 Step 1
                        If (ComboItemD(Sponsor1, ran) = PID) Then Sponsor1.SelectedIndex = ran : Exit For
                    Next ran
                End If
                PID = ViewSV("Sponsor2_id", 0)
                If (PID > 0) Then
                    For ran = 0 To Sponsor2.Items.Count - 1 Step 1
                        If (ComboItemD(Sponsor2, ran) = PID) Then Sponsor2.SelectedIndex = ran : Exit For
                    Next ran
                End If
                Commitment_certificate.Text = ViewSV("Certificate_Number", 0)
                Comm_Preffered_Given.Text = ViewSV("Preffered_Name", 0)
                Comm_Other.Text = ViewSV("Middle_Name", 0)
                Comm_title.Text = ViewSV("Title", 0)
                ' The date is formatted by Date_Short_Time. If "1800" appears anywhere in the
                ' text, the last four characters are replaced with "XXXX". For example,
                ' "12/05/1800" becomes "12/05/XXXX".
                bd = Date_Short_Time(ViewSV("BirthDate", 0))
                If InStr(1, bd, "1800") > 0 Then
                    bd = Left1(bd, Len(bd) - 4) & "XXXX"
                End If
                Com_Birthdate.Text = bd
                Try
                    ' A second pass on the displayed text replaces only a trailing "1800", and
                    ' only when the text is longer than six characters. Any failure here is
                    ' swallowed by the empty Catch, so the rest of the fields still load.
                    If Len(Com_Birthdate.Text) > 6 Then
                        If Right1(Com_Birthdate.Text, 4) = "1800" Then
                            Com_Birthdate.Text = Left1(Com_Birthdate.Text, Len(Com_Birthdate.Text) - 4) & "XXXX"
                        End If
                    End If
                Catch ex As Exception
                End Try

                Comm_Birthplace.Text = ViewSV("Place_Of_Birth", 0)
                Comm_street1.Text = ViewSV("Street1", 0)
                Comm_street2.Text = ViewSV("Street2", 0)
                commitment_postcode.Text = ViewSV("Post_Code", 0)
                Commitment_state.Text = ViewSV("State", 0)
                Comm_phone.Text = ViewSV("Phone", 0)
                Comm_mobile.Text = ViewSV("Mobile", 0)
                comm_email.Text = ViewSV("Email", 0)
                ' The commitment date goes through the same Date_Short_Time formatting, but its
                ' year is not masked.
                Commitment_date.Text = Date_Short_Time(ViewSV("Commitment_Date", 0))
                Comm_sponsor1.Text = ViewSV("Sponsor1", 0)
                Comm_sponsor2.Text = ViewSV("Sponsor2", 0)
                Comm_notes.Text = ViewSV("Notes", 0)
            Else
                ' The record row is gone. The change counter and current id are cleared, and the
                ' lock this call just wrote for id is deleted. The previous record's lock was
                ' already released above, so no lock remains for this user. The form stays as
                ' Reset_Commitment left it.
                MsgBox("This Commitment record no longer exists and has been removed by another user", MsgBoxStyle.Information, Pc)
                Commitment_Change = 0
                Current_Commitment_Record = 0
                loading_Comm_record = False
                If Startup_Shutdown.Network = TRUE Then
                    Call OpenSE("SELECT * FROM [Tbl_Registry_Commitment_Lock] WHERE [Commitment_id] = " & id & ";")
                    If (MaxRowSE > -1) Then Call DeleteAllRowsSE() : Call SaveSE()
                End If
                Exit Sub

            End If
            ' The lookup uses Current_Commitment_Record, which equals id at this point. Only the
            ' first matching link row (row 0) is read.
            Call OpenSV("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [Commitment_id] = " & Current_Commitment_Record & ";")
            If (MaxRowSV > -1) Then
                Commitement_Connect_Surname_id = ViewSV("Surname_id", 0)
                Commitement_Connect_Person_id = ViewSV("Commitment_Person_id", 0)
                ' The displayed link text comes from Find_Family_Details using the stored surname
                ' and person ids. The break and view buttons are enabled only in this branch. The
                ' other branch leaves them untouched.
                Comm_Family_Link.Text = Registry_Common.Find_Family_Details(Commitement_Connect_Surname_id, Commitement_Connect_Person_id, -1)
                Btn_Comm_Break_Link.Enabled = TRUE
                btn_Comm_View_all_Links.Enabled = TRUE
                Commitement_Connect_Surname = Comm_Family_Link.Text
            Else
                ' With no link row, both connect ids are zeroed, but Commitement_Connect_Surname
                ' and Comm_Family_Link are not changed here.
                Commitement_Connect_Surname_id = 0
                Commitement_Connect_Person_id = 0
            End If
            Tool_Delete.Enabled = True
            loading_Comm_record = False
            ' The counter is zeroed after every control assignment, so it starts at zero for the
            ' freshly loaded record.
            Commitment_Change = 0
        Catch ex As Exception
            Dim Str As String = ""
            ' A failure at any step ends the load here and skips the remaining fields and the
            ' change count reset.
            loading_Comm_record = False
            ' The error is reported under the "Registry Load Commitment" label with an empty extra
            ' string.
            Call Error_Control.err("Registry Load Commitment", ex, Str, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same lock, reset, load and link sequence as Load_Commitment_Record, but against
    ''' the marriage tables and with no loading flag. In the field section, person holds each stored
    ''' id and surname_id serves as the combo index. In the link loops, surname_id and person hold
    ''' row values and Link_id is the row index.
    ''' </summary>
    Public Sub Load_Marriage_Record(id As Integer)
        Try
            Dim bd As String
            Dim person, surname_id, Link_id As Integer
            If Test_Validate() = -1 Then Exit Sub
            If Startup_Shutdown.Network = TRUE Then
                ' Any existing lock row for this marriage id stops the load with a message before
                ' the form is touched.
                Call OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Lock] WHERE [Marriage_id] = " & id & ";")
                If (MaxRowSE > -1) Then
                    MsgBox("Unable to open this record as another user is currently editing this record on the network" _
                           & Carriage_R_D & "If nobody is editing this record then you can unlock this file by returning to the main menu, choose 'Setup' then choose 'Network Locked Files'", MsgBoxStyle.Information, Pc) : Exit Sub
                End If
                If (MaxRowSE = -1) Then
                    Call AddRowSE()
                    Call RowDataSE("Marriage_id", id)
                    Call UpdateRowSE()
                    Call SaveSE()
                End If
                'Remove the record from lock file
                If (Current_Marriage_Record > 0) Then
                    ' Current_Marriage_Record still holds the previously shown id until after
                    ' Reset_Marriage, so this releases that record's lock rows.
                    Call OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Lock] WHERE [Marriage_id] = " & Current_Marriage_Record & ";")
                    If (MaxRowSE > -1) Then Call DeleteAllRowsSE() : Call SaveSE()
                End If
            End If

            Call Reset_Marriage()
            Current_Marriage_Record = id
            Call OpenSV("SELECT * FROM [Tbl_Registry_Marriage_Table] WHERE [Marriage_Record_id] = " & id & ";")
            If (MaxRowSV > -1) Then
                Groom_Surname.Text = ViewSV("Groom_Surname", 0)
                Groom_Given.Text = ViewSV("Groom_Given", 0)
                Bride_Surname.Text = ViewSV("Bride_Surname", 0)
                Bride_Given.Text = ViewSV("Bride_Given", 0)
                ' The location and officiating ids are matched by first-match scan over the combo
                ' items. Ids of zero or less skip the scan.
                person = ViewSV("Location_id", 0)
                If (person > 0) Then
                    For surname_id = 0 To Marriage_Location.Items.Count - 1 Step 1
                        If (ComboItemD(Marriage_Location, surname_id) = person) Then Marriage_Location.SelectedIndex = surname_id : Exit For
                    Next surname_id
                End If
                person = ViewSV("Officating_id", 0)
                If (person > 0) Then
                    For surname_id = 0 To Marriage_Officiating.Items.Count - 1 Step 1
                        If (ComboItemD(Marriage_Officiating, surname_id) = person) Then Marriage_Officiating.SelectedIndex = surname_id : Exit For
                    Next surname_id
                End If
                Marriage_Cetificate.Text = ViewSV("Certificate_Number", 0)
                Marriage_date.Text = Date_Short_Time(ViewSV("Marriage_Date", 0))
                Submission_date.Text = Date_Short_Time(ViewSV("Submission_Date", 0))
                Marriage_Witness1.Text = ViewSV("Witness1", 0)
                Marriage_Witness2.Text = ViewSV("Witness2", 0)
                person = ViewSV("Groom_Suburb_id", 0)
                If (person > 0) Then
                    For surname_id = 0 To Groom_suburb.Items.Count - 1 Step 1
                        ' Suburbs are matched with ComboItemD10 and a second argument of 1, as for
                        ' the commitment suburb.
                        If (ComboItemD10(Groom_suburb, 1, surname_id) = person) Then Groom_suburb.SelectedIndex = surname_id : Exit For
                    Next surname_id
                End If
                Groom_Preffered_Given.Text = ViewSV("Groom_Preffered_Name", 0)
                Groom_Other.Text = ViewSV("Groom_Middle_Name", 0)
                Groom_Title.Text = ViewSV("Groom_Title", 0)
                ' Birth date masking works as in the commitment loader: any "1800" in the
                ' formatted text causes the last four characters to become "XXXX". Only this
                ' single pass is made here.
                bd = Date_Short_Time(ViewSV("Groom_BirthDate", 0))
                If InStr(1, bd, "1800") > 0 Then
                    bd = Left1(bd, Len(bd) - 4) & "XXXX"
                End If
                Groom_Birthdate.Text = bd
                Groom_Birth_Place.Text = ViewSV("Groom_Place_Of_Birth", 0)
                Groom_Residenance_Period.Text = ViewSV("Groom_Residancy_Period", 0)
                person = ViewSV("Groom_Occupation", 0)
                If (person > 0) Then
                    For surname_id = 0 To Groom_Occupation.Items.Count - 1 Step 1
                        If (ComboItemD(Groom_Occupation, surname_id) = person) Then Groom_Occupation.SelectedIndex = surname_id : Exit For
                    Next surname_id
                End If
                ' Conjugal status and marriage total are stored as list positions and assigned
                ' straight to SelectedIndex, not scanned. So 0 selects the first item and -1
                ' leaves the reset selection. A stored value past the item count makes the
                ' assignment throw, ending the load in the Catch.
                person = ViewSV("Groom_Conjugal", 0)
                If (person > -1) Then
                    Groom_Conjugal.SelectedIndex = person
                End If
                person = ViewSV("Groom_Marriage_Total", 0)
                If (person > -1) Then
                    Groom_Marriage.SelectedIndex = person
                End If
                Groom_Street1.Text = ViewSV("Groom_Street1", 0)
                Groom_Street2.Text = ViewSV("Groom_Street2", 0)
                Groom_postcode.Text = ViewSV("Groom_Post_Code", 0)
                Groom_State.Text = ViewSV("Groom_State", 0)
                Groom_Phone.Text = ViewSV("Groom_Phone", 0)
                Groom_Mobile.Text = ViewSV("Groom_Mobile", 0)
                Groom_Email.Text = ViewSV("Groom_Email", 0)
                Groom_Father.Text = ViewSV("Groom_Fathers_Name", 0)
                Groom_Father_Country.Text = ViewSV("Groom_Fathers_Country", 0)
                Groom_Mother.Text = ViewSV("Groom_Mothers_Name", 0)
                Groom_mother_Country.Text = ViewSV("Groom_Mothers_Country", 0)
                Marriage_Notes.Text = ViewSV("Marriage_Notes", 0)
                ' The notes tab shows image 1 when notes text exists and image 0 when it is empty.
                If Len(Marriage_Notes.Text) > 0 Then
                    Tab_Notes.ImageIndex = 1
                Else
                    Tab_Notes.ImageIndex = 0
                End If
                person = ViewSV("Bride_Suburb_id", 0)
                If (person > 0) Then
                    For surname_id = 0 To Bride_Suburb.Items.Count - 1 Step 1
                        If (ComboItemD10(Bride_Suburb, 1, surname_id) = person) Then Bride_Suburb.SelectedIndex = surname_id : Exit For
                    Next surname_id
                End If
                Bride_Preffered_Given.Text = ViewSV("Bride_Preffered_Name", 0)
                Bride_Other.Text = ViewSV("Bride_Middle_Name", 0)
                Bride_Title.Text = ViewSV("Bride_Title", 0)
                bd = Date_Short_Time(ViewSV("Bride_BirthDate", 0))
                If InStr(1, bd, "1800") > 0 Then
                    bd = Left1(bd, Len(bd) - 4) & "XXXX"
                End If
                Bride_Birthdate.Text = bd
                Bride_Birth_Place.Text = ViewSV("Bride_Place_Of_Birth", 0)
                Bride_Residenance_Period.Text = ViewSV("Bride_Residancy_Period", 0)
                person = ViewSV("Bride_Occupation", 0)
                If (person > 0) Then
                    For surname_id = 0 To Bride_Occupation.Items.Count - 1 Step 1
                        If (ComboItemD(Bride_Occupation, surname_id) = person) Then Bride_Occupation.SelectedIndex = surname_id : Exit For
                    Next surname_id
                End If
                person = ViewSV("Bride_Conjugal", 0)
                If (person > -1) Then
                    Bride_Conjugal.SelectedIndex = person
                End If
                person = ViewSV("Bride_Marriage_Total", 0)
                If (person > -1) Then
                    Bride_Marriage.SelectedIndex = person
                End If
                Bride_Street1.Text = ViewSV("Bride_Street1", 0)
                Bride_Street2.Text = ViewSV("Bride_Street2", 0)
                Bride_Postcode.Text = ViewSV("Bride_Post_Code", 0)
                Bride_State.Text = ViewSV("Bride_State", 0)
                Bride_Phone.Text = ViewSV("Bride_Phone", 0)
                Bride_mobile.Text = ViewSV("Bride_Mobile", 0)
                Bride_Email.Text = ViewSV("Bride_Email", 0)
                Bride_Father.Text = ViewSV("Bride_Fathers_Name", 0)
                Bride_Father_Country.Text = ViewSV("Bride_Fathers_Country", 0)
                Bride_Mother.Text = ViewSV("Bride_Mothers_Name", 0)
                Bride_Mother_country.Text = ViewSV("Bride_Mothers_Country", 0)

            Else
                ' The record row is gone. The counter and current id are cleared, and the lock
                ' just written for id is removed, leaving no lock held by this user.
                MsgBox("This Wedding record no longer exists and has been removed by another user", MsgBoxStyle.Information, Pc)
                Marriage_Change = 0
                Current_Marriage_Record = 0
                If Startup_Shutdown.Network = TRUE Then
                    Call OpenSE("SELECT * FROM [Tbl_Registry_Marriage_Lock] WHERE [Marriage_id] = " & id & ";")
                    If (MaxRowSE > -1) Then Call DeleteAllRowsSE() : Call SaveSE()
                End If
                Exit Sub

            End If
            ' Groom links are rows with Marriage_pos=1. With no rows, MaxRowSV is -1 and the loop
            ' body does not run. Every row is visited, and each row with a positive person id
            ' overwrites the groom fields, so the last such row is shown. A later row with person
            ' id 0 zeroes the ids but leaves the text and buttons. For example, rows with person
            ' ids 14 then 0 end with Groom_Connect_Person_id at 0 while the text still shows
            ' person 14's details.
            Call OpenSV("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [marriage_id] = " & Current_Marriage_Record & " AND Marriage_pos=1;")
            For Link_id = 0 To MaxRowSV Step 1
                surname_id = ViewSV("Surname_id", Link_id)
                person = ViewSV("Marriage_Person_id", Link_id)
                If person > 0 Then
                    Groom_Connect_Person_id = person
                    Groom_Connect_Surname_id = surname_id
                    Groom_Family_Link.Text = Registry_Common.Find_Family_Details(surname_id, person, -1)
                    Groom_Connect_surname = Groom_Family_Link.Text
                    Btn_Groom_Break_Link.Enabled = TRUE
                    btn_Groom_View_all_Links.Enabled = TRUE
                Else
                    Groom_Connect_Person_id = 0
                    Groom_Connect_Surname_id = 0
                End If
            Next Link_id
            ' Bride links use Marriage_pos=2 and follow the same last-row-wins rules as the groom
            ' loop.
            Call OpenSV("SELECT * FROM [Tbl_Registry_Family_Link] WHERE [marriage_id] = " & Current_Marriage_Record & " AND Marriage_pos=2;")
            For Link_id = 0 To MaxRowSV Step 1
                surname_id = ViewSV("Surname_id", Link_id)
                person = ViewSV("Marriage_Person_id", Link_id)
                If person > 0 Then
                    Bride_Connect_Person_id = person
                    Bride_Connect_Surname_id = surname_id
                    Bride_Family_Link.Text = Registry_Common.Find_Family_Details(surname_id, person, -1)
                    Bride_Connect_Surname = Bride_Family_Link.Text
                    Btn_Bride_Break_Link.Enabled = TRUE
                    btn_Bride_View_all_Links.Enabled = TRUE
                Else
                    Bride_Connect_Person_id = 0
                    Bride_Connect_Surname_id = 0
                End If
            Next Link_id
            ' Delete is enabled only after the record and its links have loaded without an
            ' exception. The change counter is zeroed last.
            Tool_Delete.Enabled = True
            Marriage_Change = 0
        Catch ex As Exception
            Dim Str As String = ""
            ' Any exception ends the load where it happened, skipping the remaining fields, link
            ' loading and counter reset. It is reported under the "Registry Load Wedding" label.
            Call Error_Control.err("Registry Load Wedding", ex, Str, 0)
        End Try
    End Sub
#End Region


End Class
