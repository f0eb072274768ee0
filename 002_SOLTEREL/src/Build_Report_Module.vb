''' <summary>
''' Exposes the build-report form's settings through small retrieval routines that report code calls
''' one by one. Each routine copies a control's state into ByRef arguments or into shared
''' Startup_Shutdown state. Access_CarePlus_Build_Report must point at the open form first, because
''' every routine reads it. Yes/no settings come back as Integers holding True (-1) or False (0).
''' List retrievals come in pairs: one routine says whether anything is checked, and a _Get routine
''' returns parallel arrays of the checked items' values and descriptions.
''' </summary>
Module Build_Report_Module

    Friend Access_CarePlus_Build_Report As PreFlight_Build_ChildSafe_Report

    Public Sub Retrieve_Build_Report_Filters(ByRef Project_id As Integer, ByRef Filters_active As Integer, ByRef Risk As Integer, ByRef Status As Integer, ByRef Review As Integer, ByRef Incident As Integer, ByRef Procedure_id() As Integer)

        Project_id = Common_Combobox.ComboItemD(Access_CarePlus_Build_Report.Project, -1)
        ' A checked box gives -1 and an unchecked one gives 0.
        Filters_active = CInt(Access_CarePlus_Build_Report.CarePlus_Filters.Checked)
        Risk = Common_Combobox.ComboItemD(Access_CarePlus_Build_Report.Risk, -1)
        Status = Common_Combobox.ComboItemD(Access_CarePlus_Build_Report.Status, -1)
        Review = Common_Combobox.ComboItemD(Access_CarePlus_Build_Report.Review, -1)
        Incident = Common_Combobox.ComboItemD(Access_CarePlus_Build_Report.incident_status_combo, -1)

        ' An empty array is the result when no procedure is checked, and it grows by one slot per
        ' checked item.
        ReDim Procedure_id(-1)
        For list_loop = 0 To Access_CarePlus_Build_Report.Procedure.Items.Count - 1
            If Access_CarePlus_Build_Report.Procedure.GetItemChecked(list_loop) = True Then
                ReDim Preserve Procedure_id(UBound(Procedure_id) + 1)
                Procedure_id(Procedure_id.GetUpperBound(0)) = CommonClass.ListItemD(Access_CarePlus_Build_Report.Procedure, list_loop)
            End If
        Next list_loop

    End Sub

    ''' <summary>
    ''' Each listed item writes its own slot, whether checked or not, so earlier contents for those
    ''' values are overwritten. The array is indexed by each item's value rather than its list
    ''' position, so it must already be sized past the largest value.
    ''' </summary>
    Public Sub Retrieve_Build_Report_Personal_Details(ByRef active_areas() As Integer)

        For list_loop = 0 To Access_CarePlus_Build_Report.custom_personal.Items.Count - 1
            If Access_CarePlus_Build_Report.custom_personal.GetItemChecked(list_loop) = True Then
                active_areas(CommonClass.ListItemD(Access_CarePlus_Build_Report.custom_personal, list_loop)) = True
            Else
                active_areas(CommonClass.ListItemD(Access_CarePlus_Build_Report.custom_personal, list_loop)) = False
            End If
        Next list_loop

    End Sub

    Public Sub Retrieve_Build_Report_Address(ByRef activate As Integer)

        ' Depends only on the personal-details list: any checked entry there sets activate to True
        ' (-1).
        If Access_CarePlus_Build_Report.custom_personal.CheckedItems.Count > 0 Then
            activate = True
        Else
            activate = False
        End If

    End Sub

    Public Sub Retrieve_Build_Report_Flags(ByRef risk As Integer, ByRef status As Integer, ByRef review As Integer)
        risk = False
        status = False
        review = False
        ' Same flag mapping as the export form: values 1, 2 and 3 set risk, status and review, and
        ' anything else is ignored.
        For list_loop = 0 To Access_CarePlus_Build_Report.custom_flags.Items.Count - 1
            If Access_CarePlus_Build_Report.custom_flags.GetItemChecked(list_loop) = True Then
                Select Case CommonClass.ListItemD(Access_CarePlus_Build_Report.custom_flags, list_loop)
                    Case 1
                        risk = True
                    Case 2
                        status = True
                    Case 3
                        review = True
                End Select
            End If
        Next list_loop


    End Sub

    Public Sub Retrieve_Build_Report_Compliance()
        ' Unlike the filter routines, this passes the combo's SelectedIndex instead of -1. It
        ' stores the result in shared Startup_Shutdown state rather than returning it.
        Startup_Shutdown.CarePlus_Report_Compliance = Common_Combobox.ComboItemD(Access_CarePlus_Build_Report.Project, Access_CarePlus_Build_Report.Project.SelectedIndex)
    End Sub

    Public Sub Retrieve_Build_Report_in_break(ByRef in_break As Integer)
        ' A ticked individual page-break box gives -1, and an unticked one gives 0.
        in_break = CInt(Access_CarePlus_Build_Report.page_break_individuals.Checked)
    End Sub

    Public Sub Retrieve_Build_Report_Procedure(ByRef activate As Integer)

        If Access_CarePlus_Build_Report.custom_procedure.CheckedItems.Count > 0 Then
            activate = True
        Else
            activate = False
        End If

    End Sub

    Public Sub Retrieve_Build_Report_Procedure_Get(ByRef procedure_data() As Integer, ByRef procedure_name() As String)
        ' Both arrays are sized from CheckedItems.Count before the loop. With nothing checked they
        ' are empty (upper bound -1) and the loop writes nothing.
        ReDim procedure_data(Access_CarePlus_Build_Report.custom_procedure.CheckedItems.Count - 1)
        ReDim procedure_name(Access_CarePlus_Build_Report.custom_procedure.CheckedItems.Count - 1)
        ' list_loop_get is the next free slot and advances only on checked items. For example,
        ' with items 0-4 and items 1 and 3 checked, slot 0 gets item 1 and slot 1 gets item 3,
        ' which keeps data and name aligned.
        Dim list_loop_get = 0
        For list_loop = 0 To Access_CarePlus_Build_Report.custom_procedure.Items.Count - 1
            If Access_CarePlus_Build_Report.custom_procedure.GetItemChecked(list_loop) = True Then
                procedure_data(list_loop_get) = CommonClass.ListItemD(Access_CarePlus_Build_Report.custom_procedure, list_loop)
                procedure_name(list_loop_get) = CommonClass.ListDesc(Access_CarePlus_Build_Report.custom_procedure, list_loop)
                list_loop_get = list_loop_get + 1
            End If
        Next list_loop
    End Sub

    Public Sub Retrieve_Build_Report_Event(ByRef activate As Integer)

        If Access_CarePlus_Build_Report.custom_events.CheckedItems.Count > 0 Then
            activate = True
        Else
            activate = False
        End If

    End Sub

    Public Sub Retrieve_Build_Report_Event_Get(ByRef Event_data() As Integer, ByRef Event_name() As String)
        ' Follows the procedure pattern: arrays are sized to the checked count and filled in list
        ' order, with value and description at the same index.
        ReDim Event_data(Access_CarePlus_Build_Report.custom_events.CheckedItems.Count - 1)
        ReDim Event_name(Access_CarePlus_Build_Report.custom_events.CheckedItems.Count - 1)

        Dim list_loop_get = 0
        For list_loop = 0 To Access_CarePlus_Build_Report.custom_events.Items.Count - 1
            If Access_CarePlus_Build_Report.custom_events.GetItemChecked(list_loop) = True Then
                Event_data(list_loop_get) = CommonClass.ListItemD(Access_CarePlus_Build_Report.custom_events, list_loop)
                Event_name(list_loop_get) = CommonClass.ListDesc(Access_CarePlus_Build_Report.custom_events, list_loop)
                list_loop_get = list_loop_get + 1
            End If
        Next list_loop
    End Sub

    Public Sub Retrieve_Build_Report_Comment(ByRef activate As Integer)

        If Access_CarePlus_Build_Report.custom_comments.CheckedItems.Count > 0 Then
            activate = True
        Else
            activate = False
        End If

    End Sub

    Public Sub Retrieve_Build_Report_Comment_Get(ByRef Comment_data() As Integer, ByRef Comment_name() As String)
        ' Follows the same pattern again for comments, so an empty selection yields two empty
        ' arrays.
        ReDim Comment_data(Access_CarePlus_Build_Report.custom_comments.CheckedItems.Count - 1)
        ReDim Comment_name(Access_CarePlus_Build_Report.custom_comments.CheckedItems.Count - 1)

        Dim list_loop_get = 0
        For list_loop = 0 To Access_CarePlus_Build_Report.custom_comments.Items.Count - 1
            If Access_CarePlus_Build_Report.custom_comments.GetItemChecked(list_loop) = True Then
                Comment_data(list_loop_get) = CommonClass.ListItemD(Access_CarePlus_Build_Report.custom_comments, list_loop)
                Comment_name(list_loop_get) = CommonClass.ListDesc(Access_CarePlus_Build_Report.custom_comments, list_loop)
                list_loop_get = list_loop_get + 1
            End If
        Next list_loop
    End Sub

    ''' <summary>
    ''' This and the following Include_* routines each copy one checkbox as True (-1) or False (0).
    ''' </summary>
    Public Sub Retrieve_Build_Report_Notes(ByRef activate As Integer)

        If Access_CarePlus_Build_Report.Include_Notes.Checked = True Then
            activate = True
        Else
            activate = False
        End If

    End Sub

    Public Sub Retrieve_Build_Report_Application(ByRef activate As Integer)

        If Access_CarePlus_Build_Report.Include_Application.Checked = True Then
            activate = True
        Else
            activate = False
        End If

    End Sub

    Public Sub Retrieve_Build_Report_Referee(ByRef activate As Integer)

        If Access_CarePlus_Build_Report.Include_Referee.Checked = True Then
            activate = True
        Else
            activate = False
        End If

    End Sub

    Public Sub Retrieve_Build_Report_Incident(ByRef activate As Integer)

        If Access_CarePlus_Build_Report.Include_incident.Checked = True Then
            activate = True
        Else
            activate = False
        End If

    End Sub

    Public Sub Retrieve_Build_Report_Keep_Together(ByRef activate As Integer)

        ' Keep_Together reads the Allow_page_break box, so activate is True when that box is
        ' ticked.
        If Access_CarePlus_Build_Report.Allow_page_break.Checked = True Then
            activate = True
        Else
            activate = False
        End If

    End Sub

End Module
