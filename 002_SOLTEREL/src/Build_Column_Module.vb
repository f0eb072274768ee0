' Reads the settings a user has chosen on the column report pre-flight form and returns them
' through ByRef arguments or shared variables. Every routine reads through Access_CarePlus_Column,
' so that field must point at the open form before any routine is called. Checkbox states come
' back as -1 for on and 0 for off. The checked-list routines return only checked entries, kept in
' list order. Each section pairs a yes/no routine with a _Get routine, so a caller can test
' whether anything is ticked before asking for the arrays.
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Export.Pdf

Module Build_Column_Module

    ''' <summary>
    ''' Shared handle to the column pre-flight form. While it is Nothing, every routine below throws
    ''' a NullReferenceException on its first read.
    ''' </summary>
    Friend Access_CarePlus_Column As PreFlight_Columns_Report

    Sub Retrieve_Build_Column_Filters(ByRef Project_id As Integer, ByRef Filters_active As Integer, ByRef Risk As Integer _
                                      , ByRef Status As Integer, ByRef Review As Integer, ByRef Incident As Integer _
                                   , ByRef Procedure_id() As Integer)
        Dim counter As Integer


        ' Each combo is read through ComboItemD with -1 as its second argument, whereas
        ' Retrieve_Build_Column_Compliance passes the combo's SelectedIndex there instead.
        Project_id = ComboItemD(Access_CarePlus_Column.Project, -1)


        ' Assigning the Boolean to an Integer yields -1 when checked and 0 when not, which is the
        ' same flag convention the rest of this module writes by hand.
        Filters_active = Access_CarePlus_Column.CarePlus_Filters.Checked


        Risk = ComboItemD(Access_CarePlus_Column.Risk, -1)
        Status = ComboItemD(Access_CarePlus_Column.Status, -1)
        Review = ComboItemD(Access_CarePlus_Column.Review, -1)
        Incident = ComboItemD(Access_CarePlus_Column.incident_status_combo, -1)


        ' Start from an empty array with upper bound -1, so that when nothing is checked the
        ' caller gets zero elements rather than a stale result.
        ReDim Procedure_id(-1)

        For counter = 0 To Access_CarePlus_Column.Procedure.Items.Count - 1 Step 1

            If Access_CarePlus_Column.Procedure.GetItemChecked(counter) Then
                ' The array grows by one for each checked item. For example, with items 1 and 3
                ' checked out of five, it ends with two entries holding those items' values in
                ' list order.
                ReDim Preserve Procedure_id(UBound(Procedure_id) + 1)
                Procedure_id(Procedure_id.GetUpperBound(0)) = ListItemD(Access_CarePlus_Column.Procedure, counter)
            End If

        Next
    End Sub

    Sub Retrieve_CarePlus_Column_ID(ByRef id As Integer)

        ' The raw list position is returned, not a stored value: 0 is the first design and -1
        ' means nothing is selected. load_CarePlus_Report maps 0 to 9 onto the column layouts.
        id = Access_CarePlus_Column.design_choice.SelectedIndex

    End Sub

    Sub Retrieve_Build_Column_Personal_Details(ByRef active_areas() As Integer)

        Dim counter As Integer

        For counter = 0 To Access_CarePlus_Column.custom_personal.Items.Count - 1 Step 1

            If Access_CarePlus_Column.custom_personal.GetItemChecked(counter) Then
                ' The item's value is used as an index, so active_areas must already be sized past
                ' the largest value in the list; entries with no matching item keep whatever they
                ' held.
                active_areas(ListItemD(Access_CarePlus_Column.custom_personal, counter)) = -1
            Else
                active_areas(ListItemD(Access_CarePlus_Column.custom_personal, counter)) = 0
            End If

        Next
    End Sub

    Sub Retrieve_Build_Column_Flags(ByRef risk As Integer, ByRef status As Integer, ByRef review As Integer)

        Dim counter As Integer

        ' Clear all three first, because only checked items set a flag and an unchecked item never
        ' writes 0.
        risk = 0
        status = 0
        review = 0

        For counter = 0 To Access_CarePlus_Column.custom_flags.Items.Count - 1 Step 1

            If Access_CarePlus_Column.custom_flags.GetItemChecked(counter) Then
                ' Values 1, 2 and 3 map to risk, status and review, and any other value in the
                ' list is ignored.
                Select Case ListItemD(Access_CarePlus_Column.custom_flags, counter)
                    Case Is = 1
                        risk = -1
                    Case Is = 2
                        status = -1
                    Case Is = 3
                        review = -1
                End Select
            End If

        Next
    End Sub

    Sub Retrieve_Build_Column_Compliance()


        ' Writes the shared CarePlus_Report_Compliance rather than returning a value.
        CarePlus_Report_Compliance = ComboItemD(Access_CarePlus_Column.Project, Access_CarePlus_Column.Project.SelectedIndex)


    End Sub
    Sub Retrieve_Build_Column_Procedure(ByRef activate As Integer)


        ' Returns -1 when at least one procedure is ticked, so callers can skip
        ' Retrieve_Build_Column_Procedure_Get when it is 0.
        If Access_CarePlus_Column.custom_procedure.CheckedItems.Count > 0 Then
            activate = -1

        Else
            activate = 0
        End If


    End Sub

    Sub Retrieve_Build_Column_Procedure_Get(ByRef procedure_data() As Integer, ByRef procedure_name() As String)

        Dim counter As Integer
        Dim counter2 As Integer

        ' Both arrays are sized to the checked count up front; with nothing checked this is ReDim
        ' (-1), which gives an empty array.
        ReDim procedure_data(Access_CarePlus_Column.custom_procedure.CheckedItems.Count - 1)
        ReDim procedure_name(Access_CarePlus_Column.custom_procedure.CheckedItems.Count - 1)

        counter2 = 0
        ' counter walks every item while counter2 advances only on checked ones, so
        ' procedure_data(i) and procedure_name(i) describe the same item; for example, checks at
        ' positions 0 and 4 fill slots 0 and 1.
        For counter = 0 To Access_CarePlus_Column.custom_procedure.Items.Count - 1 Step 1

            If Access_CarePlus_Column.custom_procedure.GetItemChecked(counter) Then
                procedure_data(counter2) = ListItemD(Access_CarePlus_Column.custom_procedure, counter)

                procedure_name(counter2) = ListDesc(Access_CarePlus_Column.custom_procedure, counter)

                counter2 = counter2 + 1
            End If

        Next


    End Sub

    Sub Retrieve_Build_Column_Event(ByRef activate As Integer)

        ' Same test as the procedure check, applied to the events list.
        If Access_CarePlus_Column.custom_events.CheckedItems.Count > 0 Then
            activate = -1

        Else
            activate = 0
        End If


    End Sub

    Sub Retrieve_Build_Column_Event_Get(ByRef Event_data() As Integer, ByRef Event_name() As String)

        Dim counter As Integer
        Dim counter2 As Integer

        ' The parallel value and name arrays are filled exactly as in the procedure version.
        ReDim Event_data(Access_CarePlus_Column.custom_events.CheckedItems.Count - 1)
        ReDim Event_name(Access_CarePlus_Column.custom_events.CheckedItems.Count - 1)

        counter2 = 0
        For counter = 0 To Access_CarePlus_Column.custom_events.Items.Count - 1 Step 1

            If Access_CarePlus_Column.custom_events.GetItemChecked(counter) Then
                Event_data(counter2) = ListItemD(Access_CarePlus_Column.custom_events, counter)

                Event_name(counter2) = ListDesc(Access_CarePlus_Column.custom_events, counter)

                counter2 = counter2 + 1
            End If

        Next


    End Sub
    Sub Retrieve_Build_Column_Comment(ByRef activate As Integer)

        ' Same test as the procedure check, applied to the comments list.
        If Access_CarePlus_Column.custom_comments.CheckedItems.Count > 0 Then
            activate = -1

        Else
            activate = 0
        End If


    End Sub

    Sub Retrieve_Build_Column_Comment_Get(ByRef Comment_data() As Integer, ByRef Comment_name() As String)

        Dim counter As Integer
        Dim counter2 As Integer

        ' The parallel value and name arrays are filled exactly as in the procedure version.
        ReDim Comment_data(Access_CarePlus_Column.custom_comments.CheckedItems.Count - 1)
        ReDim Comment_name(Access_CarePlus_Column.custom_comments.CheckedItems.Count - 1)

        counter2 = 0
        For counter = 0 To Access_CarePlus_Column.custom_comments.Items.Count - 1 Step 1

            If Access_CarePlus_Column.custom_comments.GetItemChecked(counter) Then
                Comment_data(counter2) = ListItemD(Access_CarePlus_Column.custom_comments, counter)

                Comment_name(counter2) = ListDesc(Access_CarePlus_Column.custom_comments, counter)

                counter2 = counter2 + 1
            End If

        Next


    End Sub


    Sub Retrieve_Build_Column_Address(ByRef activate As Integer)


        ' The address switch reads the same custom_personal list as
        ' Retrieve_Build_Column_Personal_Details, so any ticked personal item turns it on.
        If Access_CarePlus_Column.custom_personal.CheckedItems.Count > 0 Then
            activate = -1

        Else
            activate = 0
        End If


    End Sub

    Sub Retrieve_Build_Column_Font_Get(ByRef font_size As Integer)

        ' Reports the font-size checkbox as -1 or 0 and leaves it to the caller to decide what
        ' that means for the layout.
        If Access_CarePlus_Column.Font_Size.Checked Then
            font_size = -1
        Else
            font_size = 0
        End If

    End Sub

    Sub Retrieve_Build_Column_Font_type(ByRef font_type As Integer)

        ' Reports the narrow-font checkbox as -1 or 0, following the same convention as the font
        ' size.
        If Access_CarePlus_Column.Use_Narrow_Font.Checked Then
            font_type = -1
        Else
            font_type = 0
        End If

    End Sub


End Module
