''' <summary>
''' A filter dialog that records the user's student-filter choices in shared variables
''' (Sign_Class_Filter, Sign_Class_Filter_Type, Sign_Class_Name, pass1 to pass12, pass28) and then
''' closes, so the caller reads them once the form is gone. On load the department list is filled,
''' and each department change refills the class checklist. The radio buttons switch the class and
''' include frames on or off. Btn_Load turns the checked classes into a filter expression and copies
''' every checkbox into a pass variable. The field loaded stays 0 until the form is shown, so
''' handlers that fire during setup skip their extra work.
''' </summary>
Public Class Manage_Student_Filters

    Dim loaded As Integer

    Private Sub Btn_Load_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Load.Click


        ' The class filter is only built in RadioButton1's mode; in the other modes the
        ' Sign_Class_* values are not touched here.
        If RadioButton1.Checked Then

            If All_Class.Checked = False Then
                Sign_Class_Filter = ""

                ' With no item checked, the highlighted item alone is used and the filter is left
                ' without brackets.
                If Class_Active.CheckedItems.Count = 0 Then

                    Sign_Class_Filter_Type = 0
                    Sign_Class_Filter = "Class_id =" & CommonClass.ListItemD(Class_Active, Class_Active.SelectedIndex)
                    Sign_Class_Name = CommonClass.ListDesc(Class_Active, -1)

                Else

                    Dim class_finish As Integer = 0

                    For i As Integer = 0 To Class_Active.Items.Count - 1 Step 1
                        If Class_Active.GetItemChecked(i) Then

                            If class_finish = 0 Then
                                class_finish = -1
                                Sign_Class_Filter = "Class_id =" & CommonClass.ListItemD(Class_Active, i)
                                Sign_Class_Name = CommonClass.ListDesc(Class_Active, i)

                            Else
                                Sign_Class_Filter = Sign_Class_Filter & " OR Class_id =" & CommonClass.ListItemD(Class_Active, i)

                            End If
                        End If
                    Next i

                    Sign_Class_Filter = "(" & Sign_Class_Filter & ")"

                    ' Type 0 marks a single class and type 1 marks several; the "All classes" path
                    ' below also uses 1.
                    If Class_Active.CheckedItems.Count = 1 Then
                        Sign_Class_Filter_Type = 0
                    Else
                        Sign_Class_Filter_Type = 1
                    End If

                    If class_finish = 0 Then

                        MsgBox("Please select which Class you would like to filter on first.", MsgBoxStyle.Information, Pc)
                        Exit Sub

                    End If
                End If

            Else
                Sign_Class_Filter_Type = 1
            End If

        End If


        ' When more than one of these tests could match, the last one wins. If none is checked,
        ' pass1 keeps its old value.
        If RadioButton1.Checked Then
            pass1 = 1
        End If

        If RadioButton3.Checked Then
            pass1 = 3
        End If

        If RadioButton4.Checked Then
            pass1 = 4
        End If

        If RadioButton5.Checked Then
            pass1 = 5
        End If

        If RadioButton6.Checked Then
            pass1 = 6
        End If

        ' CInt on a Boolean gives -1 for True and 0 for False, so each pass flag is -1 or 0, not
        ' 1.
        pass3 = CInt(Custody.Checked)
        pass4 = CInt(Protection.Checked)
        pass5 = CInt(Violience.Checked)
        pass6 = CInt(Portrait.Checked)
        pass7 = CInt(Students_No_Pickups.Checked)
        pass8 = CInt(Students_No_Notes.Checked)
        pass9 = CInt(Students_With_notes.Checked)
        pass10 = CInt(missing_mobile.Checked)
        pass11 = CInt(missing_Email.Checked)
        pass12 = CInt(medical.Checked)

        ' A pass28 of 0 tells the caller to go ahead, while -1 from btn_Cancel means the dialog
        ' was cancelled.
        pass28 = 0 'The don't cancel option, lets do the process.
        Me.Close()

    End Sub

    Private Sub Manage_Class_Load_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub Manage_Student_Filters_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        LoadHelpKey(e, Me.Tag)

    End Sub

    ''' <summary>
    ''' The scaling helpers are called on both sides of InitializeComponent, so keep that order when
    ''' editing the constructor.
    ''' </summary>
    Public Sub New()

        ' Add any initialization after the InitializeComponent() call.

        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Manage_Class_Load_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadHelp(Me)
        Change_To_Arial_10_Font(Class_Active)

        load_Department(Department)

        ' A pass13 of -1, set by the caller, hides RadioButton5's option for this opening.
        If pass13 = -1 Then
            RadioButton5.Visible = False
        End If


    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Classes_Frame.Enabled = True
        Include_Frame.Enabled = True
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Classes_Frame.Enabled = False
        ' Deselecting the class keeps a stale highlighted class from being carried into
        ' RadioButton1's mode.
        Class_Active.SelectedIndex = -1
        Include_Frame.Enabled = True
    End Sub
    Private Sub Manage_Class_Filters_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        If loaded <> -1 Then
            ' From here on, loaded is -1, which lets the department and All_Class handlers do the
            ' work they skip during setup.
            loaded = -1
        End If

    End Sub

    Private Sub Class_Active_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Btn_Load.PerformClick()

    End Sub

    Private Sub Class_Active_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged

        Classes_Frame.Enabled = False
        Include_Frame.Enabled = True

    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        Classes_Frame.Enabled = False
        Include_Frame.Enabled = True
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged

        ' This option turns off both frames and clears six include boxes so they read as 0 in
        ' pass3 to pass9. Portrait, missing_mobile, missing_Email and medical are not cleared
        ' here.
        Classes_Frame.Enabled = False
        Include_Frame.Enabled = False
        Custody.Checked = False
        Protection.Checked = False
        Violience.Checked = False
        Students_No_Pickups.Checked = False
        Students_No_Notes.Checked = False
        Students_With_notes.Checked = False

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    ''' <summary>
    ''' This starts at -1 so the first real selection always reloads the classes. Picking the same
    ''' index again does nothing.
    ''' </summary>
    Dim Department_Choice_memory As Integer = -1

    Private Sub Department_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Department.SelectedIndexChanged


        If Department_Choice_memory <> Department.SelectedIndex Then

            Department_Choice_memory = Department.SelectedIndex
            ' The department id is put in shared state before the class checklist is refilled.
            Sign_Department_Id = Common_Combobox.ComboItemD10(Department, 1, -1)
            load_Department_Class(Class_Active, Nothing)
            ' The department choice is only saved after the form has been shown, not while it is
            ' first being filled in.
            If loaded <> 0 Then
                Save_Project_Position(9, Department)
            End If

        End If

    End Sub

    Private Sub All_Class_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles All_Class.CheckedChanged

        If loaded <> 0 Then

            ' Checking "All classes" locks the checklist and clears every check and the selection,
            ' so no single class leaks into the filter.
            If All_Class.Checked Then

                Class_Active.Enabled = False
                btn_tag.Enabled = False
                btn_untag.Enabled = False

                If Class_Active.Items.Count > 0 Then
                    Class_Active.SelectedIndex = -1
                End If

                For i As Integer = 0 To Class_Active.Items.Count - 1 Step 1
                    Class_Active.SetItemChecked(i, False)
                Next

            Else
                Class_Active.Enabled = True
                btn_tag.Enabled = True
                btn_untag.Enabled = True

                ' When the box is unchecked, the first class is selected again so the unchecked
                ' path of Btn_Load has an item to use.
                If Class_Active.Items.Count > 0 Then
                    Class_Active.SelectedIndex = 0
                End If

            End If

        End If


    End Sub

    Private Sub btn_tag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_tag.Click
        For i As Integer = 0 To Class_Active.Items.Count - 1 Step 1
            Class_Active.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub btn_untag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_untag.Click
        For i As Integer = 0 To Class_Active.Items.Count - 1 Step 1
            Class_Active.SetItemChecked(i, False)
        Next
    End Sub

    Private Sub Students_No_Notes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Students_No_Notes.CheckedChanged

        ' These two boxes exclude each other. Clearing the other box raises its handler, but with
        ' Checked False, so the pair never loops.
        If Students_No_Notes.Checked Then Students_With_notes.Checked = False

    End Sub

    Private Sub Students_With_notes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Students_With_notes.CheckedChanged

        If Students_With_notes.Checked Then Students_No_Notes.Checked = False

    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click

        pass28 = -1
        Me.Close()

    End Sub
End Class
