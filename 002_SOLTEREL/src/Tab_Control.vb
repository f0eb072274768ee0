''' <summary>
''' Drives list-based tab navigation: Create_List orders ListBox entries, Prepare_Tab hides the tab
''' headers, and Select_Tab shows the tab that the selected entry names.
''' </summary>
Module Tab_Control

    ''' <summary>
    ''' Adds Lst(Lst_order(i)) tagged with that index; e.g. Lst {A,B,C} with order {2,0,1} lists C,
    ''' A, B. If the list ends up empty, setting SelectedIndex to 0 fails.
    ''' </summary>
    Public Sub Create_List(Lst() As String, Lst_order() As Integer, Item_list As ListBox)
        Dim num(UBound(Lst_order)) As Integer
        For yy = 0 To UBound(Lst_order)
            For x = 0 To UBound(Lst_order)
                If Lst_order(yy) = x Then Item_list.Items.Add(New ItemData(Lst(x), x)) : Exit For
            Next
        Next
        Item_list.SelectedIndex = 0
    End Sub

    Public Sub Prepare_Tab(Tabcontrol As TabControl, description_included As Integer)
        Dim yy, ww As Integer
        If description_included = 0 Then yy = 30 : ww = 40
        Dim xx = Tabcontrol.ItemSize.Height
        Dim zz As Integer = Tabcontrol.ItemSize.Height
        ' Header height is read before ItemSize shrinks to 1 pixel; with a height of 21 and no
        ' description, Top moves by -10 and Height grows by 19.
        Tabcontrol.Top += (zz - 1) - yy
        Tabcontrol.ItemSize = New Size(0, 1)
        Tabcontrol.Height -= (21) - ww
    End Sub

    Public Sub Select_Tab(TabControl As TabControl, Title As Label, Item_List As ListBox, ByRef current_tab As Integer)

        ' An item must be selected here, otherwise xx is Nothing and reading Value1 fails.
        Dim xx = CType(Item_List.SelectedItem, ItemData)
        current_tab = xx.Value1
        TabControl.SelectedIndex = current_tab
        Title.Text = Item_List.SelectedItem.ToString + "..."
    End Sub

End Module
