''' <summary>
''' Controls worked only as a user can reach them. Each use first checks that the control is shown, enabled,
''' inside its window's client area and every container's, and not covered by a control in front of it; if not, it prints
''' UNUSABLE with the control's name and why (and is not used).
''' </summary>
Module Use_Steps

    ''' <summary>Why a user can't work the control, or Nothing.</summary>
    Public Function Unusable(c As Control) As String
        Return Unusable(c, c.ClientRectangle)
    End Function

    Public Function Unusable(item As ToolStripItem) As String
        If Not item.Available Then Return "hidden"
        If Not item.Enabled Then Return "disabled"
        If item.IsOnOverflow OrElse item.Placement <> ToolStripItemPlacement.Main Then Return "in the overflow"
        Return Unusable(item.Owner, item.Bounds)
    End Function

    ''' <summary>Why a user can't reach the part (in its client coordinates) of the control, or Nothing.</summary>
    Public Function Unusable(c As Control, part As System.Drawing.Rectangle) As String
        If Not c.Visible Then Return "hidden"
        If Not c.Enabled Then Return "disabled"
        Dim shown = c.RectangleToScreen(part)
        Dim child As Control = c
        While child.Parent IsNot Nothing
            Dim parent As Control = child.Parent
            Dim area = parent.RectangleToClient(shown)
            If Not parent.ClientRectangle.Contains(area) Then Return "outside " & parent.Name
            For i As Integer = 0 To parent.Controls.GetChildIndex(child) - 1 ' the controls in front of it
                Dim front As Control = parent.Controls(i)
                If front.Visible AndAlso front.Bounds.IntersectsWith(area) Then Return "covered by " & front.Name
            Next
            child = parent
        End While
        Return Nothing
    End Function

    Private Function Usable(name As String, why As String) As Boolean
        If why Is Nothing Then Return True
        Say("UNUSABLE " & name & " " & why)
        Return False
    End Function

    ''' <summary>Text typed into a box (or a list's text).</summary>
    Public Sub Type_In(box As Control, text As String)
        If Not Usable(box.Name, Unusable(box)) Then Return
        box.Focus()
        box.Text = text
    End Sub

    ''' <summary>A button clicked.</summary>
    Public Sub Click_On(button As Control)
        If Not Usable(button.Name, Unusable(button)) Then Return
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(button, {EventArgs.Empty})
    End Sub

    Public Sub Click_On(item As ToolStripItem)
        If Not Usable(item.Name, Unusable(item)) Then Return
        item.PerformClick()
    End Sub

    ''' <summary>A drop-down button's menu item chosen.</summary>
    Public Sub Click_On(menu As ToolStripDropDownItem, item As ToolStripItem)
        If Not Usable(menu.Name, Unusable(menu)) OrElse Not Usable(item.Name, If(item.Enabled, Nothing, "disabled")) Then Return
        item.PerformClick()
    End Sub

    ''' <summary>A list's line clicked.</summary>
    Public Sub Choose(list As ListControl, index As Integer)
        If Not Usable(list.Name, Unusable(list)) Then Return
        list.SelectedIndex = index
        Pump(1)
    End Sub

    ''' <summary>Each line of a checked list ticked where it is wanted, and unticked elsewhere.</summary>
    Public Sub Tick(list As CheckedListBox, wanted As Func(Of String, Boolean))
        If Not Usable(list.Name, Unusable(list)) Then Return
        For i As Integer = 0 To list.Items.Count - 1
            list.SetItemChecked(i, wanted(list.Items(i).ToString()))
        Next
    End Sub

    ''' <summary>A tab's header clicked.</summary>
    Public Sub Click_On(tabs As TabControl, page As TabPage)
        If Not Usable(tabs.Name, Unusable(tabs)) Then Return
        tabs.SelectedTab = page
        Pump(1)
    End Sub
End Module
