' Lays out the basic filter screen's eight list boxes and their labels from a saved on/off setup,
' and keeps a selection in one of those lists from standing alongside a selection in another.
' Configure_Basic reads the setup, counts the enabled lists, and hands each enabled list its
' running position; Basic_Control then routes it to the Turn_on routine for that count, which
' places it on a fixed grid. Lists that are switched off are hidden and unchecked by Turn_off. The
' module builds bracketed condition fragments from controls on the filter forms, passed back
' through ByRef strings for a caller to join into a query. Its Clear routines remove matching
' entries from the condition and And/Or lists.
#Region "Imports"
Imports System.IO
#End Region

Partial Public Class Format_Filters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Giving focus to the Active list clears the selection in every other list, so only one list
    ''' holds a selection at a time; this uses GotFocus rather than a selection change, and the
    ''' matching SelectedIndexChanged handler below is empty.
    ''' </summary>
    Private Sub Basic_Active_GotFocus(sender As Object, e As EventArgs) Handles Basic_Active.GotFocus
        Basic_Status.SelectedIndex = -1
        Basic_Group.SelectedIndex = -1
        Basic_Potential.SelectedIndex = -1
        Basic_Family_Group.SelectedIndex = -1
        Basic_Occupation.SelectedIndex = -1
        Basic_SMS.SelectedIndex = -1
        Basic_Email.SelectedIndex = -1
    End Sub

    Private Sub Basic_Active_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Basic_Active.SelectedIndexChanged
    End Sub

    Private Sub Basic_Potential_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Basic_Potential.SelectedIndexChanged
        ' Clearing the other lists below raises their own SelectedIndexChanged handlers with index
        ' -1; this early exit stops those handlers from clearing lists in turn, and keeps a
        ' cleared list from wiping the one just chosen.
        If Basic_Potential.SelectedIndex = -1 Then Exit Sub
        Basic_Status.SelectedIndex = -1
        Basic_Group.SelectedIndex = -1
        Basic_Active.SelectedIndex = -1
        Basic_Family_Group.SelectedIndex = -1
        Basic_Occupation.SelectedIndex = -1
        Basic_SMS.SelectedIndex = -1
        Basic_Email.SelectedIndex = -1
    End Sub

    Private Sub Basic_Family_Group_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Basic_Family_Group.SelectedIndexChanged
        ' Same guard as the other handlers: a selection cleared by another list's handler (index
        ' -1) must not clear the rest.
        If Basic_Family_Group.SelectedIndex = -1 Then Exit Sub
        Basic_Status.SelectedIndex = -1
        Basic_Group.SelectedIndex = -1
        Basic_Active.SelectedIndex = -1
        Basic_Potential.SelectedIndex = -1
        Basic_Occupation.SelectedIndex = -1
        Basic_SMS.SelectedIndex = -1
        Basic_Email.SelectedIndex = -1
    End Sub

    Private Sub Basic_Occupation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Basic_Occupation.SelectedIndexChanged
        ' Exits on -1 so that being cleared from another handler does not cascade into clearing
        ' the list the user just picked from.
        If Basic_Occupation.SelectedIndex = -1 Then Exit Sub
        Basic_Status.SelectedIndex = -1
        Basic_Group.SelectedIndex = -1
        Basic_Active.SelectedIndex = -1
        Basic_Potential.SelectedIndex = -1
        Basic_Family_Group.SelectedIndex = -1
        Basic_SMS.SelectedIndex = -1
        Basic_Email.SelectedIndex = -1
    End Sub

    Private Sub Basic_SMS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Basic_SMS.SelectedIndexChanged
        ' Exits on -1 so only a real pick in this list clears the selections in the others.
        If Basic_SMS.SelectedIndex = -1 Then Exit Sub
        Basic_Status.SelectedIndex = -1
        Basic_Group.SelectedIndex = -1
        Basic_Active.SelectedIndex = -1
        Basic_Potential.SelectedIndex = -1
        Basic_Family_Group.SelectedIndex = -1
        Basic_Occupation.SelectedIndex = -1
        Basic_Email.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Like the Active list, the Email list clears the other lists' selections when it gets focus,
    ''' not when its selection changes.
    ''' </summary>
    Private Sub Basic_Email_GotFocus(sender As Object, e As EventArgs) Handles Basic_Email.GotFocus
        Basic_Status.SelectedIndex = -1
        Basic_Group.SelectedIndex = -1
        Basic_Active.SelectedIndex = -1
        Basic_Potential.SelectedIndex = -1
        Basic_Family_Group.SelectedIndex = -1
        Basic_Occupation.SelectedIndex = -1
        Basic_SMS.SelectedIndex = -1
    End Sub

    Private Sub Basic_Email_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Basic_Email.SelectedIndexChanged
    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click
        ' ShowDialog blocks until the configuration dialog closes, so Configure_Basic below lays
        ' out the lists from the setup as it stands once the dialog is done.
        Filters_Config.ShowDialog()

        Configure_Basic()
    End Sub

    ''' <summary>
    ''' Rebuilds the visible layout from the setup file: one flag per list, -1 for shown and 0 for
    ''' hidden, then places the shown lists by how many there are.
    ''' </summary>
    Sub Configure_Basic()
        Dim found As Integer
        ' Eight slots, indexes 0 to 7, in the list order given in the comment below; -1 marks a
        ' list to show.
        Dim select_setting(7) As Integer
        Dim count_bc As Integer
        Dim setupB As StreamReader
        Dim ssb As Integer

        found = 0
        ' 0 status
        ' 1 group
        ' 2 active
        ' 3 Potential
        ' 4 Family
        ' 5 Occupation
        ' 6 SMS
        ' 7 email
        If (File.Exists(local_setting_path & "Basic_Filtering_Setup.dat")) Then
            ' The file is read one line per list in index order, so it must hold no more than
            ' eight lines; missing trailing lines leave their slots at 0, which hides those lists.
            count_bc = 0
            setupB = New IO.StreamReader(local_setting_path & "Basic_Filtering_Setup.dat")
            Do While setupB.Peek <> -1
                ' Each line is converted to Boolean for this comparison, so a line reading True
                ' shows that list and a line reading False hides it.
                If setupB.ReadLine = True Then
                    select_setting(count_bc) = -1
                Else
                    select_setting(count_bc) = 0
                End If
                count_bc = count_bc + 1
            Loop
            setupB.Close()
            setupB.Dispose()
        Else

            ' With no setup file, every list is shown, which leads to the eight-list grid below.
            For ssb = 0 To 7
                select_setting(ssb) = -1
            Next

        End If

        ' found ends up as the number of shown lists, 0 to 8, and picks which layout is used.
        For count_bc = 0 To 7
            If select_setting(count_bc) = -1 Then
                found = found + 1
            End If
        Next

        ' When found is 0 neither branch runs, so the lists keep whatever visibility and placement
        ' they had before.
        Select Case found
            Case 1, 2, 3, 4, 5, 6, 7
                ' object position
                ' 1 status label 1 status list
                ' 2 group label 2 group list
                ' 3 active Label3 active list
                ' 4 potential Label 4 potential list
                ' 5 family Label 5 family list
                ' 6 occupation Label6 occupation list
                ' 7 sms Label 7 sms list
                ' 8 email Label 8 email list
                count_bc = 0
                ' count_bc is the 1-based slot among the shown lists, given out in the fixed order
                ' Status, Group, Active, Potential, Family, Occupation, SMS, Email. For example,
                ' with only Status hidden, found is 7 and Group gets slot 1, so Turn_on7 puts its
                ' label at (28, 51).
                If select_setting(0) = -1 Then
                    count_bc = count_bc + 1
                    Basic_Control(Basic_Status, Basic_Label_1, count_bc, found)
                Else
                    ' A hidden list also has every item unchecked, so hidden lists add no checked
                    ' choices.
                    Turn_off(Basic_Status, Basic_Label_1)
                End If

                If select_setting(1) = -1 Then
                    count_bc = count_bc + 1
                    Basic_Control(Basic_Group, Basic_Label_2, count_bc, found)
                Else
                    Turn_off(Basic_Group, Basic_Label_2)
                End If
                If select_setting(2) = -1 Then
                    count_bc = count_bc + 1
                    Basic_Control(Basic_Active, Basic_Label_3, count_bc, found)
                Else
                    Turn_off(Basic_Active, Basic_Label_3)
                End If
                If select_setting(3) = -1 Then
                    count_bc = count_bc + 1
                    Basic_Control(Basic_Potential, Basic_Label_4, count_bc, found)
                Else
                    Turn_off(Basic_Potential, Basic_Label_4)
                End If
                If select_setting(4) = -1 Then
                    count_bc = count_bc + 1
                    Basic_Control(Basic_Family_Group, Basic_Label_5, count_bc, found)
                Else
                    Turn_off(Basic_Family_Group, Basic_Label_5)
                End If
                If select_setting(5) = -1 Then
                    count_bc = count_bc + 1
                    Basic_Control(Basic_Occupation, Basic_Label_6, count_bc, found)
                Else
                    Turn_off(Basic_Occupation, Basic_Label_6)
                End If
                If select_setting(6) = -1 Then
                    count_bc = count_bc + 1
                    Basic_Control(Basic_SMS, Basic_Label_7, count_bc, found)
                Else
                    Turn_off(Basic_SMS, Basic_Label_7)
                End If
                If select_setting(7) = -1 Then
                    count_bc = count_bc + 1
                    Basic_Control(Basic_Email, Basic_Label_8, count_bc, found)
                Else
                    Turn_off(Basic_Email, Basic_Label_8)
                End If
            Case 8
                ' All eight shown: a fixed grid of four columns by two rows, each list 208 by 242,
                ' with no call to Turn_off so no checks are cleared.
                Basic_Label_1.Visible = True
                Basic_Label_2.Visible = True
                Basic_Label_3.Visible = True
                Basic_Label_4.Visible = True
                Basic_Label_5.Visible = True
                Basic_Label_6.Visible = True
                Basic_Label_7.Visible = True
                Basic_Label_8.Visible = True

                Basic_Status.Visible = True
                Basic_Group.Visible = True
                Basic_Active.Visible = True
                Basic_Potential.Visible = True
                Basic_Family_Group.Visible = True
                Basic_Occupation.Visible = True
                Basic_SMS.Visible = True
                Basic_Email.Visible = True

                Basic_Label_1.Location = New Point(28, 51)
                Basic_Label_2.Location = New Point(249, 51)
                Basic_Label_3.Location = New Point(472, 51)
                Basic_Label_4.Location = New Point(691, 51)


                Basic_Label_5.Location = New Point(28, 327)
                Basic_Label_6.Location = New Point(249, 327)
                Basic_Label_7.Location = New Point(472, 327)
                Basic_Label_8.Location = New Point(691, 327)

                Basic_Status.Location = New Point(31, 71)
                Basic_Group.Location = New Point(252, 71)
                Basic_Active.Location = New Point(473, 71)
                Basic_Potential.Location = New Point(694, 71)

                Basic_Family_Group.Location = New Point(31, 345)
                Basic_Occupation.Location = New Point(252, 345)
                Basic_SMS.Location = New Point(473, 345)
                Basic_Email.Location = New Point(694, 345)

                Basic_Status.Size = New Size(208, 242)
                Basic_Group.Size = New Size(208, 242)
                Basic_Active.Size = New Size(208, 242)
                Basic_Potential.Size = New Size(208, 242)

                Basic_Family_Group.Size = New Size(208, 242)
                Basic_Occupation.Size = New Size(208, 242)
                Basic_SMS.Size = New Size(208, 242)
                Basic_Email.Size = New Size(208, 242)
        End Select

    End Sub

    ''' <summary>
    ''' cnt is the total number of shown lists and selects the layout; pos is this list's slot
    ''' within it. A cnt outside 1 to 7 matches no case and leaves the control untouched.
    ''' </summary>
    Sub Basic_Control(ByVal lsBx As ListBox, ByVal lb As Label, ByVal pos As Integer, ByVal cnt As Integer)
        Select Case cnt
            Case 7
                Turn_on7(lsBx, lb, pos)
            Case 6
                Turn_on6(lsBx, lb, pos)
            Case 5
                Turn_on5(lsBx, lb, pos)
            Case 4
                Turn_on4(lsBx, lb, pos)
            Case 3
                Turn_on3(lsBx, lb, pos)
            Case 2
                Turn_on2(lsBx, lb, pos)
            Case 1
                Turn_on1(lsBx, lb, pos)
        End Select

    End Sub
    ''' <summary>
    ''' Hides the list and its label and unchecks every item; the loop runs zero times on an empty
    ''' list.
    ''' </summary>
    Sub Turn_off(ByVal lsBx As CheckedListBox, ByVal lb As Label)
        Dim Clear_Basic As Integer

        lsBx.Visible = False
        lb.Visible = False

        For Clear_Basic = 0 To (lsBx.Items.Count - 1)
            lsBx.SetItemChecked(Clear_Basic, False)
        Next
    End Sub
    ''' <summary>
    ''' Seven lists: slots 1 to 4 fill the top row, and slots 5 to 7 form a bottom row that starts
    ''' further right so the three sit under the four.
    ''' </summary>
    Sub Turn_on7(ByVal lsBx As CheckedListBox, ByVal lb As Label, ByVal pos As Integer)
        lsBx.Visible = True
        lb.Visible = True
        Select Case pos
            Case 1
                lb.Location = New Point(28, 51)
                lsBx.Location = New Point(31, 71)
                lsBx.Size = New Size(208, 242)

            Case 2
                lb.Location = New Point(249, 51)
                lsBx.Location = New Point(252, 71)
                lsBx.Size = New Size(208, 242)
            Case 3
                lb.Location = New Point(472, 51)
                lsBx.Location = New Point(473, 71)
                lsBx.Size = New Size(208, 242)
            Case 4
                lb.Location = New Point(691, 51)
                lsBx.Location = New Point(694, 71)
                lsBx.Size = New Size(208, 242)
            Case 5
                lb.Location = New Point(143, 325)
                lsBx.Location = New Point(146, 343)
                lsBx.Size = New Size(208, 242)
            Case 6
                lb.Location = New Point(364, 324)
                lsBx.Location = New Point(367, 343)
                lsBx.Size = New Size(208, 242)
            Case 7
                lb.Location = New Point(585, 325)
                lsBx.Location = New Point(588, 344)
                lsBx.Size = New Size(208, 242)
        End Select

    End Sub
    ''' <summary>
    ''' Six lists: three wider columns (268) in each of two rows, slots 1 to 3 on top and 4 to 6
    ''' below.
    ''' </summary>
    Sub Turn_on6(ByVal lsBx As CheckedListBox, ByVal lb As Label, ByVal pos As Integer)
        lsBx.Visible = True
        lb.Visible = True
        Select Case pos
            Case 1
                lb.Location = New Point(28, 51)
                lsBx.Location = New Point(31, 69)
                lsBx.Size = New Size(268, 242)

            Case 2
                lb.Location = New Point(328, 51)
                lsBx.Location = New Point(331, 69)
                lsBx.Size = New Size(268, 242)
            Case 3
                lb.Location = New Point(630, 51)
                lsBx.Location = New Point(633, 69)
                lsBx.Size = New Size(268, 242)
            Case 4
                lb.Location = New Point(28, 325)
                lsBx.Location = New Point(31, 344)
                lsBx.Size = New Size(268, 242)
            Case 5
                lb.Location = New Point(328, 325)
                lsBx.Location = New Point(331, 344)
                lsBx.Size = New Size(268, 242)
            Case 6
                lb.Location = New Point(630, 325)
                lsBx.Location = New Point(633, 344)
                lsBx.Size = New Size(268, 242)
        End Select

    End Sub
    ''' <summary>
    ''' Five lists: three across the top, with slots 4 and 5 on the bottom row shifted right to sit
    ''' between the top columns.
    ''' </summary>
    Sub Turn_on5(ByVal lsBx As CheckedListBox, ByVal lb As Label, ByVal pos As Integer)
        lsBx.Visible = True
        lb.Visible = True
        Select Case pos
            Case 1
                lb.Location = New Point(28, 51)
                lsBx.Location = New Point(31, 69)
                lsBx.Size = New Size(268, 242)

            Case 2
                lb.Location = New Point(328, 51)
                lsBx.Location = New Point(331, 69)
                lsBx.Size = New Size(268, 242)
            Case 3
                lb.Location = New Point(630, 51)
                lsBx.Location = New Point(633, 69)
                lsBx.Size = New Size(268, 242)
            Case 4
                lb.Location = New Point(176, 323)
                lsBx.Location = New Point(179, 342)
                lsBx.Size = New Size(268, 242)
            Case 5
                lb.Location = New Point(476, 323)
                lsBx.Location = New Point(479, 342)
                lsBx.Size = New Size(268, 242)
        End Select

    End Sub
    ''' <summary>
    ''' Four lists: one row of four at full height (514) instead of two rows.
    ''' </summary>
    Sub Turn_on4(ByVal lsBx As CheckedListBox, ByVal lb As Label, ByVal pos As Integer)
        lsBx.Visible = True
        lb.Visible = True
        Select Case pos
            Case 1
                lb.Location = New Point(28, 51)
                lsBx.Location = New Point(31, 71)
                lsBx.Size = New Size(208, 514)

            Case 2
                lb.Location = New Point(249, 51)
                lsBx.Location = New Point(252, 71)
                lsBx.Size = New Size(208, 514)
            Case 3
                lb.Location = New Point(472, 51)
                lsBx.Location = New Point(473, 71)
                lsBx.Size = New Size(208, 514)
            Case 4
                lb.Location = New Point(691, 51)
                lsBx.Location = New Point(694, 71)
                lsBx.Size = New Size(208, 514)

        End Select

    End Sub
    ''' <summary>
    ''' Three lists: one row of three wide, full-height columns.
    ''' </summary>
    Sub Turn_on3(ByVal lsBx As CheckedListBox, ByVal lb As Label, ByVal pos As Integer)
        lsBx.Visible = True
        lb.Visible = True
        Select Case pos
            Case 1
                lb.Location = New Point(28, 51)
                lsBx.Location = New Point(31, 69)
                lsBx.Size = New Size(268, 514)

            Case 2
                lb.Location = New Point(328, 51)
                lsBx.Location = New Point(331, 69)
                lsBx.Size = New Size(268, 514)
            Case 3
                lb.Location = New Point(630, 51)
                lsBx.Location = New Point(633, 69)
                lsBx.Size = New Size(268, 514)

        End Select

    End Sub
    ''' <summary>
    ''' Two lists: two wide, full-height columns, shifted right toward the middle of the form.
    ''' </summary>
    Sub Turn_on2(ByVal lsBx As CheckedListBox, ByVal lb As Label, ByVal pos As Integer)
        lsBx.Visible = True
        lb.Visible = True
        Select Case pos
            Case 1
                lb.Location = New Point(181, 51)
                lsBx.Location = New Point(184, 69)
                lsBx.Size = New Size(268, 514)

            Case 2
                lb.Location = New Point(481, 51)
                lsBx.Location = New Point(484, 69)
                lsBx.Size = New Size(268, 514)
        End Select

    End Sub
    ''' <summary>
    ''' One list: a single wide, full-height column placed near the horizontal middle of the form.
    ''' </summary>
    Sub Turn_on1(ByVal lsBx As CheckedListBox, ByVal lb As Label, ByVal pos As Integer)
        lsBx.Visible = True
        lb.Visible = True
        Select Case pos
            Case 1
                lb.Location = New Point(329, 51)
                lsBx.Location = New Point(332, 69)
                lsBx.Size = New Size(268, 514)


        End Select

    End Sub
End Class

Module F_Pre_Other_Conditions
    ''' <summary>
    ''' Only when the marital filter flag is nonzero, adds the Marital column to both the selected
    ''' and grouped column lists and sets Marital to the clause for the chosen option. If no option
    ''' matches, such as index -1, Marital stays empty but the columns are still added.
    ''' </summary>
    Sub Pre_Check_Marital_Status(ByRef Marital As String, ByRef Build As String, ByRef Grouped As String)
        If Format_Marital_Status <> 0 Then
            Build &= ",[Marital]"
            Grouped &= ",[Marital]"
            Marital = ""

            ' Each option tests a fixed set of Marital codes; for example, index 2 produces " AND
            ' ([Marital] = 3 OR [Marital] = 14) ".
            Select Case Format_Filters_More.Marital_option.SelectedIndex
                Case 0
                    Marital = " AND ([Marital] = 1 OR [Marital] = 8 OR [Marital] = 9 OR [Marital] = 10) "
                    Dim temp_dob As String
                    ' Option 0 also selects Birthdate and an age column: the whole-year DateDiff
                    ' from birthdate to the chosen date, or -99 when that difference is not
                    ' positive. Birthdate is added to the grouped columns so it matches the
                    ' selected ones.
                    temp_dob = DB_Date_Format(Format_Filters_More.Single_date.Value)
                    Build &= ",[Birthdate],IIf(DateDiff(""yyyy"", [birthdate], """ & temp_dob & """) > 0, DateDiff(""yyyy"", [birthdate], """ & temp_dob & """), -99) As age"
                    Grouped &= ",[Birthdate]"
                Case 1
                    Marital = " AND ([Marital] = 2 OR [Marital] = 11 OR [Marital] = 12 OR [Marital] = 13) "
                Case 2
                    Marital = " AND ([Marital] = 3 OR [Marital] = 14) "

                Case 3
                    Marital = " AND ([Marital] = 4 OR [Marital] = 15) "
                Case 4
                    Marital = " AND ([Marital] = 8 OR [Marital] = 10) "
                Case 5
                    Marital = " AND ([Marital] = 11 OR [Marital] = 13) "
                Case 6
                    Marital = " AND ([Marital] = 9 OR [Marital] = 10 OR [Marital] = 12 OR [Marital] = 13 OR [Marital] = 14 OR [Marital] = 15)  "


            End Select
        End If
    End Sub
    ''' <summary>
    ''' Adds an inclusive range on Alpha_sort between the lower and upper box texts, compared as
    ''' strings. Each double quote in the text is doubled so it stays inside the quoted literal.
    ''' When the flag is 0, Alpha_Filter keeps its incoming value.
    ''' </summary>
    Sub Pre_Check_Alpha_Filters(ByRef Alpha_Filter As String)
        If Format_Alphabetical_active <> 0 Then
            Alpha_Filter = " AND ([Alpha_sort] >= """ & Replace(Format_Filters_More.Alpha_lower.Text, """", """""") & """ And [Alpha_sort] <= """ & Replace(Format_Filters_More.Alpha_upper.Text, """", """""") & """) "
        End If
    End Sub
    Sub Pre_Check_Gender_option(ByRef Gender As String)
        ' The checks below run in order and each overwrites Gender, so if more than one box is
        ' checked Female wins over Male and Male over Unknown; with none checked, Gender keeps its
        ' incoming value.
        If format_Gender_active <> 0 Then
            Dim fGender As Integer
            Dim gen_answer As Integer

            fGender = 50
            gen_answer = 0
            Format_Find_Table(fGender, gen_answer)

            If Format_Filters_More.Gender_UnKnown.Checked Then
                Gender = " AND [Gender]=0 "
            End If
            If Format_Filters_More.Gender_Male.Checked Then
                Gender = " AND [Gender]=1 "
            End If
            If Format_Filters_More.Gender_Female.Checked Then
                Gender = " AND [Gender]=2 "
            End If
        End If
    End Sub

    ''' <summary>
    ''' Joins the checked family boxes with OR into one bracketed group. For example, Active and
    ''' Archive checked gives "([condition]=0 OR [condition]=3)". With none checked, the result is
    ''' "()".
    ''' </summary>
    Sub Setup_Family_Conditions(ByRef Fam_conditions As String)
        Fam_conditions = ""

        If Format_Filters.Fam_Active.Checked Then
            ' The length test decides whether an OR separator is needed, so the first checked term
            ' has none.
            If Len(Fam_conditions) = 0 Then
                Fam_conditions &= "[condition]=0"
            Else
                Fam_conditions &= " OR [condition]=0"
            End If
        End If
        If Format_Filters.Fam_Privacy.Checked Then
            If Len(Fam_conditions) = 0 Then
                Fam_conditions &= "[condition]=1"
            Else
                Fam_conditions &= " OR [condition]=1"
            End If
        End If
        If Format_Filters.Fam_Prospect.Checked Then
            If Len(Fam_conditions) = 0 Then
                Fam_conditions &= "[condition]=2"
            Else
                Fam_conditions &= " OR [condition]=2"
            End If
        End If
        If Format_Filters.Fam_Archive.Checked Then
            If Len(Fam_conditions) = 0 Then
                Fam_conditions &= "[condition]=3"
            Else
                Fam_conditions &= " OR [condition]=3"
            End If
        End If
        Fam_conditions = "(" & Fam_conditions & ")"

    End Sub
    ''' <summary>
    ''' Builds a bracketed OR group in the same way, but each checked box tests its own column for 1
    ''' rather than one shared column. For example, Privacy and Deceased give "([privacy]=1 OR
    ''' [decease]=1)".
    ''' </summary>
    Sub Setup_Individual_Conditions(ByRef In_conditions As String)
        In_conditions = ""

        If Format_Filters.In_Active.Checked Then
            If Len(In_conditions) = 0 Then
                In_conditions &= "[active]=1"
            Else
                In_conditions &= " OR [active]=1"
            End If
        End If
        If Format_Filters.In_Privacy.Checked Then
            If Len(In_conditions) = 0 Then
                In_conditions &= "[privacy]=1"
            Else
                In_conditions &= " OR [privacy]=1"
            End If
        End If
        If Format_Filters.In_Prospect.Checked Then
            If Len(In_conditions) = 0 Then
                In_conditions &= "[prospect]=1"
            Else
                In_conditions &= " OR [prospect]=1"
            End If
        End If
        If Format_Filters.In_Archive.Checked Then
            If Len(In_conditions) = 0 Then
                In_conditions &= "[archive]=1"
            Else
                In_conditions &= " OR [archive]=1"
            End If
        End If
        If Format_Filters.In_Contacts.Checked Then
            If Len(In_conditions) = 0 Then
                In_conditions &= "[contact]=1"
            Else
                In_conditions &= " OR [contact]=1"
            End If
        End If
        If Format_Filters.In_Deceased.Checked Then
            If Len(In_conditions) = 0 Then
                In_conditions &= "[decease]=1"
            Else
                In_conditions &= " OR [decease]=1"
            End If
        End If
        In_conditions = "(" & In_conditions & ")"

    End Sub
    ''' <summary>
    ''' Removes the individual condition with this id from In_Condition, and from each of the four
    ''' And/Or lists removes the entry whose first field is 14 and second field is the id.
    ''' </summary>
    Sub Clear_Individual_Options(ByVal id As Integer)
        Dim spin As Integer

        ' Exit For after the removal matters: the loop bound is fixed when the loop starts, so
        ' going on after a list shrinks would step past its end. As a result, only the first match
        ' in each list is removed.
        For spin = 0 To (Format_Filters.In_Condition.Items.Count - 1)
            If ListItemD(Format_Filters.In_Condition, spin) = id Then
                If spin > -1 Then
                    ListRemove(Format_Filters.In_Condition, spin)
                    Exit For
                End If
            End If
        Next
        For spin = 0 To (Format_Filters.List_Or_Plus.Items.Count - 1)
            ' Entries in the And/Or lists are matched on two fields: 14 here marks an individual
            ' condition entry, and 15 is used for family ones in Clear_Family_Options.
            If ListItemD5(Format_Filters.List_Or_Plus, 1, spin) = 14 Then
                If ListItemD5(Format_Filters.List_Or_Plus, 2, spin) = id Then
                    ListRemove(Format_Filters.List_Or_Plus, spin)
                    Exit For
                End If
            End If
        Next
        For spin = 0 To (Format_Filters.List_Or_Minus.Items.Count - 1)
            If ListItemD5(Format_Filters.List_Or_Minus, 1, spin) = 14 Then
                If ListItemD5(Format_Filters.List_Or_Minus, 2, spin) = id Then
                    ListRemove(Format_Filters.List_Or_Minus, spin)
                    Exit For
                End If
            End If
        Next
        For spin = 0 To (Format_Filters.List_And_Plus.Items.Count - 1)
            If ListItemD5(Format_Filters.List_And_Plus, 1, spin) = 14 Then
                If ListItemD5(Format_Filters.List_And_Plus, 2, spin) = id Then
                    ListRemove(Format_Filters.List_And_Plus, spin)
                    Exit For
                End If
            End If
        Next
        For spin = 0 To (Format_Filters.List_And_Minus.Items.Count - 1)
            If ListItemD5(Format_Filters.List_And_Minus, 1, spin) = 14 Then
                If ListItemD5(Format_Filters.List_And_Minus, 2, spin) = id Then
                    ListRemove(Format_Filters.List_And_Minus, spin)
                    Exit For
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Mirror of Clear_Individual_Options for family conditions: removes the id from fam_condition
    ''' and the first entry tagged 15 with that id from each And/Or list.
    ''' </summary>
    Sub Clear_Family_Options(ByVal id As Integer)
        Dim spin As Integer

        For spin = 0 To (Format_Filters.fam_condition.Items.Count - 1)
            If ListItemD(Format_Filters.fam_condition, spin) = id Then
                If spin > -1 Then
                    ListRemove(Format_Filters.fam_condition, spin)
                    Exit For
                End If
            End If
        Next

        ' Each list is scanned on its own, so an id missing from one list still gets removed from
        ' the others.
        For spin = 0 To (Format_Filters.List_Or_Plus.Items.Count - 1)
            If ListItemD5(Format_Filters.List_Or_Plus, 1, spin) = 15 Then
                If ListItemD5(Format_Filters.List_Or_Plus, 2, spin) = id Then
                    ListRemove(Format_Filters.List_Or_Plus, spin)
                    Exit For
                End If
            End If
        Next

        For spin = 0 To (Format_Filters.List_Or_Minus.Items.Count - 1)
            If ListItemD5(Format_Filters.List_Or_Minus, 1, spin) = 15 Then
                If ListItemD5(Format_Filters.List_Or_Minus, 2, spin) = id Then
                    ListRemove(Format_Filters.List_Or_Minus, spin)
                    Exit For
                End If
            End If
        Next

        For spin = 0 To (Format_Filters.List_And_Plus.Items.Count - 1)
            If ListItemD5(Format_Filters.List_And_Plus, 1, spin) = 15 Then
                If ListItemD5(Format_Filters.List_And_Plus, 2, spin) = id Then
                    ListRemove(Format_Filters.List_And_Plus, spin)
                    Exit For
                End If
            End If
        Next

        For spin = 0 To (Format_Filters.List_And_Minus.Items.Count - 1)
            If ListItemD5(Format_Filters.List_And_Minus, 1, spin) = 15 Then
                If ListItemD5(Format_Filters.List_And_Minus, 2, spin) = id Then
                    ListRemove(Format_Filters.List_And_Minus, spin)
                    Exit For
                End If
            End If
        Next

    End Sub
End Module
