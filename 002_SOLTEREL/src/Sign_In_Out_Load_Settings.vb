''' <summary>
''' Dialog that gathers the choices for a sign in/out session and hands them back through shared
''' globals rather than a return value. The user either picks an existing sign date from Old_Record,
''' filtered by Date_View and the department's classes, or creates a new date row in Tbl_Sign_date.
''' The user may also edit or delete existing dates, and each such change is passed to
''' Create_Cloud_People_Record when Cloud_Active is -1. The loaded field gates the event handlers:
''' it stays 0 through Load, so control changes made while the form is filled do not rewrite the
''' image settings file or the saved department position, and it becomes -1 on Shown. After the
''' modal dialog closes, the caller reads pass1 (0 after Load, -1 after Cancel), pass2 (sign date
''' id), pass28 (-1 if a date was deleted on Cancel) and the other pass values.
''' </summary>
Public Class Sign_In_Out_Load_Settings

    ''' <summary>
    ''' Zero until the Shown event runs, then -1. Handlers test it to ignore changes made while the
    ''' form is being filled, and Load and Shown use it to run their setup only once.
    ''' </summary>
    Private loaded As Integer
    ''' <summary>
    ''' Last department index for which classes were loaded. Starting at -1 makes sure the first
    ''' real selection, index 0 or more, loads its classes.
    ''' </summary>
    Private Department_Choice_memory As Integer = -1
    ''' <summary>
    ''' Set to -1 once any date is deleted, so Cancel can report the deletion through pass28.
    ''' </summary>
    Private Deleted_Records As Integer

    ''' <summary>
    ''' Validates the choices, builds the class filter, resolves or creates the sign date, then
    ''' publishes every option into the shared pass variables and closes with pass1 = 0. Any
    ''' validation failure exits with the form still open and pass1 untouched.
    ''' </summary>
    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        Dim Sign_Date_id As Integer
        Dim Sign_Class_Filter_Counter, Not_Done As Integer
        Dim DateB, Date_Long As String

        Try
            Cloud_Data = ""

            If View_Record.Checked = True AndAlso
            Old_Record.SelectedIndex = -1 Then
                MsgBox("Please choose a date for loading first", vbInformation, Pc)
                Exit Sub
            End If

            If All_Class.Checked = False AndAlso Class_Active.CheckedItems.Count = 0 Then
                MsgBox("Please select which class that you wish to load first", vbInformation, Pc)
                Exit Sub
            End If

100:
            'choosen class filter - start
            Sign_Class_Filter = ""
            Sign_Class_Name = ""
            If All_Class.Checked = False Then
                Sign_Class_Filter = ""

                If Class_Active.CheckedItems.Count = 0 Then
                    Sign_Class_Filter_Type = 0
                    Sign_Class_Filter = "Class_id =" & ListItemD(Class_Active, Class_Active.SelectedIndex)
                    Sign_Class_Name = ListDesc(Class_Active, -1)
                Else
                    Not_Done = 0
                    ' Builds a SQL condition from every ticked class. With ticks on classes whose
                    ' item data are 4 and 9, the result is (Class_id =4 OR Class_id =9), while
                    ' Sign_Class_Name keeps only the first ticked class's description.
                    For Sign_Class_Filter_Counter = 0 To Class_Active.Items.Count - 1
                        If Class_Active.GetItemChecked(Sign_Class_Filter_Counter) Then
                            ' Not_Done flips to -1 on the first ticked item, so that item starts
                            ' the string and later ones are appended with OR.
                            If Not_Done = 0 Then
                                Not_Done = -1
                                Sign_Class_Filter = "Class_id =" & ListItemD(Class_Active, Sign_Class_Filter_Counter)
                                Sign_Class_Name = ListDesc(Class_Active, Sign_Class_Filter_Counter)
                            Else
                                Sign_Class_Filter = Sign_Class_Filter & " OR Class_id =" & ListItemD(Class_Active, Sign_Class_Filter_Counter)
                            End If
                        End If
                    Next

                    ' Wrapping in parentheses makes the whole OR chain a single term.
                    Sign_Class_Filter = "(" & Sign_Class_Filter & ")"

                    ' Type 0 marks a single class and 1 several. Choosing All_Class also gives
                    ' type 1, with an empty filter string.
                    If Class_Active.CheckedItems.Count = 1 Then
                        Sign_Class_Filter_Type = 0
                    Else
                        Sign_Class_Filter_Type = 1
                    End If

                    If Not_Done = 0 Then
                        MsgBox("Please select which Class you would like to filter on first.", vbInformation, Pc)
                        Exit Sub
                    End If
                End If
            Else
                Sign_Class_Filter_Type = 1
            End If
            'choosen class filter - end

70:
            ' pass3 carries whether images load and pass4 the picture size: 1 small, 2 medium, 3
            ' large. If no size radio is checked, pass4 keeps whatever value it already had.
            pass3 = load_Image.Checked

            If R_small.Checked Then
                pass4 = 1
            End If
            If R_Medium.Checked Then
                pass4 = 2
            End If
            If R_Large.Checked Then
                pass4 = 3
            End If

            If View_Record.Checked = True AndAlso
            Old_Record.SelectedIndex = -1 Then
                MsgBox("Please choose which date you wish to load first", vbInformation, Pc)
                Exit Sub
            End If

            ' A new date is first looked up by its database-formatted form. MaxRowSE above -1
            ' means a row already exists, so a duplicate date is refused before an id is taken.
            If Add_Record.Checked = True Then
                Cloud_Global_Date = Convert_Date_For_Cloud(add_date.Value)

                DateB = Date_Short_Time(add_date.Value)
                Pass_Date = DateB
                PassB = DateB
                Date_Long = DB_Date_Format(DateB)

                DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_date] WHERE" & " [Sign_date] = #" & Date_Long & "#;")

                If MaxRowSE > -1 Then
                    MsgBox("This date has already been used. Please enter another date or choose the View / Alter option to edit an existing date.", vbInformation, Pc)
                    Exit Sub
                End If

                ' get_unique_id returning -1 is taken as success, and Sign_Date_id is then used as
                ' the key of the new row. The row is saved at once, so pass2 refers to a stored
                ' date.
                If get_unique_id(Sign_Date_id, 90) = -1 Then
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Sign_date_id", Sign_Date_id)
                    DB_Family_Edit_Single.RowDataSE("Sign_date", DateB)
                    DB_Family_Edit_Single.UpdateRowSE()
                    Try
                        DB_Family_Edit_Single.SaveSE()
                    Catch ex As Exception
                        Throw
                    End Try
                Else
                    MsgBox("Unable to create unique Sign In/Out ID for a new record," & " please close Pastoral Care and restart it then try again", vbInformation, Pc)
                    Exit Sub
                End If

                pass2 = Sign_Date_id
            Else
                ' For an existing date, the list text supplies the date strings and the item data
                ' supplies the id passed back in pass2.
                Pass_Date = ListDesc(Old_Record, -1)
                PassB = ListDesc(Old_Record, -1)
                Cloud_Global_Date = Convert_Date_For_Cloud(PassB)

                pass2 = ListItemD(Old_Record, Old_Record.SelectedIndex)
            End If

            ' pass5 is 1 for Opt_All, 2 for Opt_Not_In and 3 for Opt_Not_Out.
            If Opt_All.Checked = True Then
                pass5 = 1
            End If
            If Opt_Not_In.Checked = True Then
                pass5 = 2
            End If
            If Opt_Not_Out.Checked = True Then
                pass5 = 3
            End If

            pass10 = Class_Order.Checked

            ' Family surname mode sets both surname flags to 0. Otherwise individual surnames are
            ' on (-1), and the hidden flag follows In_Use_In_surname_hidden.
            If In_Use_Family_surname.Checked Then
                Class_Room_Individual_Surname = 0
                Class_Room_Individual_Surname_Hidden = 0
            Else
                Class_Room_Individual_Surname = -1
                If In_Use_In_surname_hidden.Checked Then
                    Class_Room_Individual_Surname_Hidden = -1
                Else
                    Class_Room_Individual_Surname_Hidden = 0
                End If
            End If

            ' pass1 = 0 tells the caller the dialog ended with a load rather than Cancel. pass28
            ' is set to 0 on this path whatever was deleted.
            pass28 = 0
            pass1 = 0
            ' Close ends the modal dialog (on Mono, Hide does not); a modal form is not disposed by
            ' Close, so its control values remain after the caller resumes.
            Me.Close()

        Catch ex As Exception
            ' Any failure, including a rethrown save error, is reported through err, and the form
            ' stays open because Close is not reached.
            Dim Str As String = ""

            err("Sign In / Out load records window", ex, Str, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Cancel sets pass1 to -1 and uses pass28 to report whether any date was deleted while the
    ''' dialog was open. This lets the caller tell a plain cancel from one that changed the date
    ''' list.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        If Deleted_Records = -1 Then
            pass28 = -1
        Else
            pass28 = 0
        End If

        pass1 = -1
        Me.Close()

    End Sub

    ''' <summary>
    ''' Help is looked up by the form's Tag value.
    ''' </summary>
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click

        LoadHelpButton(Tag)

    End Sub

    ''' <summary>
    ''' Ignored until Shown has run. Ticking All_Class disables the class list and its tag buttons
    ''' and clears every tick and the selection, so Btn_Load sees no leftover class choice.
    ''' Unticking re-enables them and selects the first class.
    ''' </summary>
    Private Sub All_Class_CheckedChanged(sender As Object, e As EventArgs) Handles All_Class.CheckedChanged
        Dim Counter As Integer

        If loaded Then

            If All_Class.Checked Then
                Class_Active.Enabled = False
                btn_tag.Enabled = False
                btn_untag.Enabled = False

                'deselect any selected items in the box
                If Class_Active.Items.Count > 0 Then
                    Class_Active.SelectedIndex = -1
                End If

                'remove ticks from boxes
                For Counter = 0 To Class_Active.Items.Count - 1
                    Class_Active.SetItemChecked(Counter, False)
                Next

            Else
                Class_Active.Enabled = True
                btn_tag.Enabled = True
                btn_untag.Enabled = True

                'select top of the item box
                If Class_Active.Items.Count > 0 Then
                    Class_Active.SelectedIndex = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer builds the controls, and Scale_Mode_Rescale_Set
    ''' runs after.
    ''' </summary>
    Public Sub New()

        Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Scale_Mode_Rescale_Set(Me)

    End Sub

    ''' <summary>
    ''' Once Shown has set loaded to -1, this exits at once. Setting Date_View to its first entry
    ''' raises its change event, which fills Old_Record while loaded is still 0.
    ''' </summary>
    Private Sub Sign_Load_Filters_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Comborecall As Integer

        If loaded = -1 Then
            Exit Sub
        End If

        Change_To_Arial_10_Font(Class_Active)

        LoadHelp(Me)

        load_Department_and_Date_View(Department, Date_View)

        Date_View.SelectedIndex = 0


        'load image choices storage
        If System.IO.File.Exists(local_setting_path & "Sign_In_Out_Images.dat") Then
            Dim file_stream1 As New System.IO.StreamReader(local_setting_path &
                "Sign_In_Out_Images.dat")

            Comborecall = Val(file_stream1.ReadLine())
            file_stream1.Close()
            file_stream1.Dispose()

            load_Image.Checked = True
            Select Case Comborecall
                Case 1
                    R_small.Checked = True
                Case 2
                    R_Medium.Checked = True
                Case 3
                    R_Large.Checked = True
            End Select

            'enable option boxes
            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If

    End Sub

    Private Sub Sign_Load_Filters_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If loaded = -1 Then
            Exit Sub
        End If

        ' From here on loaded is -1, so the settings handlers save changes and the department
        ' position is stored.
        loaded = -1

        View_Record.Checked = True

        'if no exisiting dates available, default to add new dates
        Application.DoEvents()
        If Old_Record.Items.Count = 0 Then
            Add_Record.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Ticks every class, and Btn_Load then joins all of them into one OR filter.
    ''' </summary>
    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        Dim Counter As Integer

        For Counter = 0 To Class_Active.Items.Count - 1
            Class_Active.SetItemChecked(Counter, True)
        Next
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        Dim Counter As Integer

        For Counter = 0 To Class_Active.Items.Count - 1
            Class_Active.SetItemChecked(Counter, False)
        Next
    End Sub

    ''' <summary>
    ''' Ignored before Shown. Enables the size panel along with the checkbox, then either rewrites
    ''' the settings file with the current size code or deletes the file. Load reads the file's
    ''' existence as images switched on. With no size radio checked, 0 is written.
    ''' </summary>
    Private Sub load_Image_CheckedChanged(sender As Object, e As EventArgs) Handles load_Image.CheckedChanged
        Dim File_Stream As System.IO.StreamWriter
        Dim Para As Integer

        If loaded = 0 Then
            Exit Sub
        End If

        If load_Image.Checked = True Then
            Panel1.Enabled = True
        Else
            Panel1.Enabled = False
        End If
        If R_small.Checked Then
            Para = 1
        End If
        If R_Medium.Checked Then
            Para = 2
        End If
        If R_Large.Checked Then
            Para = 3
        End If

        If load_Image.Checked Then
            'save image choices
            If System.IO.File.Exists(local_setting_path & "Sign_In_Out_Images.dat") Then
                System.IO.File.Delete(local_setting_path & "Sign_In_Out_Images.dat")
            End If
            File_Stream =
                New System.IO.StreamWriter(local_setting_path & "Sign_In_Out_Images.dat")
            File_Stream.WriteLine(Para)
            File_Stream.Close()
            File_Stream.Dispose()

        Else
            'delete image choices, which will reset to small on next run
            If System.IO.File.Exists(local_setting_path & "Sign_In_Out_Images.dat") Then
                System.IO.File.Delete(local_setting_path & "Sign_In_Out_Images.dat")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the settings file with code 1 whenever this radio's checked state changes after
    ''' Shown. Load maps the code back to this radio.
    ''' </summary>
    Private Sub R_small_CheckedChanged(sender As Object, e As EventArgs) Handles R_small.CheckedChanged
        Dim File_Stream As System.IO.StreamWriter

        If loaded = 0 Then
            Exit Sub
        End If

        'delete image choices
        If System.IO.File.Exists(local_setting_path & "Sign_In_Out_Images.dat") Then
            System.IO.File.Delete(local_setting_path & "Sign_In_Out_Images.dat")
        End If
        'save image choices
        File_Stream = New System.IO.StreamWriter(local_setting_path & "Sign_In_Out_Images.dat")
        File_Stream.WriteLine("1")
        File_Stream.Close()
        File_Stream.Dispose()
    End Sub

    ''' <summary>
    ''' Same as the small radio, writing code 2.
    ''' </summary>
    Private Sub R_Medium_CheckedChanged(sender As Object, e As EventArgs) Handles R_Medium.CheckedChanged
        Dim File_Stream As System.IO.StreamWriter

        If loaded = 0 Then
            Exit Sub
        End If

        'delete image choices
        If System.IO.File.Exists(local_setting_path & "Sign_In_Out_Images.dat") Then
            System.IO.File.Delete(local_setting_path & "Sign_In_Out_Images.dat")
        End If
        'save image choices
        File_Stream = New System.IO.StreamWriter(local_setting_path & "Sign_In_Out_Images.dat")
        File_Stream.WriteLine("2")
        File_Stream.Close()
        File_Stream.Dispose()
    End Sub

    ''' <summary>
    ''' Same as the small radio, writing code 3.
    ''' </summary>
    Private Sub R_Large_CheckedChanged(sender As Object, e As EventArgs) Handles R_Large.CheckedChanged
        Dim File_Stream As System.IO.StreamWriter

        If loaded = 0 Then
            Exit Sub
        End If

        If System.IO.File.Exists(local_setting_path & "Sign_In_Out_Images.dat") Then
            System.IO.File.Delete(local_setting_path & "Sign_In_Out_Images.dat")
        End If
        File_Stream = New System.IO.StreamWriter(local_setting_path & "Sign_In_Out_Images.dat")
        File_Stream.WriteLine("3")
        File_Stream.Close()
        File_Stream.Dispose()

    End Sub

    ''' <summary>
    ''' Edits the selected date through Common_Edit_Date, which gets the date text in PassA and
    ''' whose result is read back from PassA. A pass1 other than -1 is taken as the dialog not being
    ''' cancelled.
    ''' </summary>
    Private Sub btn_edit_date_Click(sender As Object, e As EventArgs) Handles btn_edit_date.Click
        Dim Sdate, Short_Time As String
        Dim Counter As Integer

        If Old_Record.Items.Count = 0 Then
            MsgBox("Unable to Edit any dates as none exist", vbInformation, Pc)
            Exit Sub
        End If

        If Old_Record.SelectedIndex = -1 Then
            MsgBox("Please select which date that you wish to edit", vbInformation, Pc)
            Exit Sub
        End If

        Cloud_Data = ""

        PassA = Old_Record.SelectedItem.ToString

        ' Sdate keeps the old date text for the cloud record's first field.
        Sdate = PassA

        Common_Edit_Date.ShowDialog()
        If pass1 <> -1 Then
            Short_Time = Date_Short_Time(PassA)

            ' The new date, in the list's short time format, is compared against every listed
            ' date, and a match refuses the change.
            For Counter = 0 To Old_Record.Items.Count - 1
                If ListDesc(Old_Record, Counter) = Short_Time Then
                    Counter = MsgBox("Unable to change to this date as it already exists," &
                    " please choose a date which has not been used yet.",
                    vbInformation, Pc)
                    Exit Sub
                End If
            Next

            ' The row is found by the selected item's id, and Sign_date on its first row is
            ' replaced.
            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_Date] WHERE [Sign_date_id] = " & ListItemD(Old_Record, Old_Record.SelectedIndex) & " ;")

            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.EditSE("Sign_date", 0, Short_Time)

                Try
                    DB_Family_Edit_Single.SaveSE()
                Catch ex As Exception
                    Dim Str As String = ""
                    err("Edit Sign In / Out Date", ex, Str, 0)
                    Exit Sub
                End Try
                ' Cloud record 36 carries the old and new dates, separated by ☺.
                If Cloud_Active = -1 Then
                    'prepare Cloud record
                    Cloud_Data = "36☺" & Convert_Date_For_Cloud(Sdate) & "☺" &
                        Convert_Date_For_Cloud(Short_Time)

                    Create_Cloud_People_Record(Cloud_Data)
                End If
            End If

            'tell cloud user edited this record
            Inform_Cloud_Aware_Has_changed()
            ' Reloading the list shows the changed date under the current Date_View filter.
            Load_Class_Date_Filter(Date_View, Old_Record)
        End If

    End Sub

    ''' <summary>
    ''' Enables the date picking controls. The first date is selected, and edit and delete are
    ''' enabled, only when dates exist. CheckedChanged also fires when View_Record is unchecked, so
    ''' this runs then too.
    ''' </summary>
    Private Sub View_Record_CheckedChanged(sender As Object, e As EventArgs) Handles View_Record.CheckedChanged
        Try
            Dates_Label.Enabled = True
            Date_View.Enabled = True
            Old_Record.Enabled = True

            If Old_Record.Items.Count > 0 Then
                Old_Record.SelectedIndex = 0
                btn_Delete.Enabled = True

                Old_Record.Enabled = True
                btn_edit_date.Enabled = True
            Else
                btn_Delete.Enabled = False

                Old_Record.Enabled = False
                btn_edit_date.Enabled = False
            End If
            add_date.Enabled = False

        Catch ex As Exception
            Dim Str As String = ""

            err("Sign In / Out Load Dates", ex, Str, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Switching to a new date disables the list and its buttons and enables add_date. It also
    ''' clears the selection so no old date stays chosen.
    ''' </summary>
    Private Sub Add_Record_CheckedChanged(sender As Object, e As EventArgs) Handles Add_Record.CheckedChanged

        Dates_Label.Enabled = False
        Date_View.Enabled = False
        btn_Delete.Enabled = False

        btn_edit_date.Enabled = False
        Old_Record.Enabled = False
        add_date.Enabled = True
        Old_Record.Enabled = False
        Old_Record.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Class_Secure_Test(82) returning above 0 denies the delete. A permitted user confirms, then
    ''' the row is removed by id and saved, and a failed save is rethrown to the outer handler.
    ''' </summary>
    Private Sub btn_Delete_Click(sender As Object, e As EventArgs) Handles btn_Delete.Click
        Dim Ecode As Integer

        Try
            Ecode = Class_Secure_Test(82)

            If Ecode > 0 Then
                'user must be a manager - 1 needed
                'exit without action
                Exit Sub
            End If

            Cloud_Data = ""

            If Old_Record.SelectedIndex = -1 Then
                MsgBox("Please choose a record to delete", vbInformation, Pc)
                Exit Sub
            End If

            If MsgBox("Please confirm that you wish to remove this record", vbQuestion + vbYesNo, Pc) = vbNo Then
                Exit Sub
            End If

            DB_Family_Edit_Single.OpenSE("SELECT * FROM [Tbl_Sign_date] WHERE [Sign_date_id]=" & ListItemD(Old_Record, Old_Record.SelectedIndex) & ";")

            If MaxRowSE > -1 Then
                DB_Family_Edit_Single.DeleteRowSE(0)
            End If

            Try
                DB_Family_Edit_Single.SaveSE()
            Catch ex As Exception
                Throw
            End Try
            ' Cloud record 35 is built from the selected item's text, so it must be built before
            ' RemoveAt removes that item. Its second field is empty.
            If Cloud_Active = -1 Then
                'prepare Cloud record
                Cloud_Data = "35☺" & Convert_Date_For_Cloud(ListDesc(Old_Record, -1)) & "☺" & ""

                Create_Cloud_People_Record(Cloud_Data)
            End If
            ' Deleted_Records = -1 is what Cancel reads to set pass28.
            Deleted_Records = -1
            Old_Record.Items.RemoveAt(Old_Record.SelectedIndex)

            btn_Delete.Enabled = False
            btn_edit_date.Enabled = False
            MsgBox("Date has been removed", vbInformation, Pc)

        Catch ex As Exception
            Dim Str As String = ""
            err("Delete Sign In / Out Date", ex, Str, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking a date runs the full Load path, validation included.
    ''' </summary>
    Private Sub Old_Record_DoubleClick(sender As Object, e As EventArgs) Handles Old_Record.DoubleClick
        If Old_Record.SelectedIndex > -1 Then
            Btn_Load.PerformClick()
        End If

    End Sub

    Private Sub Old_Record_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Old_Record.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Department_Choice_memory skips repeated events for the same index. Sign_Department_Id is set
    ''' before the class list is reloaded. The position is saved only after Shown, so filling the
    ''' combo during Load does not overwrite it.
    ''' </summary>
    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged

        If Department_Choice_memory = Department.SelectedIndex Then
            Exit Sub
        End If
        Department_Choice_memory = Department.SelectedIndex

        Sign_Department_Id = ComboItemD10(Department, 1, -1)
        load_Department_Class(Class_Active, All_Class)

        If loaded Then
            Save_Project_Position(9, Department)
        End If
    End Sub

    ''' <summary>
    ''' The hidden option is usable only while In_Use_In_surname is ticked, since Btn_Load reads it
    ''' only for individual surnames.
    ''' </summary>
    Private Sub In_Use_In_surname_CheckedChanged(sender As Object, e As EventArgs) Handles In_Use_In_surname.CheckedChanged
        If In_Use_In_surname.Checked Then
            In_Use_In_surname_hidden.Enabled = True
        Else
            In_Use_In_surname_hidden.Enabled = False
        End If
    End Sub

    Private Sub Class_Active_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Active.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Each change of Date_View refills Old_Record with the dates matching the new choice.
    ''' </summary>
    Private Sub Date_View_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Date_View.SelectedIndexChanged
        Load_Class_Date_Filter(Date_View, Old_Record)
    End Sub

    Private Sub Dates_Label_Click(sender As Object, e As EventArgs) Handles Dates_Label.Click

    End Sub
End Class
