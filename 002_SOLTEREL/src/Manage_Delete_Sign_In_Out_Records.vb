''' <summary>
''' The form deletes sign in / out records and sign dates after the user chooses to delete by date
''' (all dates, one stored date, or a date range) or by class (all classes or the ticked ones).
''' Btn_Load_Click checks the choices and asks for confirmation. It then builds a Class_id filter in
''' the shared Sign_Class_Filter, Sign_Class_Filter_Type and Sign_Class_Name, and opens, clears and
''' saves each matching table through DB_Family_Edit_Single, reading MaxRowSE after each OpenSE.
''' When Cloud_Active is -1 it also sends one ☺-separated record describing the deletion. The loaded
''' field stays 0 until the form is first shown, so start-up events do not save the department
''' position or reset the class list.
''' </summary>
Public Class Manage_Delete_Sign_In_Out_Records
    ''' <summary>
    ''' Stays 0 while the form is being set up and is set to -1 by the Shown handler; Load and Shown
    ''' exit early once it is -1, and the change handlers test for 0 to skip work during start-up.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Holds the last department index handled; starting at -1 means the first real selection, at
    ''' index 0 or above, always loads classes.
    ''' </summary>
    Dim Department_Choice_memory As Integer = -1

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        Try
            ' A result above 0 ends the click before any prompt, with nothing deleted.
            If Class_Secure_Test(82) > 0 Then
                Exit Sub
            End If

            ' Both stay empty unless a specific date or a range is deleted, but they go into the
            ' cloud record either way.
            Dim access_code_req As String = ""
            Dim access_code_range As String = ""

            ' Only date mode needs a picked date; a ticked Specific_Date is not checked here while
            ' class mode is chosen.
            If Specific_Date.Checked And by_Date.Checked Then
                If Old_Record.SelectedIndex = -1 Then
                    MsgBox("Please choose a date for deleting first", vbOKOnly + vbInformation, Pc)
                    Exit Sub
                End If
            End If

            ' Ticked items are counted, not the highlighted one, so a class that is only
            ' highlighted is not enough.
            If All_Class.Checked = False And by_Class.Checked Then
                If Class_Active.CheckedItems.Count = 0 Then
                    MsgBox("Please select which class that you wish to filter on first", vbOKOnly + vbInformation, Pc)
                    Exit Sub
                End If
            End If


            ' Answering No leaves the shared Sign_Class_* fields as an earlier run set them,
            ' because they are cleared only after this prompt.
            If MsgBox("Please confirm that you wish to continue with this deletion process", vbYesNo + vbCritical, Pc) = MsgBoxResult.No Then
                Exit Sub
            End If

            ' Collects each chosen class id with a ☺ before it, for the end of the cloud record;
            ' it stays empty unless Cloud_Active is -1.
            Dim Class_Message As String = ""
            ' These shared fields are reset on each run; an empty Sign_Class_Filter later means
            ' all classes are targeted.
            Sign_Class_Filter = ""
            Sign_Class_Name = ""

            If All_Class.Checked = False And by_Class.Checked = True Then
                Sign_Class_Filter = ""
                If Class_Active.CheckedItems.Count = 0 Then
                    Sign_Class_Filter_Type = 0
                    Sign_Class_Filter = "Class_id =" & ListItemD(Class_Active, Class_Active.SelectedIndex)

                    If Cloud_Active = -1 Then
                        Class_Message = Class_Message + "☺" & ListItemD(Class_Active, Class_Active.SelectedIndex)
                    End If

                    Sign_Class_Name = ListDesc(Class_Active, -1)
                Else
                    ' Changes from 0 to -1 at the first ticked item, so that item starts the
                    ' filter and each later one is joined with OR.
                    Dim Sign_Class_count As Integer = 0
                    For x As Integer = 0 To Class_Active.Items.Count - 1
                        If Class_Active.GetItemChecked(x) = True Then
                            If Sign_Class_count = 0 Then
                                Sign_Class_count = -1
                                Sign_Class_Filter = "Class_id =" & ListItemD(Class_Active, x)
                                ' Sign_Class_Name therefore names only the first ticked class.
                                Sign_Class_Name = ListDesc(Class_Active, x)

                                If Cloud_Active = -1 Then
                                    Class_Message = Class_Message + "☺" & ListItemD(Class_Active, x)
                                End If
                            Else
                                ' If ListItemD gives 4 and 9 for two ticked items, the filter
                                ' becomes "Class_id =4 OR Class_id =9", and the wrapping step
                                ' below turns it into "(Class_id =4 OR Class_id =9)".
                                Sign_Class_Filter = Sign_Class_Filter & " OR Class_id =" & ListItemD(Class_Active, x)

                                If Cloud_Active = -1 Then
                                    Class_Message = Class_Message + "☺" & ListItemD(Class_Active, x)
                                End If
                            End If
                        End If
                    Next

                    ' The parentheses keep the OR group whole inside the WHERE clause of the later
                    ' SELECT statements.
                    Sign_Class_Filter = "(" & Sign_Class_Filter & ")"

                    ' The type is 0 for one ticked class and 1 for several; the Else branch below
                    ' also sets 1 when all classes apply or date mode is chosen.
                    If Class_Active.CheckedItems.Count = 1 Then
                        Sign_Class_Filter_Type = 0
                    Else
                        Sign_Class_Filter_Type = 1
                    End If

                    If Sign_Class_count = 0 Then
                        MsgBox("Please select which Class you would like to filter on first.", vbOKOnly + vbInformation, Pc)
                        Exit Sub
                    End If
                End If
            Else
                Sign_Class_Filter_Type = 1
            End If

70:
            Dim Value_Subject_id As Integer


            ' Add_Dates, Specific_Date and Date_Range are each tested on their own, so every
            ' ticked date option runs in turn.
            If by_Date.Checked Then
                If Add_Dates.Checked Then
                    ' Add_Dates passes the bare table name to OpenSE, so every row of
                    ' Tbl_Sign_Date is targeted, which is why it asks for a second confirmation.
                    If MsgBox("Caution, this function will remove ALL Dates and ALL Sign In / Out records attached to those dates" & Carriage_R_D & "Are you sure that you wish to continue with this deletion?", vbYesNo + vbCritical, Pc) = MsgBoxResult.No Then
                        Exit Sub
                    End If

                    ' Rows are deleted and saved only when MaxRowSE is above -1 after OpenSE. A
                    ' SaveSE exception here is passed on to the outer handler, so the later steps,
                    ' the cloud record and the success message do not run.
                    DB_Family_Edit_Single.OpenSE("Tbl_Sign_Date")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try
                    End If
                End If


                If Specific_Date.Checked Then
                    ' The item's data value is the Sign_date_Id used in the query, while its shown
                    ' text is read as a date and converted for the cloud record.
                    Value_Subject_id = CInt(ListItemD(Old_Record, Old_Record.SelectedIndex))
                    access_code_req = Convert_Date_For_Cloud(CDate(ListDesc(Old_Record, -1)))
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Date] Where [Sign_date_Id]=" & Value_Subject_id & ";")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                            Throw
                        End Try
                    End If
                    ' The date is removed from the list even when no row matched, so it cannot be
                    ' picked again in this session.
                    Old_Record.Items.RemoveAt(Old_Record.SelectedIndex)
                End If

                If Date_Range.Checked Then
                    Dim Sign_Date_From As String = CStr(Date_From.Value)
                    Dim Sign_Date_To As String = CStr(Date_To.Value)
                    ' Both strings pass through Fix_actual_Dates before they are put between #
                    ' marks; the same range text is kept in access_code_range for the cloud
                    ' record.
                    Fix_actual_Dates(Sign_Date_From, Sign_Date_To)
                    access_code_range = " (Sign_Date >=#" & Sign_Date_From & "# AND Sign_Date <= #" & Sign_Date_To & "#) "
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Date] Where" & access_code_range & ";")
                    If MaxRowSE > -1 Then
                        DB_Family_Edit_Single.DeleteAllRowsSE()
                        Try
                            DB_Family_Edit_Single.SaveSE()
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End If

            ' Class mode clears Tbl_Sign_Online and then Tbl_Sign_Offline using the same filter.
            If by_Class.Checked Then
                ' An empty filter comes from All_Class, so whole tables are opened by name after
                ' another confirmation.
                If Len(Sign_Class_Filter) = 0 Then
                    If MsgBox("Caution, this function will remove ALL Sign In / Out records attached to all classes" & Carriage_R_D & "Are you sure that you wish to continue with this deletion?", vbYesNo + vbCritical, Pc) = MsgBoxResult.No Then
                        Exit Sub
                    End If
                    DB_Family_Edit_Single.OpenSE("Tbl_Sign_Online")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Online] Where " & Sign_Class_Filter & ";")
                End If
                If MaxRowSE > -1 Then
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If

                ' If saving the online table fails, the exception is passed on and this offline
                ' step does not run.
                If Len(Sign_Class_Filter) = 0 Then
                    DB_Family_Edit_Single.OpenSE("Tbl_Sign_Offline")
                Else
                    DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Offline] Where " & Sign_Class_Filter & ";")
                End If
                If MaxRowSE > -1 Then
                    DB_Family_Edit_Single.DeleteAllRowsSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                End If
            End If

            ' The cloud record has a fixed field order: filter type, each option flag and date
            ' code, then the class ids; the Boolean flags become True/False text through
            ' concatenation.
            If Cloud_Active = -1 Then
                Create_Cloud_People_Record("38☺" & Sign_Class_Filter_Type & "☺" & Specific_Date.Checked & "☺" & access_code_req & "☺" & by_Date.Checked & "☺" & Add_Dates.Checked & "☺" & Date_Range.Checked & "☺" & access_code_range & "☺" & by_Class.Checked & Class_Message)
            End If

            ' Reached only when no exception has gone to the outer handler.
            MsgBox("Success!" & Carriage_R_D & "Deletion now completed", vbOKOnly + vbInformation, Pc)

        Catch ex As Exception
            Dim errorstr As String = ""
            ' Any failure above ends here; the handler does not restore tables that were already
            ' saved before the failure.
            err("Student Records Manager Delete", ex, errorstr, 0)
        End Try
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        ' The form's Tag selects which help entry is shown.
        LoadHelpButton(CStr(Me.Tag))
    End Sub


    Private Sub All_Class_CheckedChanged(sender As Object, e As EventArgs) Handles All_Class.CheckedChanged
        If loaded = 0 Then
            Exit Sub
        End If

        ' Ticking All_Class clears every tick and locks the list, so the filter loop finds
        ' nothing; unticking it selects the first class again.
        If All_Class.Checked = True Then
            Class_Active.Enabled = False
            btn_tag.Enabled = False
            btn_untag.Enabled = False
            If Class_Active.Items.Count > 0 Then Class_Active.SelectedIndex = -1
            For x As Integer = 0 To Class_Active.Items.Count - 1
                Class_Active.SetItemChecked(x, False)
            Next
        Else
            Class_Active.Enabled = True
            btn_tag.Enabled = True
            btn_untag.Enabled = True
            If Class_Active.Items.Count > 0 Then Class_Active.SelectedIndex = 0
        End If
    End Sub

    Private Sub Manage_Delete_Sign_In_Out_Records_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Once disposed, the form cannot be shown again, so a new instance is needed for each use.
        Dispose()
    End Sub

    ''' <summary>
    ''' The scale mode is set before InitializeComponent and the rescale is applied after it, so the
    ''' designer layout is created between the two calls.
    ''' </summary>
    Public Sub New()
        ' Form Scalling Auto Set
        Scale_Mode_Auto_Set(Me)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Form Scalling Rescale Set
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Sign_Load_Filters_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Once Shown has set loaded to -1, the set-up below is not repeated.
        If loaded = -1 Then
            Exit Sub
        End If

        Change_To_Arial_10_Font(Class_Active)

        LoadHelp(Me)

        ' Any Department selection made here reaches Department_SelectedIndexChanged while loaded
        ' is 0, so classes load but the position is not saved.
        Load_Department_and_Date_View(Department, Date_View)

        ' Selecting the first view raises Date_View_SelectedIndexChanged, which fills Old_Record
        ' with the dates that can be picked.
        Date_View.SelectedIndex = 0


    End Sub

    Private Sub Sign_Load_Filters_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If loaded = -1 Then
            Exit Sub
        End If

        ' From here on, the change handlers that test loaded run in full.
        loaded = -1
    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        ' Ticks every class so that the filter loop in Btn_Load_Click includes all of them.
        For i As Integer = 0 To Class_Active.Items.Count - 1
            Class_Active.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For i As Integer = 0 To Class_Active.Items.Count - 1
            Class_Active.SetItemChecked(i, False)
        Next
    End Sub

    Private Sub Specific_Date_CheckedChanged(sender As Object, e As EventArgs) Handles Specific_Date.CheckedChanged
        ' Only the Specific_Date option uses the date list and its view selector, so they are
        ' enabled and disabled with it.
        If Specific_Date.Checked Then
            Old_Record.Enabled = True
            Dates_Label.Enabled = True
            Date_View.Enabled = True
        Else
            Old_Record.Enabled = False
            Dates_Label.Enabled = False
            Date_View.Enabled = False
        End If
    End Sub

    Private Sub Old_Record_DoubleClick(sender As Object, e As EventArgs) Handles Old_Record.DoubleClick
        ' A double-click starts the same deletion, with all the checks and confirmations, for the
        ' picked date.
        Btn_Load.PerformClick()
    End Sub

    Private Sub Date_Range_CheckedChanged(sender As Object, e As EventArgs) Handles Date_Range.CheckedChanged
        If Date_Range.Checked Then
            Date_From.Enabled = True
            Date_To.Enabled = True
            Label6.Enabled = True
        Else
            Date_From.Enabled = False
            Date_To.Enabled = False
            Label6.Enabled = False
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub by_Date_CheckedChanged(sender As Object, e As EventArgs) Handles by_Date.CheckedChanged
        ' panel1 holds the date options and panel2 the class options; the by_Class handler sets
        ' them the other way round.
        panel1.Enabled = True
        panel2.Enabled = False
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles by_Class.CheckedChanged
        panel1.Enabled = False
        panel2.Enabled = True
    End Sub

    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged
        ' Selecting the same index again does nothing, which avoids reloading the class list and
        ' losing its ticks.
        If Department_Choice_memory = Department.SelectedIndex Then
            Exit Sub
        Else
            Department_Choice_memory = Department.SelectedIndex
        End If

        ' The shared Sign_Department_Id is set before load_Department_Class so the class list is
        ' built for this department.
        Sign_Department_Id = CInt(ComboItemD10(Department, 1, -1))

        load_Department_Class(Class_Active, All_Class)

        If loaded = 0 Then
            Exit Sub
        End If

        ' The department choice is saved only after the form is shown, so the initial selection is
        ' not stored as a user change.
        Save_Project_Position(9, Department)
    End Sub

    Private Sub Date_View_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Date_View.SelectedIndexChanged
        ' Old_Record is filled again according to the chosen Date_View option.
        Load_Class_Date_Filter(Date_View, Old_Record)
    End Sub

    Private Sub Class_Active_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Active.SelectedIndexChanged

    End Sub
End Class
