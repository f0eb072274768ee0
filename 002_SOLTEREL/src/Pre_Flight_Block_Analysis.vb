' Collects and checks the settings for a block analysis report on a roll project, then hands them
' to the caller through shared variables and closes. On load it fills the project list from
' Qry_Roll_load_project and restores the saved project choice. It then fills the start dates and
' the attendance list for that project. Changing the project later saves the choice and reloads
' both lists. Process writes the date range, IDs, look-back and block lengths and the chosen
' services into the pass variables, PassB, the report date strings and Analysis_service with pass1
' set to 0, while Cancel sets pass1 to -1.
Imports SOLTEREL.CommonSub

Public Class Pre_Flight_Block_Analysis
    ''' <summary>
    ''' Stays 0 until the form is first shown, then holds -1 (True stored as an Integer); Load and
    ''' the project handler test it to tell the first fill from later user changes.
    ''' </summary>
    Dim loaded As Integer

    Private Sub btn_Process_Click(sender As System.Object, e As System.EventArgs) Handles btn_Process.Click
        ' Each failed check shows a message and returns without touching pass1 or closing the
        ' form.
        If Project.SelectedIndex = -1 Then
            MsgBox("Unable to run the report until a Roll project has been chosen", vbInformation, Pc)
            Exit Sub
        End If

        If a_From.SelectedIndex = -1 Then
            MsgBox("Please select a date to begin the analysis from", vbInformation, Pc)
            Exit Sub
        End If

        If attendance.CheckedItems.Count = 0 Then
            MsgBox("Before this report can be run you need to select at least one Attendance", vbInformation, Pc)
            Exit Sub
        End If

        ' Val reads only leading digits, so blank or non-numeric text counts as 0 and is rejected
        ' here.
        If Val(lookback.Text) < 1 Then
            MsgBox("Please enter a look back period greater than zero", vbInformation, Pc)
            Exit Sub
        End If

        If Val(Block.Text) < 1 Then
            MsgBox("Please enter a block analysis period greater than zero", vbInformation, Pc)
            Exit Sub
        End If


        Dim a As String = a_From.SelectedItem.ToString
        Dim lok As Integer = Val(lookback.Text)

        ' Clamps the look-back to the dates left in the list: with 10 dates, start index 7 and
        ' look-back 5, 7+5-1=11 exceeds 9, so the upper date is item 9, lok becomes 10-7=3 and
        ' pass9 is 9.
        If (a_From.SelectedIndex + lok - 1) > (a_From.Items.Count - 1) Then
            Report_Upper_Date = a_From.Items(a_From.Items.Count - 1).ToString
            lok = a_From.Items.Count - a_From.SelectedIndex
            pass9 = a_From.Items.Count - 1
        Else
            Report_Upper_Date = a_From.Items(a_From.SelectedIndex + lok - 1).ToString
            pass9 = (a_From.SelectedIndex + lok - 1)
        End If

        If Len(a) = 0 Then
            MsgBox("Unable to load report until the appropriate dates are selected", vbInformation, Pc)
            Exit Sub
        End If

        CursorBusy()

        Report_lower_Date = a
        ' pass3 and pass4 both receive the stored ID of the chosen start date.
        pass3 = (ComboItemD(a_From, a_From.SelectedIndex))

        ' Takes the ID of the first date whose text equals the upper date.
        For i As Integer = 0 To (a_From.Items.Count - 1)
            If ComboDesc(a_From, i) = Report_Upper_Date Then
                pass7 = (ComboItemD(a_From, i))
                Exit For
            End If
        Next

        pass4 = (ComboItemD(a_From, a_From.SelectedIndex))
        pass2 = (ComboItemD(Project, Project.SelectedIndex))
        PassB = Project.SelectedItem.ToString
        pass5 = lok
        pass7 = Val(Block.Text)
        pass8 = a_From.SelectedIndex

        ' Clears all seven service flags, then sets -1 for each checked entry using its stored
        ' service number, so checking the entry built from service3 sets Analysis_service(3).
        For loadi As Integer = 1 To 7
            Analysis_service(loadi) = 0
        Next

        Dim X As Integer
        For i As Integer = 0 To (attendance.Items.Count - 1)
            If attendance.GetItemChecked(i) = True Then
                X = ListItemD(attendance, i)
                Analysis_service(X) = -1
            End If
        Next

        ' 0 tells the caller to run the report with these values.
        pass1 = 0

        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Pre_Flight_Block_Analysis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' The scaling helpers run on either side of InitializeComponent, so only the second call sees
    ''' the created controls.
    ''' </summary>
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Pre_Flight_Record_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Runs only while loaded is not -1, that is, before the form has first been shown.
        If loaded <> -1 Then
            LoadHelp(Me)
            Change_To_Arial_10_Font(attendance)

            OpenSV("Qry_Roll_load_project")

            For i As Integer = 0 To MaxRowSV
                ComboBuild(Project, ViewSV("Roll_project", i), ViewSV("Roll_project_id", i))
            Next

            If Project.Items.Count > 0 Then
                ' Key 6 is this form's saved slot; the selection change this causes does nothing
                ' because loaded is still 0, so the lists are filled explicitly below.
                Retrieve_Project_Position(6, Project)
            End If

            load_dates()
            attendance_setup()
        End If
    End Sub
    Public Sub attendance_setup()
        Dim comma As String()
        Dim Position As Integer()

        attendance.Items.Clear()

        ' Only row 0 of the project's setup is read; with no row the attendance list stays empty.
        OpenSV("SELECT * FROM [Tbl_roll_setup] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")

        If MaxRowSV <= -1 Then
        Else
            ReDim comma(10)
            ReDim Position(10)

            comma(0) = ViewSV("service1", 0)
            comma(1) = ViewSV("service2", 0)
            comma(2) = ViewSV("service3", 0)
            comma(3) = ViewSV("service4", 0)
            comma(4) = ViewSV("service5", 0)
            comma(5) = ViewSV("service6", 0)
            comma(6) = ViewSV("service7", 0)


            Position(0) = ViewSV("Location1", 0)
            Position(1) = ViewSV("Location2", 0)
            Position(2) = ViewSV("Location3", 0)
            Position(3) = ViewSV("Location4", 0)
            Position(4) = ViewSV("Location5", 0)
            Position(5) = ViewSV("Location6", 0)
            Position(6) = ViewSV("Location7", 0)

            ' Lists services by location from 1 to 11, and by service number within a location:
            ' Location1=2, Location2=1 gives service2 then service1.
            For top As Integer = 1 To 11
                For i As Integer = 0 To 6
                    If Position(i) = top Then
                        If Len(comma(i)) > 0 Then
                            ' The item data i+1 is the service number 1 to 7 that Process uses to
                            ' index Analysis_service.
                            ListBuild(attendance, comma(i), i + 1)
                        End If
                    End If
                Next
            Next

            ' Services with location 0 are appended last; other locations outside 1 to 11, and
            ' services with blank names, are never listed.
            For top As Integer = 0 To 6
                If Position(top) = 0 Then
                    If Len(comma(top)) > 0 Then
                        ListBuild(attendance, comma(top), top + 1)
                    End If
                End If
            Next

        End If
    End Sub
    Public Sub load_dates()
        Dim a As String
        Dim date_id As Integer
        Dim small As String

        Try
            ' Any exception from disposing that form is ignored so the date load still runs.
            Pre_Flight_Individual_Family_Analysis.Dispose()
        Catch ex As Exception
        End Try

        Try
            Global_listbox.Items.Clear()
            a_From.Items.Clear()

            OpenSV("SELECT * FROM [Qry_roll_load_dates] WHERE [roll_project_id]=" & ComboItemD(Project, Project.SelectedIndex) & ";")

            For i As Integer = 0 To MaxRowSV
                a = Date_Short_Time(ViewSV("roll_date", i))
                date_id = ViewSV("roll_date_id", i)
                ComboBuild(a_From, a, date_id)
                ' Each date goes into both lists with the same text and ID.
                ListBuild(Global_listbox, a, date_id)
            Next

            If a_From.Items.Count = 0 Then
                MsgBox("This report is unable to be run because no records have been entered", vbInformation, Pc)
                btn_Process.Enabled = False
            Else
                btn_Process.Enabled = True
                ' The first date becomes the default start; with no dates, Process is disabled.
                a_From.SelectedIndex = 0
            End If

        Catch ex As Exception
            small = ""
            err("Pre Light Roll Records last entry Load Dates", ex, small, 0)
        End Try
    End Sub
    Private Sub Pre_Flight_Record_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        loaded = True
    End Sub
    Private Sub Project_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Project.SelectedIndexChanged
        Try
            ' Ignores the selection changes made while Load fills the project list.
            If loaded = False Then
                Exit Sub
            End If

            ' Saves under key 6, the slot Load restores from; rebuilding the attendance list then
            ' drops any ticks made for the previous project.
            Save_Project_Position(6, Project)
            load_dates()
            attendance_setup()

        Catch ex As Exception
            Dim small As String = ""
            err("Pre Light Roll last entry Records Project", ex, small, 0)
        End Try
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lookback.KeyPress
        ' Keystrokes in both length boxes pass through Numbers_Only before Process reads them with
        ' Val.
        Numbers_Only(e, 0)
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lookback.TextChanged
    End Sub
    Private Sub btn_Graph_Click(sender As System.Object, e As System.EventArgs)
        Weekly_Graph_Setup.ShowDialog()
    End Sub
    Private Sub TextBox1_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Block.KeyPress
        Numbers_Only(e, 0)
    End Sub
    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Block.TextChanged
    End Sub
    Private Sub btn_Help_Click(sender As System.Object, e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub
    Private Sub Btn_Tag_Click(sender As Object, e As EventArgs) Handles Btn_Tag.Click
        ' Ticks every attendance entry; btn_untag clears them all the same way.
        For i As Integer = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For i As Integer = 0 To attendance.Items.Count - 1
            attendance.SetItemChecked(i, False)
        Next
    End Sub
End Class
