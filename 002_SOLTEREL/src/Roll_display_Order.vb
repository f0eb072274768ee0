''' <summary>
''' Lets the user reorder the non-blank Service and Absent description fields of the owning
''' Roll_Weekly_Finance_Setup form, whose Tag values hold each field's display position. On load,
''' the list box Order is filled in ascending Tag order, followed by fields whose Tag evaluates to
''' zero, and each entry carries a fixed id from 1 to 11 for its field. The up and down buttons
''' rearrange the list. Close writes positions 1, 2, 3 and so on back into the owner's Tags and
''' copies change into pass1. The form must be shown with an Owner of that type, because every
''' handler casts Me.Owner to it.
''' </summary>
Public Class Roll_display_Order
    ''' <summary>
    ''' Set by the Shown handler when fewer than two entries are listed; assigning True to this
    ''' Integer stores -1.
    ''' </summary>
    Dim Dont_save As Integer
    ''' <summary>
    ''' Copied into pass1 when Close is clicked, and reset to -1 by both move buttons.
    ''' </summary>
    Dim change As Integer = -1

    Sub New()

        ' Runs before InitializeComponent creates the controls, while Scale_Mode_Rescale_Set runs
        ' after them, so the first call sees the bare form and the second sees the finished
        ' layout.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Roll_display_Order_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing while the form closes means this instance cannot be shown again once Close has
        ' run.
        Me.Dispose()
    End Sub

    Private Sub Roll_display_Order_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim a As Integer
        ' Passes through position numbers 1 to 11 and adds every non-blank field whose Tag equals
        ' the current number, so the list comes out sorted by stored position. Two fields sharing
        ' a Tag are both added, in field order. A Tag above 11, below 0 or not a whole number
        ' leaves the field out entirely. Example: Service2 with Tag 1, Absent1 with Tag 2 and
        ' Service5 with Tag 0 end up listed as Service2, Absent1, Service5.
        For a = 1 To 11
            ' The third argument is the field's fixed id, 1 to 7 for Service1 to Service7 and 8 to
            ' 11 for Absent1 to Absent4. Btn_Close_Click maps these same numbers back to the
            ' fields, so the two tables must stay in step.
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service1.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service1.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service1.Text), 1)
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service2.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service2.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service2.Text), 2)
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service3.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service3.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service3.Text), 3)
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service4.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service4.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service4.Text), 4)
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service5.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service5.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service5.Text), 5)
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service6.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service6.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service6.Text), 6)
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service7.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service7.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service7.Text), 7)
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent1.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent1.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent1.Text), 8)
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent2.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent2.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent2.Text), 9)
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent3.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent3.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent3.Text), 10)
            If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent4.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent4.Tag) = a Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent4.Text), 11)
        Next
        'Now for any new names with no order number or duplicate ones
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service1.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service1.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service1.Text), 1)
        ' Zero-Tag entries are appended after all the numbered ones, in field order, and only
        ' receive a real position when Close writes the Tags back.
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service2.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service2.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service2.Text), 2)
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service3.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service3.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service3.Text), 3)
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service4.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service4.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service4.Text), 4)
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service5.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service5.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service5.Text), 5)
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service6.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service6.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service6.Text), 6)
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service7.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service7.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Service7.Text), 7)
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent1.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent1.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent1.Text), 8)
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent2.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent2.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent2.Text), 9)
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent3.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent3.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent3.Text), 10)
        If Len(Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent4.Text)) > 0 AndAlso Val(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent4.Tag) = 0 Then Call ListBuild(Me.Order, Trim(CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent4.Text), 11)
    End Sub
    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Dim a As Integer
        ' Each list index becomes a 1-based Tag. Example: if index 0 holds id 8 and index 1 holds
        ' id 2, Absent1.Tag becomes 1 and Service2.Tag becomes 2. Fields that were not listed keep
        ' whatever Tag they already had.
        For a = 0 To Me.Order.Items.Count - 1 'Use the listbox order to set the previous owner set pointers and transfer them back
            ' The id stored with each row picks the owner field; an id outside 1 to 11 matches no
            ' Case and changes nothing.
            Select Case CInt(ListItemD(Me.Order, a))
                Case 1
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Service1.Tag = a + 1
                Case 2
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Service2.Tag = a + 1
                Case 3
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Service3.Tag = a + 1
                Case 4
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Service4.Tag = a + 1
                Case 5
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Service5.Tag = a + 1
                Case 6
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Service6.Tag = a + 1
                Case 7
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Service7.Tag = a + 1
                Case 8
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent1.Tag = a + 1
                Case 9
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent2.Tag = a + 1
                Case 10
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent3.Tag = a + 1
                Case 11
                    CType(Me.Owner, Roll_Weekly_Finance_Setup).Absent4.Tag = a + 1
            End Select
        Next a
        ' Hands change to the shared pass1 before closing; the FormClosing handler then disposes
        ' this form.
        pass1 = change
        Me.Close()
    End Sub
    Private Sub Roll_display_Order_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' With zero or one entry there is nothing to reorder, so both move buttons are disabled
        ' after the message, which uses Pc as its title. Clicking Close still rewrites the Tag of
        ' any single listed field to 1.
        If Me.Order.Items.Count < 2 Then
            MsgBox("For changing the display order within the Roll program you need to have a total of two or more descriptions for the Events and Absences", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Pc)
            Me.btn_up.Enabled = False
            Me.btn_down.Enabled = False
            Dont_save = True
        End If
    End Sub

    Private Sub btn_up_Click(sender As Object, e As EventArgs) Handles btn_up.Click
        ' Resets change before Move_Up shifts the selected entry within Order.
        change = -1
        If Move_Up(Me.Order) = True Then
        End If
    End Sub
    Private Sub btn_down_Click(sender As Object, e As EventArgs) Handles btn_down.Click
        ' Resets change before Move_Down shifts the selected entry within Order.
        change = -1
        If Move_Down(Me.Order) = True Then
        End If
    End Sub

End Class
