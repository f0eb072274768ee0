''' <summary>
''' Lets the user choose which report objects are on a report, using four checked lists: data
''' fields, grouped blocks, page sections and finance fields. Each list item carries a numeric
''' object code. On load the lists are built once and all checks are cleared. Each entry of the
''' shared Objects array whose status is -1 then gets its matching item checked, and that checked
''' state is copied into objects_mem using one running index across the four lists. Closing walks
''' the lists in the same order against objects_mem and asks for confirmation if any object that was
''' active at load has been unchecked.
''' </summary>
Public Class Report_Objects
    ''' <summary>
    ''' Stays zero until the Shown event sets it to -1; Load builds the lists and sets fonts only
    ''' while it is still zero.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' One slot per list item across all four lists, in the order Data, Grouped, Page, Finance; -1
    ''' marks an item that was checked when the form loaded. The current 36 items use indexes 0 to
    ''' 35: Data 0–22, Grouped 23–27, Page 28–32 and Finance 33–35.
    ''' </summary>
    Dim objects_mem(200) As Integer
    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Dim response As Integer = 0
        ' i starts at -1 and is incremented before each read, so it lines up with the indexes
        ' written during Load; for example, Surname reads objects_mem(0) and Report Header reads
        ' objects_mem(28).
        Dim i As Integer = -1
        For L2 = 0 To Data_Objects.Items.Count - 1
            i = i + 1
            ' A hit means an item that was active at load is now unchecked, so it is about to be
            ' removed; newly checked items never cause the prompt.
            If objects_mem(i) = -1 AndAlso Data_Objects.GetItemChecked(L2) = False Then
                response = -1
                Exit For
            End If
        Next
        ' Each later list is scanned only if no removal has been found yet; after an early Exit
        ' For, i no longer matches the items, but it is not read again.
        If response <> -1 Then
            For L2 = 0 To Grouped_objects.Items.Count - 1
                i = i + 1
                If objects_mem(i) = -1 AndAlso Grouped_objects.GetItemChecked(L2) = False Then
                    response = -1
                    Exit For
                End If
            Next
        End If
        If response <> -1 Then
            For L2 = 0 To Page_objects.Items.Count - 1
                i = i + 1
                If objects_mem(i) = -1 AndAlso Page_objects.GetItemChecked(L2) = False Then
                    response = -1
                    Exit For
                End If
            Next
        End If
        If response <> -1 Then
            For L2 = 0 To Finance_objects.Items.Count - 1
                i = i + 1
                If objects_mem(i) = -1 AndAlso Finance_objects.GetItemChecked(L2) = False Then
                    response = -1
                    Exit For
                End If
            Next
        End If
        ' Any answer other than No falls through to Close; No leaves the form open with its
        ' current checks.
        If response = -1 Then
            response = MsgBox("You have chosen at least one object that is currently active on the report to be removed. Removing an object will remove all property setups on that object." & Carriage_R_D & "Do you wish to continue?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, Pc)
            If response = vbNo Then
                Exit Sub
            End If
        End If
        Me.Close()
    End Sub

    Private Sub Report_Objects_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        Page_objects.SelectedIndex = -1
        Data_Objects.SelectedIndex = -1
    End Sub

    Private Sub Report_Objects_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' The form's Tag is passed to LoadHelpKey here, the same Tag that Btn_help passes to
        ' LoadHelpButton.
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Directory_Objects_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim value As Integer
        ' Only the list building is guarded; the unchecking, re-checking and snapshot below run on
        ' every Load.
        If loaded = 0 Then
            LoadHelp(Me)
            load_in_objects()
            Change_To_Arial_10_Font(Data_Objects)
            Change_To_Arial_10_Font(Grouped_objects)
            Change_To_Arial_10_Font(Page_objects)
            Change_To_Arial_10_Font(Finance_objects)
        End If
        ' All checks are cleared first so that only the active state taken from Objects is shown.
        For L2 = 0 To Data_Objects.Items.Count - 1
            Data_Objects.SetItemChecked(L2, False)
        Next
        For L2 = 0 To Grouped_objects.Items.Count - 1
            Grouped_objects.SetItemChecked(L2, False)
        Next
        For L2 = 0 To Page_objects.Items.Count - 1
            Page_objects.SetItemChecked(L2, False)
        Next
        For L2 = 0 To Finance_objects.Items.Count - 1
            Finance_objects.SetItemChecked(L2, False)
        Next
        ' The Objects index L corresponds to object code L+1, which is the number given to
        ' ListBuild; for example, an active Objects(88) gives code 89 and checks Residential
        ' Postcode.
        For L = 0 To Current_Objects_Upperbound
            If Objects(L).status = -1 Then
                value = L + 1
                For L2 = 0 To Data_Objects.Items.Count - 1
                    If value = ListItemD(Data_Objects, L2) Then
                        Data_Objects.SetItemChecked(L2, True)
                        ' Once a match is found, the jump skips the remaining lists, since each
                        ' code is added to only one list.
                        GoTo L1
                    End If
                Next
                For L2 = 0 To Grouped_objects.Items.Count - 1
                    If value = ListItemD(Grouped_objects, L2) Then
                        Grouped_objects.SetItemChecked(L2, True)
                        GoTo L1
                    End If
                Next
                For L2 = 0 To Page_objects.Items.Count - 1
                    If value = ListItemD(Page_objects, L2) Then
                        Page_objects.SetItemChecked(L2, True)
                        GoTo L1
                    End If
                Next
                For L2 = 0 To Finance_objects.Items.Count - 1
                    If value = ListItemD(Finance_objects, L2) Then
                        Finance_objects.SetItemChecked(L2, True)
                        Exit For
                    End If
                Next
            End If
' The label sits just before Next, so jumping here moves on to the next object; the Finance loop
' only needs Exit For because it falls through to the same point.
L1:
        Next
        ' Clearing first keeps -1 marks from an earlier load from carrying over into this snapshot
        ' of the checks just set.
        Array.Clear(objects_mem, 0, objects_mem.Length)
        ' value is reused here as the running flat index from -1, the same scheme Btn_Close uses
        ' when it compares.
        value = -1
        For L2 = 0 To Data_Objects.Items.Count - 1
            value = value + 1
            If Data_Objects.GetItemChecked(L2) = True Then
                objects_mem(value) = -1
            End If
        Next
        For L2 = 0 To Grouped_objects.Items.Count - 1
            value = value + 1
            If Grouped_objects.GetItemChecked(L2) = True Then
                objects_mem(value) = -1
            End If
        Next
        For L2 = 0 To Page_objects.Items.Count - 1
            value = value + 1
            If Page_objects.GetItemChecked(L2) = True Then
                objects_mem(value) = -1
            End If
        Next
        For L2 = 0 To Finance_objects.Items.Count - 1
            value = value + 1
            If Finance_objects.GetItemChecked(L2) = True Then
                objects_mem(value) = -1
            End If
        Next
    End Sub
    Sub load_in_objects()                       'places available objects into listboxes
        ListBuild(Data_Objects, "Surname", 1)
        ListBuild(Data_Objects, "Portrait", 9)
        ListBuild(Data_Objects, "Primary Adult Name", 3)
        ListBuild(Data_Objects, "Secondary Adult Name", 4)
        ListBuild(Data_Objects, "Phone", 82)
        ListBuild(Data_Objects, "Family Mobile", 83)
        ListBuild(Data_Objects, "Family Email Address", 84)
        ListBuild(Data_Objects, "Family Fax ", 85)
        ListBuild(Data_Objects, "Residential Street Line 1", 86)
        ListBuild(Data_Objects, "Residential Street Line 2", 87)
        ListBuild(Data_Objects, "Residential Suburb", 88)
        ListBuild(Data_Objects, "Residential Postcode", 89)
        ' address_format -1 picks the Town/City labels and anything else picks State; both choices
        ' use codes 90 and 98, so matching against Objects does not depend on the label.
        If address_format = -1 Then
            ListBuild(Data_Objects, "Residential Town/City", 90)
        Else
            ListBuild(Data_Objects, "Residential State", 90)
        End If
        ListBuild(Data_Objects, "Residential Country", 91)
        ListBuild(Data_Objects, "Map Number", 92)
        ListBuild(Data_Objects, "Map Reference", 93)
        ListBuild(Data_Objects, "Postal Street Line 1", 94)
        ListBuild(Data_Objects, "Postal Street Line 2", 95)
        ListBuild(Data_Objects, "Postal Suburb", 96)
        ListBuild(Data_Objects, "Postal Postcode", 97)
        If address_format = -1 Then
            ListBuild(Data_Objects, "Postal Town/City", 98)
        Else
            ListBuild(Data_Objects, "Postal State", 98)
        End If
        ListBuild(Data_Objects, "Postal Country", 99)
        ListBuild(Data_Objects, "Family Condition Status", 100)
        ListBuild(Grouped_objects, "Adult Names Combined", 2)
        ListBuild(Grouped_objects, "Children Names", 5)
        ListBuild(Grouped_objects, "Address", 6)
        ListBuild(Grouped_objects, "Family Details", 7)
        ListBuild(Grouped_objects, "Personal Details", 8)
        ListBuild(Page_objects, "Report Header", 101)
        ListBuild(Page_objects, "Page Header", 102)
        ListBuild(Page_objects, "Page Footer", 103)
        ListBuild(Page_objects, "Sub Report (Within data section)", 104)
        ListBuild(Page_objects, "Sub Reports (At the end of data section)", 105)
        ListBuild(Finance_objects, "Receipt Amount", 106)
        ListBuild(Finance_objects, "Receipt Start Date", 107)
        ListBuild(Finance_objects, "Receipt End Date", 108)
    End Sub

    Private Sub Report_Objects_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown fires after Load, so loaded is still zero during the first Load.
        loaded = -1
    End Sub

    Private Sub Data_Objects_GotFocus(sender As Object, e As EventArgs) Handles Data_Objects.GotFocus
        ' Clearing the other lists' selections leaves only the focused list highlighted;
        ' Grouped_objects does this on SelectedIndexChanged rather than on GotFocus.
        Grouped_objects.SelectedIndex = -1
        Page_objects.SelectedIndex = -1
        Finance_objects.SelectedIndex = -1
    End Sub

    Private Sub Data_Objects_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Data_Objects.SelectedIndexChanged
    End Sub

    Private Sub Page_objects_GotFocus(sender As Object, e As EventArgs) Handles Page_objects.GotFocus
        Grouped_objects.SelectedIndex = -1
        Data_Objects.SelectedIndex = -1
        Finance_objects.SelectedIndex = -1
    End Sub

    Private Sub Page_objects_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Page_objects.SelectedIndexChanged
    End Sub

    Private Sub Grouped_objects_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Grouped_objects.SelectedIndexChanged
        Page_objects.SelectedIndex = -1
        Data_Objects.SelectedIndex = -1
        Finance_objects.SelectedIndex = -1
    End Sub

    Private Sub Finance_objects_GotFocus(sender As Object, e As EventArgs) Handles Finance_objects.GotFocus
        Grouped_objects.SelectedIndex = -1
        Data_Objects.SelectedIndex = -1
        Page_objects.SelectedIndex = -1
    End Sub

    Private Sub Finance_objects_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Finance_objects.SelectedIndexChanged

    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub
End Class
