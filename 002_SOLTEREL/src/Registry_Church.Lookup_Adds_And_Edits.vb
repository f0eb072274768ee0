' Handles the commitment, marriage and funeral sections of the church registry form. It works out
' ages from birth dates when a date box loses focus, and runs an "add new lookup item" flow for
' the section combo boxes. It also marks a section as changed whenever one of its fields is
' edited. Each add button clears the shared pass1 and pass2, sets pass4, and shows
' Registry_New_Item modally. If pass1 is not 1 afterwards, it sets Registry_Reload_Report_Setup,
' rebuilds the matching combo boxes and selects the entry whose ComboItemD value equals pass2.
' Edit handlers set Commitment_Change or Marriage_Change to -1, and most text handlers also call
' Cap_Toggle.
Imports System.Data.SqlClient
Imports TXTextControl
Imports TXTextControl.SaveFormat
Imports MailBee
Imports MailBee.Mime
Imports MailBee.SmtpMail
Imports MailBee.Pop3Mail
Imports MailBee.ImapMail
Imports System.Net.Mail
Imports GrapeCity.ActiveReports.Export.Pdf.Page
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Registry_Church
    Inherits Form

    'Funeral 
    Private Sub Funeral_Birthdate_LostFocus(sender As Object, e As EventArgs) Handles Funeral_Birthdate.LostFocus

        ' Leaving the birthdate box recalculates the age, and leaving the passed-away box does the
        ' same, so the label is right whichever date is typed last.
        Work_out_Death_age()

    End Sub
    ''' <summary>
    ''' Shows the age at death only when both dates are filled in. A birthdate containing an
    ''' upper-case "X" blanks the label instead. Text that will not convert to a date raises an
    ''' exception, which clears the label.
    ''' </summary>
    Public Sub Work_out_Death_age()

        Try

            ' Both boxes must hold non-blank text after trimming. If either is blank, the Else
            ' branch clears the label, so a half-filled pair never shows a stale age.
            If Len(Trim(Funeral_Birthdate.Text)) > 0 And Len(Trim(Funeral_PasseAway_date.Text)) > 0 Then
                Dim x, y As String
                x = Trim(Funeral_Birthdate.Text)
                If InStr(Funeral_Birthdate.Text, "X") > 0 Then
                    Death_Calc.Text = ""
                    Exit Sub
                End If
                ' The birthdate goes to Workout_Age as trimmed text, while the passed-away date
                ' has already been converted to a Date below.
                y = Trim(x)
                ' Converting the text to Date throws on unreadable input. That jumps to the
                ' Catch, which clears Death_Calc.
                Dim z As Date = Trim(Funeral_PasseAway_date.Text)
                ' Workout_Age is called twice, once to test and once to build the text. Only a
                ' result above zero is shown, and zero or a negative result blanks the label.
                If Workout_Age(y, z) > 0 Then
                    Death_Calc.Text = "Age at Death = " & Workout_Age(y, z) & " years"
                Else
                    Death_Calc.Text = ""
                End If
            Else
                Death_Calc.Text = ""
            End If

        Catch ex As Exception
            Death_Calc.Text = ""

        End Try

    End Sub
    ''' <summary>
    ''' Same recalculation as the birthdate box, so the age follows an edit to either date.
    ''' </summary>
    Private Sub Funeral_PasseAway_date_LostFocus(sender As Object, e As EventArgs) Handles Funeral_PasseAway_date.LostFocus

        Work_out_Death_age()

    End Sub

    ''' <summary>
    ''' Each LostFocus handler passes its own birthdate box and age label to the shared routine, so
    ''' bride, groom and commitment ages use one rule.
    ''' </summary>
    Private Sub Bride_Birthdate_LostFocus(sender As Object, e As EventArgs) Handles Bride_Birthdate.LostFocus
        Work_out_birthday_age(Bride_Birthdate, Bride_Age)
    End Sub
    Private Sub Groom_Birthdate_LostFocus(sender As Object, e As EventArgs) Handles Groom_Birthdate.LostFocus
        Work_out_birthday_age(Groom_Birthdate, Groom_age)
    End Sub
    Private Sub Com_Birthdate_LostFocus(sender As Object, e As EventArgs) Handles Com_Birthdate.LostFocus
        Work_out_birthday_age(Com_Birthdate, Com_age)
    End Sub
    ''' <summary>
    ''' Shows a person's current age in lb, computed from the birthdate text in bx. A blank box or
    ''' an exception clears the label. Text containing "XXXX" in any letter case also clears it,
    ''' because UCase makes the check case-insensitive. If date_Test does not return -1, the label
    ''' is left as it was.
    ''' </summary>
    Public Sub Work_out_birthday_age(bx As TextBox, lb As Label)

        Dim x As String
        Try
            x = Trim(bx.Text)
            If Len(Trim(x)) > 0 Then
                ' Four X characters in a row are required here, unlike the single upper-case X
                ' test in Work_out_Death_age.
                If InStr(1, UCase(x), "XXXX") > 0 Then
                    lb.Text = ""
                    Exit Sub
                End If
                x = Trim(x)
                ' The -1 argument and the -1 result both come from date_Test. Only that result
                ' lets the age be written.
                If date_Test(x, -1) = -1 Then
                    Dim bday As String = Trim(x)
                    ' The age is measured against Now, so it is the person's age today rather than
                    ' at the date of the event.
                    lb.Text = Workout_Age(bday, Now) & " years"
                End If
            Else
                lb.Text = ""
            End If

        Catch ex As Exception
            lb.Text = ""

        End Try

    End Sub

    ''' <summary>
    ''' Adds a new commitment type through Registry_New_Item and then selects it. The other add
    ''' buttons below follow this same sequence with a different pass4 value and combo box.
    ''' </summary>
    Private Sub Btn_Comm_Add_Click(sender As Object, e As EventArgs) Handles Btn_Comm_Add.Click

        Try

            ' pass1 and pass2 are cleared so values left over from an earlier dialog are never
            ' mistaken for this one's result. pass4 is 1 only here. Sponsor buttons use 2,
            ' location buttons 3, officiating buttons 4, directors 5 and interment 6.
            pass1 = 0
            pass2 = 0
            pass4 = 1

            Registry_New_Item.ShowDialog()
            ' A pass1 of 1 after the dialog closes ends the flow with no flag set, no reload and
            ' no selection change.
            If pass1 = 1 Then Exit Sub

            ' Setting this flag only after a successful add ties the report-setup reload to a real
            ' change in the lookup data.
            Registry_Reload_Report_Setup = -1

            ' The commitment type list is refilled by load_Commitment rather than ComboBuild,
            ' unlike the other lists.
            load_Commitment()

            ' The loop is a linear scan for the item whose ComboItemD value equals the id in
            ' pass2. Exit For stops at the first match, so a duplicate value selects the earliest
            ' item. If nothing matches, the selection is left as load_Commitment set it.
            For i As Integer = 0 To Commitment_Type.Items.Count - 1

                If ComboItemD(Commitment_Type, i) = pass2 Then

                    Commitment_Type.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            ' The text passed to err names the action, so the report shows which add button
            ' failed.
            err("Registry Com add new", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds both sponsor combo boxes from PassA and pass2, so a sponsor type added from either
    ''' button appears in both lists.
    ''' </summary>
    Public Sub Registry_Add_Sponsor()

        ComboBuild(Sponsor1, PassA, pass2)
        ComboBuild(Sponsor2, PassA, pass2)

    End Sub
    ''' <summary>
    ''' Uses pass4 = 2, then reloads both sponsor lists and selects the new entry in Sponsor1 only.
    ''' </summary>
    Private Sub Btn_Sponsor_Add_Click(sender As Object, e As EventArgs) Handles Btn_Sponsor_Add.Click

        Try

            pass1 = 0
            pass2 = 0
            pass4 = 2

            Registry_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Registry_Reload_Report_Setup = -1

            ' Both sponsor combos are rebuilt even though only Sponsor1 receives the new selection
            ' below.
            Registry_Add_Sponsor()

            For i As Integer = 0 To Sponsor1.Items.Count - 1

                If ComboItemD(Sponsor1, i) = pass2 Then

                    Sponsor1.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            err("Registry Sponsor1 add new", ex, "", 0)

        End Try

    End Sub
    ''' <summary>
    ''' Same as the Sponsor1 button, including pass4 = 2, but the new entry is selected in Sponsor2.
    ''' </summary>
    Private Sub Btn_Sponsor2_Add_Click(sender As Object, e As EventArgs) Handles Btn_Sponsor2_Add.Click

        Try

            pass1 = 0
            pass2 = 0
            pass4 = 2

            Registry_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Registry_Reload_Report_Setup = -1

            Registry_Add_Sponsor()

            ' Only Sponsor2 is searched and selected here.
            For i As Integer = 0 To Sponsor2.Items.Count - 1

                If ComboItemD(Sponsor2, i) = pass2 Then

                    Sponsor2.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            err("Registry Sponsor 2 add new", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' A location added from any section's button is rebuilt into all three location combos:
    ''' commitment, marriage and funeral.
    ''' </summary>
    Public Sub Registry_Add_Location()

        ComboBuild(Commitment_Location, PassA, pass2)
        ComboBuild(Marriage_Location, PassA, pass2)
        ComboBuild(Funeral_Location, PassA, pass2)

    End Sub
    ''' <summary>
    ''' pass4 = 3 is shared by all three location buttons. They differ only in which combo box is
    ''' searched for the new id afterwards.
    ''' </summary>
    Private Sub Btn_Comm_Location_Click(sender As Object, e As EventArgs) Handles Btn_Comm_Location.Click

        Try

            pass1 = 0
            pass2 = 0
            pass4 = 3
            Registry_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Registry_Reload_Report_Setup = -1

            Registry_Add_Location()

            For i As Integer = 0 To Commitment_Location.Items.Count - 1

                If ComboItemD(Commitment_Location, i) = pass2 Then

                    Commitment_Location.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            err("Registry Comm Location add new", ex, "", 0)

        End Try

    End Sub
    ''' <summary>
    ''' Same location flow as the commitment location button. The new entry is selected in
    ''' Marriage_Location.
    ''' </summary>
    Private Sub Btn_Marriage_Location_Click(sender As Object, e As EventArgs) Handles Btn_Marriage_Location.Click

        Try

            pass1 = 0
            pass2 = 0
            pass4 = 3

            Registry_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Registry_Reload_Report_Setup = -1

            Registry_Add_Location()

            For i As Integer = 0 To Marriage_Location.Items.Count - 1

                If ComboItemD(Marriage_Location, i) = pass2 Then

                    Marriage_Location.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            err("Registry Wedding Location add new", ex, "", 0)

        End Try

    End Sub
    ''' <summary>
    ''' Same location flow. Only Funeral_Location is searched for the new id.
    ''' </summary>
    Private Sub Btn_Funeral_Location_Click(sender As Object, e As EventArgs) Handles Btn_Funeral_Location.Click

        Try

            pass1 = 0
            pass2 = 0
            pass4 = 3

            Registry_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Registry_Reload_Report_Setup = -1

            Registry_Add_Location()

            For i As Integer = 0 To Funeral_Location.Items.Count - 1

                If ComboItemD(Funeral_Location, i) = pass2 Then

                    Funeral_Location.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            err("Registry Wedding Location add new", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' An officiating entry added from any section is rebuilt into the commitment, marriage and
    ''' funeral officiating combos alike.
    ''' </summary>
    Public Sub Registry_Add_Officiating()

        ComboBuild(Comittment_Officiating, PassA, pass2)
        ComboBuild(Marriage_Officiating, PassA, pass2)
        ComboBuild(Funeral_Officiating, PassA, pass2)

    End Sub
    ''' <summary>
    ''' pass4 = 4 is shared by the three officiating buttons. Afterwards, only
    ''' Comittment_Officiating gets the new selection.
    ''' </summary>
    Private Sub btn_Comm_Officiating_Click(sender As Object, e As EventArgs) Handles btn_Comm_Officiating.Click


        Try

            pass1 = 0
            pass2 = 0
            pass4 = 4

            Registry_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Registry_Reload_Report_Setup = -1

            Registry_Add_Officiating()

            For i As Integer = 0 To Comittment_Officiating.Items.Count - 1

                If ComboItemD(Comittment_Officiating, i) = pass2 Then

                    Comittment_Officiating.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            err("Registry Comm officiating add new", ex, "", 0)

        End Try


    End Sub
    ''' <summary>
    ''' Same officiating flow. The new entry is selected in Marriage_Officiating.
    ''' </summary>
    Private Sub btn_Marriage_Officating_Click(sender As Object, e As EventArgs) Handles btn_Marriage_Officating.Click


        Try

            pass1 = 0
            pass2 = 0
            pass4 = 4

            Registry_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Registry_Reload_Report_Setup = -1

            Registry_Add_Officiating()
            For i As Integer = 0 To Marriage_Officiating.Items.Count - 1

                If ComboItemD(Marriage_Officiating, i) = pass2 Then

                    Marriage_Officiating.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            err("Registry Wedding officiating add new", ex, "", 0)

        End Try


    End Sub
    ''' <summary>
    ''' Same officiating flow. The new entry is selected in Funeral_Officiating.
    ''' </summary>
    Private Sub btn_Funeral_Officating_Click(sender As Object, e As EventArgs) Handles btn_Funeral_Officating.Click


        Try

            pass1 = 0
            pass2 = 0
            pass4 = 4

            Registry_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Registry_Reload_Report_Setup = -1

            Registry_Add_Officiating()
            For i As Integer = 0 To Funeral_Officiating.Items.Count - 1

                If ComboItemD(Funeral_Officiating, i) = pass2 Then

                    Funeral_Officiating.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            err("Registry Funeral officiating add new", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' Directors appears in one combo only, so ComboBuild is called directly instead of through a
    ''' shared rebuild routine.
    ''' </summary>
    Private Sub btn_Funeral_Directors_Add_Click(sender As Object, e As EventArgs) Handles btn_Funeral_Directors_Add.Click

        Try

            pass1 = 0
            pass2 = 0
            pass4 = 5

            Registry_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Registry_Reload_Report_Setup = -1

            ' PassA and pass2 are passed to ComboBuild as in the shared rebuild routines. After
            ' the dialog, pass2 holds the id that the loop below looks for.
            ComboBuild(Directors, PassA, pass2)

            For i As Integer = 0 To Directors.Items.Count - 1

                If ComboItemD(Directors, i) = pass2 Then

                    Directors.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            err("Registry Funeral Directors add new", ex, "", 0)

        End Try

    End Sub

    ''' <summary>
    ''' pass4 = 6 is used only here. Funeral_Interment is rebuilt and the new entry is selected in
    ''' the same way as Directors.
    ''' </summary>
    Private Sub btn_Funeral_Interment_Add_Click(sender As Object, e As EventArgs) Handles btn_Funeral_Interment_Add.Click


        Try

            pass1 = 0
            pass2 = 0
            pass4 = 6

            Registry_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub

            Registry_Reload_Report_Setup = -1

            ComboBuild(Funeral_Interment, PassA, pass2)

            For i As Integer = 0 To Funeral_Interment.Items.Count - 1

                If ComboItemD(Funeral_Interment, i) = pass2 Then

                    Funeral_Interment.SelectedIndex = i
                    Exit For

                End If

            Next

        Catch ex As Exception

            err("Registry Funeral Interment add new", ex, "", 0)

        End Try

    End Sub

    'Commitment
    Private Sub Comittment_Type_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Commitment_Type.SelectedIndexChanged
        ' -1 is the "changed" value used for every section flag in this file. Any commitment field
        ' edit sets Commitment_Change to it.
        Commitment_Change = -1
    End Sub
    Private Sub Commitment_Location_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Commitment_Location.SelectedIndexChanged
        Commitment_Change = -1
    End Sub
    Private Sub Comittment_Officiating_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Comittment_Officiating.SelectedIndexChanged
        Commitment_Change = -1
    End Sub
    Private Sub Comm_Given_TextChanged(sender As Object, e As EventArgs) Handles Comm_Given.TextChanged
        Commitment_Change = -1
        ' The change flag is set before Cap_Toggle runs on the name box.
        Cap_Toggle(Comm_Given)
    End Sub
    Private Sub Comm_Surname_TextChanged(sender As Object, e As EventArgs) Handles Comm_Surname.TextChanged
        Commitment_Change = -1
        Cap_Toggle(Comm_Surname)
    End Sub
    Private Sub Comm_Other_TextChanged(sender As Object, e As EventArgs) Handles Comm_Other.TextChanged
        Commitment_Change = -1
        Cap_Toggle(Comm_Other)
    End Sub
    Private Sub Commitment_date_TextChanged(sender As Object, e As EventArgs) Handles Commitment_date.TextChanged

        Commitment_Change = -1

    End Sub
    Private Sub Com_Birthdate_TextChanged(sender As Object, e As EventArgs) Handles Com_Birthdate.TextChanged
        Commitment_Change = -1
    End Sub
    Private Sub Comm_Birthplace_TextChanged(sender As Object, e As EventArgs) Handles Comm_Birthplace.TextChanged
        Commitment_Change = -1
    End Sub
    ''' <summary>
    ''' The street1 text decides whether the commitment map button can be used.
    ''' </summary>
    Private Sub Comm_street1_TextChanged(sender As Object, e As EventArgs) Handles Comm_street1.TextChanged
        Commitment_Change = -1

        ' Trim means a street of only spaces leaves the map button disabled.
        If Len(Trim(Comm_street1.Text)) > 0 Then
            Btn_Commitment_Map.Enabled = True
        Else
            Btn_Commitment_Map.Enabled = False
        End If

        Cap_Toggle(Comm_street1)

    End Sub
    Private Sub Comm_street2_TextChanged(sender As Object, e As EventArgs) Handles Comm_street2.TextChanged
        Commitment_Change = -1
        Cap_Toggle(Comm_street2)

    End Sub
    Private Sub Commitment_state_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Commitment_state.SelectedIndexChanged
        Commitment_Change = -1
    End Sub
    Private Sub Comm_phone_TextChanged(sender As Object, e As EventArgs) Handles Comm_phone.TextChanged
        Commitment_Change = -1
    End Sub
    Private Sub Comm_mobile_TextChanged(sender As Object, e As EventArgs) Handles Comm_mobile.TextChanged
        Commitment_Change = -1

        ' The SMS button is enabled only while the mobile box holds non-blank text.
        If Len(Trim(Comm_mobile.Text)) > 0 Then
            Btn_Commitment_SMS.Enabled = True
        Else
            Btn_Commitment_SMS.Enabled = False
        End If

    End Sub
    Private Sub comm_email_TextChanged(sender As Object, e As EventArgs) Handles comm_email.TextChanged
        Commitment_Change = -1

        ' The email button is enabled only while the email box holds non-blank text.
        If Len(Trim(comm_email.Text)) > 0 Then
            Btn_Commitment_Email.Enabled = True
        Else
            Btn_Commitment_Email.Enabled = False
        End If

    End Sub
    Private Sub Sponsor1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sponsor1.SelectedIndexChanged
        Commitment_Change = -1

        ' Index 0 counts as "no sponsor type", so choosing it resets the selection to -1. That
        ' reset raises this event again with -1, which does not re-enter this branch.
        If Sponsor1.SelectedIndex = 0 Then
            Sponsor1.SelectedIndex = -1
        End If

    End Sub
    ''' <summary>
    ''' Stops a sponsor name from being typed before a sponsor type is chosen. The handler does
    ''' nothing while loading_Comm_record is -1, which is the value used while a record is loaded.
    ''' It also does nothing while Sponsor_Change is -1, which marks text being set by this handler
    ''' itself.
    ''' </summary>
    Private Sub Comm_sponsor1_TextChanged(sender As Object, e As EventArgs) Handles Comm_sponsor1.TextChanged

        If loading_Comm_record = -1 Then
            Exit Sub
        End If

        If Sponsor_Change = -1 Then
            Exit Sub
        End If

        ' Sponsor_Change is held at -1 around clearing the name, so the TextChanged event raised
        ' by that clear exits early instead of showing the message again. It returns to 0
        ' afterwards.
        If Sponsor1.SelectedIndex = -1 Then
            MsgBox("Please choose the Sponsor Type before entering the Sponsor Name.", MsgBoxStyle.Information, Pc)
            Sponsor_Change = -1
            Comm_sponsor1.Text = ""
            Sponsor1.Focus()
            Sponsor_Change = 0
        End If

        ' Emptying the name also removes the sponsor type, so a type is never kept without a name.
        ' This branch also runs right after a rejected entry has been cleared.
        If Len(Trim(Comm_sponsor1.Text)) = 0 Then
            Sponsor1.SelectedIndex = -1
        End If

        Cap_Toggle(Comm_sponsor1)
        ' The section is marked changed even when the typed name was rejected and cleared.
        Commitment_Change = -1

    End Sub
    Private Sub Sponsor2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sponsor2.SelectedIndexChanged
        Commitment_Change = -1

        ' As with Sponsor1, choosing index 0 falls back to no selection.
        If Sponsor2.SelectedIndex = 0 Then
            Sponsor2.SelectedIndex = -1
        End If

    End Sub
    ''' <summary>
    ''' Same rules as Comm_sponsor1_TextChanged, applied to the second sponsor name and the Sponsor2
    ''' type.
    ''' </summary>
    Private Sub Comm_sponsor2_TextChanged(sender As Object, e As EventArgs) Handles Comm_sponsor2.TextChanged
        If loading_Comm_record = -1 Then
            Exit Sub
        End If

        If Sponsor_Change = -1 Then
            Exit Sub
        End If

        ' The same Sponsor_Change guard keeps the clear on the next line from re-entering this
        ' handler.
        If Sponsor2.SelectedIndex = -1 Then
            MsgBox("Please choose the Sponsor Type before entering the Sponsor Name.", MsgBoxStyle.Information, Pc)
            Sponsor_Change = -1
            Comm_sponsor2.Text = ""
            Sponsor2.Focus()
            Sponsor_Change = 0
        End If

        If Len(Trim(Comm_sponsor2.Text)) = 0 Then
            Sponsor2.SelectedIndex = -1
        End If

        Cap_Toggle(Comm_sponsor2)
        Commitment_Change = -1

    End Sub
    ''' <summary>
    ''' The state combo marks a change on both SelectedIndexChanged and TextChanged, so either
    ''' picking from the list or editing its text counts.
    ''' </summary>
    Private Sub Commitment_state_TextChanged(sender As Object, e As EventArgs) Handles Commitment_state.TextChanged
        Commitment_Change = -1
    End Sub

    'Marraiage
    Private Sub Marriage_Location_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Marriage_Location.SelectedIndexChanged
        ' Marriage fields use their own flag, Marriage_Change, separate from Commitment_Change,
        ' with -1 again meaning changed.
        Marriage_Change = -1
    End Sub
    Private Sub Marriage_Officiating_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Marriage_Officiating.SelectedIndexChanged
        Marriage_Change = -1
    End Sub
    Private Sub Marriage_Cetificate_TextChanged(sender As Object, e As EventArgs) Handles Marriage_Cetificate.TextChanged
        Marriage_Change = -1
    End Sub

    Private Sub Marriage_date_TextChanged(sender As Object, e As EventArgs) Handles Marriage_date.TextChanged
        Marriage_Change = -1
    End Sub

    Private Sub Marriage_Witness1_TextChanged(sender As Object, e As EventArgs) Handles Marriage_Witness1.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Marriage_Witness1)
    End Sub
    Private Sub Marriage_Witness2_TextChanged(sender As Object, e As EventArgs) Handles Marriage_Witness2.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Marriage_Witness2)
    End Sub
    Private Sub Groom_Given_TextChanged(sender As Object, e As EventArgs) Handles Groom_Given.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Groom_Given)
    End Sub
    Private Sub Groom_Surname_TextChanged(sender As Object, e As EventArgs) Handles Groom_Surname.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Groom_Surname)
    End Sub
    Private Sub Groom_Other_TextChanged(sender As Object, e As EventArgs) Handles Groom_Other.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Groom_Other)
    End Sub
    ''' <summary>
    ''' The groom birthdate only marks a change here. The age is recalculated when the box loses
    ''' focus.
    ''' </summary>
    Private Sub Groom_Birthdate_TextChanged(sender As Object, e As EventArgs) Handles Groom_Birthdate.TextChanged
        Marriage_Change = -1

    End Sub
    Private Sub Groom_Birth_Place_TextChanged(sender As Object, e As EventArgs) Handles Groom_Birth_Place.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Groom_Birth_Place)
    End Sub

    Private Sub Groom_Residenance_Period_TextChanged(sender As Object, e As EventArgs) Handles Groom_Residenance_Period.TextChanged
        Marriage_Change = -1
    End Sub
    Private Sub Groom_Occupation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Groom_Occupation.SelectedIndexChanged
        Marriage_Change = -1
    End Sub
    Private Sub Groom_Conjugal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Groom_Conjugal.SelectedIndexChanged
        Marriage_Change = -1
    End Sub
    Private Sub Groom_Father_TextChanged(sender As Object, e As EventArgs) Handles Groom_Father.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Groom_Father)
    End Sub
    Private Sub Groom_Father_Country_TextChanged(sender As Object, e As EventArgs) Handles Groom_Father_Country.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Groom_Father_Country)
    End Sub
    ''' <summary>
    ''' The groom street decides whether the groom map button can be used.
    ''' </summary>
    Private Sub Groom_Street1_TextChanged(sender As Object, e As EventArgs) Handles Groom_Street1.TextChanged
        Marriage_Change = -1

        ' There is no Trim here, unlike the commitment street check, so a street of only spaces
        ' still enables the map button.
        If Len(Groom_Street1.Text) > 0 Then
            Btn_Groom_Map.Enabled = True
        Else
            Btn_Groom_Map.Enabled = False
        End If

        Cap_Toggle(Groom_Street1)

    End Sub
    Private Sub Groom_Street2_TextChanged(sender As Object, e As EventArgs) Handles Groom_Street2.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Groom_Street2)
    End Sub
    Private Sub Groom_postcode_TextChanged(sender As Object, e As EventArgs) Handles Groom_postcode.TextChanged
        Marriage_Change = -1
    End Sub
    Private Sub Groom_State_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Groom_State.SelectedIndexChanged
        Marriage_Change = -1
    End Sub
    ''' <summary>
    ''' As with the commitment state, both events of the groom state combo mark the marriage as
    ''' changed.
    ''' </summary>
    Private Sub Groom_State_TextChanged(sender As Object, e As EventArgs) Handles Groom_State.TextChanged
        Marriage_Change = -1
    End Sub
    Private Sub Groom_Phone_TextChanged(sender As Object, e As EventArgs) Handles Groom_Phone.TextChanged
        Marriage_Change = -1
    End Sub
    Private Sub Groom_Mobile_TextChanged(sender As Object, e As EventArgs) Handles Groom_Mobile.TextChanged
        Marriage_Change = -1

        ' The groom SMS button follows the mobile box: non-blank after trimming enables it.
        If Len(Trim(Groom_Mobile.Text)) > 0 Then
            Btn_Groom_SMS.Enabled = True
        Else
            Btn_Groom_SMS.Enabled = False
        End If

    End Sub
    Private Sub Groom_Email_TextChanged(sender As Object, e As EventArgs) Handles Groom_Email.TextChanged
        Marriage_Change = -1

        ' The groom email button is enabled only while the email box holds non-blank text.
        If Len(Trim(Groom_Email.Text)) > 0 Then
            Btn_Groom_Email.Enabled = True
        Else
            Btn_Groom_Email.Enabled = False
        End If

    End Sub
    Private Sub Groom_Mother_TextChanged(sender As Object, e As EventArgs) Handles Groom_Mother.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Groom_Mother)
    End Sub
    Private Sub Groom_mother_Country_TextChanged(sender As Object, e As EventArgs) Handles Groom_mother_Country.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Groom_mother_Country)
    End Sub
    Private Sub Bride_Given_TextChanged(sender As Object, e As EventArgs) Handles Bride_Given.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Bride_Given)
    End Sub
    Private Sub Bride_Surname_TextChanged(sender As Object, e As EventArgs) Handles Bride_Surname.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Bride_Surname)
    End Sub
    Private Sub Bride_Other_TextChanged(sender As Object, e As EventArgs) Handles Bride_Other.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Bride_Other)
    End Sub
    ''' <summary>
    ''' The bride birthdate only marks a change here. The age label is refreshed on LostFocus.
    ''' </summary>
    Private Sub Bride_Birthdate_TextChanged(sender As Object, e As EventArgs) Handles Bride_Birthdate.TextChanged
        Marriage_Change = -1
    End Sub
    Private Sub Bride_Birth_Place_TextChanged(sender As Object, e As EventArgs) Handles Bride_Birth_Place.TextChanged
        Marriage_Change = -1
    End Sub
    Private Sub Bride_Residenance_Period_TextChanged(sender As Object, e As EventArgs) Handles Bride_Residenance_Period.TextChanged
        Marriage_Change = -1
    End Sub
    Private Sub Bride_Occupation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Bride_Occupation.SelectedIndexChanged
        Marriage_Change = -1
    End Sub
    Private Sub Bride_Conjugal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Bride_Conjugal.SelectedIndexChanged
        Marriage_Change = -1
    End Sub

    ''' <summary>
    ''' The bride's father fields mark the marriage as changed and apply Cap_Toggle, the same as the
    ''' groom's.
    ''' </summary>
    Private Sub Bride_Father_TextChanged(sender As Object, e As EventArgs) Handles Bride_Father.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Bride_Father)
    End Sub

    Private Sub Bride_Father_Country_TextChanged(sender As Object, e As EventArgs) Handles Bride_Father_Country.TextChanged
        Marriage_Change = -1
        Cap_Toggle(Bride_Father_Country)
    End Sub

End Class
