''' <summary>
''' Collects a department and a class selection for a report and passes it back through shared pass
''' variables and class filter strings. Picking a department reloads the class list. All_Class
''' switches between every class and a checked subset. Load builds an OR-joined Class_id filter and
''' zeroes the other pass flags, while Cancel sets pass1 to -1. The loaded flag is set once the form
''' is first shown, which keeps setup-time events from acting and stops setup from repeating on
''' later showings.
''' </summary>
Public Class Pre_Flight_Class2_Common
    ''' <summary>
    ''' Holds True (-1) or False (0) and is compared with Boolean values.
    ''' </summary>
    Dim loaded As Integer

    Private Sub Btn_Load_Click(sender As Object, e As EventArgs) Handles Btn_Load.Click
        ' With neither all classes nor any checked class, there is nothing to filter on.
        If All_Class.Checked = False AndAlso Class_Active.CheckedItems.Count = 0 Then
            MsgBox("Please select at least one class before running this report", vbInformation, Pc)
            Exit Sub
        End If


        ' set pass parameters

        pass2 = CInt(All_Class.Checked) ' Class
        Sign_Class_Filter = ""
        Sign_Class_Name = ""
        If All_Class.Checked = False Then
            Sign_Class_Filter = "" ' clear out old class filter  
            ' this is for changing of report
            If Class_Active.CheckedItems.Count = 0 Then
                Sign_Class_Filter_Type = 0
                Sign_Class_Filter = "Class_id =" & ListItemD(Class_Active, Class_Active.SelectedIndex)
                Sign_Class_Name = ListDesc(Class_Active, -1)
            Else
                ' i is 0 until the first checked item is found, then -1, so only later items get
                ' the " OR " prefix; if ListItemD yields 3 and 7, the filter becomes "(Class_id =3
                ' OR Class_id =7)".
                Dim i = 0
                For x = 0 To Class_Active.Items.Count - 1
                    If Class_Active.GetItemChecked(x) = True Then
                        If i = 0 Then
                            i = -1
                            Sign_Class_Filter = "Class_id =" & ListItemD(Class_Active, x)
                            ' Only the first checked class supplies the name.
                            Sign_Class_Name = ListDesc(Class_Active, x)
                        Else
                            Sign_Class_Filter &= " OR Class_id =" & ListItemD(Class_Active, x)
                        End If
                    End If
                Next

                Sign_Class_Filter = "(" & Sign_Class_Filter & ")"
                If Class_Active.CheckedItems.Count = 1 Then
                    Sign_Class_Filter_Type = 0
                Else
                    Sign_Class_Filter_Type = 1
                End If
                If i = 0 Then
                    MsgBox("Please select which Class you would like to filter on first.", vbInformation, Pc)
                    Exit Sub
                End If
            End If
        Else
            Sign_Class_Filter_Type = 1
        End If
        ' pass1 = 0 tells the caller the dialog was confirmed, where Cancel leaves -1.
        pass3 = 0
        pass4 = 0
        pass5 = 0
        pass6 = 0
        pass7 = 0
        pass15 = 0
        pass8 = 0
        pass9 = 0
        pass10 = 0
        pass11 = 0
        pass12 = 0
        pass13 = 0
        pass16 = 0
        pass17 = 0
        pass18 = 0
        pass19 = 0
        pass21 = 0
        pass22 = 0
        pass1 = 0
        pass23 = 0
        pass24 = 0
        pass25 = 0
        pass26 = 0

        ' Closing the dialog keeps this instance undisposed, so the selections and the loaded flag remain for the next
        ' showing.
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub All_Class_CheckedChanged(sender As Object, e As EventArgs) Handles All_Class.CheckedChanged
        ' Ignores changes raised before the form is first shown.
        If loaded = False Then Exit Sub
        ' Choosing all classes clears the selection and every check, so no stale subset survives
        ' into the next Load.
        If All_Class.Checked = True Then
            Class_Active.Enabled = False
            btn_tag.Enabled = False
            btn_untag.Enabled = False
            If Class_Active.Items.Count > 0 Then
                Class_Active.SelectedIndex = -1
            End If
            For x = 0 To Class_Active.Items.Count - 1
                Class_Active.SetItemChecked(x, False)
            Next

        Else
            Class_Active.Enabled = True
            btn_tag.Enabled = True
            btn_untag.Enabled = True
            ' load class area
            If Class_Active.Items.Count > 0 Then
                ' Unticking all classes selects the first class when the list has any.
                Class_Active.SelectedIndex = 0
            End If

        End If
    End Sub


    Private Sub Pre_Flight_Students_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' On each activation, the combo is restored from stored position 9 only when it no longer
        ' matches Sign_Department_Id.
        If Sign_Department_Id <> ComboItemD10(Department, 1, -1) Then
            Project_Listbox_Postion.Retrieve_Project_Position(9, Department)
        End If
    End Sub

    Sub New()

        ' Scaling is set up both before and after the designer controls are built.
        Common_Scaling.Scale_Mode_Auto_Set(Me)


        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)


        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Sign_Load_Filters_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The undisposed form raises Load again when reshown, so setup runs only once.
        If loaded = True Then Exit Sub
        Change_To_Arial_10_Font(Class_Active)


        Help_Setup.LoadHelp(Me)
        load_Department(Department)

    End Sub

    Private Sub Sign_Load_Filters_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        loaded = True

    End Sub

    Private Sub btn_tag_Click(sender As Object, e As EventArgs) Handles btn_tag.Click
        For x = 0 To Class_Active.Items.Count - 1
            Class_Active.SetItemChecked(x, True)
        Next
    End Sub

    Private Sub btn_untag_Click(sender As Object, e As EventArgs) Handles btn_untag.Click
        For x = 0 To Class_Active.Items.Count - 1
            Class_Active.SetItemChecked(x, False)
        Next
    End Sub

    Private Sub Class_Active_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Class_Active.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Starts at -1 so the first real selection is always handled.
    ''' </summary>
    Dim Department_Choice_memory As Integer = -1

    Private Sub Department_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Department.SelectedIndexChanged

        ' Repeated notifications for the same index skip reloading the class list.
        If Department_Choice_memory = Department.SelectedIndex Then Exit Sub
        Department_Choice_memory = Department.SelectedIndex
        Sign_Department_Id = ComboItemD10(Department, 1, -1)

        load_Department_Class(Class_Active, All_Class)
        ' Saving waits until the form is shown, so the initial selection made during setup does
        ' not overwrite the stored position.
        If loaded = False Then Exit Sub
        Save_Project_Position(9, Department)

    End Sub
End Class
