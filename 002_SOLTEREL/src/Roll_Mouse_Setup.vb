''' <summary>
''' A dialog for editing the attendance list of its owner Roll form. On load it rebuilds the owner's
''' list into a checked list and pre-checks each item whose button_attendance entry is -1. It also
''' selects a radio button from pass1. Close writes every check state back to the owner and sets
''' pass1, while Cancel discards the edits.
''' </summary>
Public Class Roll_Mouse_Setup

    Private Sub Roll_Mouse_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        MyBase.Dispose()
    End Sub

    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Roll_Mouse_Setup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load


        Change_To_Arial_10_Font(attendance)

        ' Owner must be a Roll form, or the cast throws. Items are rebuilt in the owner's order,
        ' so index i refers to the same entry in both lists.
        For i = 0 To CType(Owner, Roll).attendance.Items.Count - 1

            ListBuild(attendance, CType(Owner, Roll).attendance.Items.Item(i).ToString, ListItemD(CType(Owner, Roll).attendance, i))
            ' ListItemD values are used as 1-based, so a value of 1 reads button_attendance(0).
            If CType(Owner, Roll).button_attendance(ListItemD(attendance, i) - 1) = -1 Then
                attendance.SetItemChecked(i, True)
            End If
        Next

        If pass1 = 0 Then
            added1.Checked = True
        Else
            added2.Checked = True
        End If


    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        For i = 0 To attendance.Items.Count - 1
            If attendance.GetItemChecked(i) Then
                ' Checked items store -1 and unchecked items store 0, so unchecking clears the
                ' owner's entry.
                CType(Owner, Roll).button_attendance(ListItemD(attendance, i) - 1) = -1
            Else
                CType(Owner, Roll).button_attendance(ListItemD(attendance, i) - 1) = 0
            End If
        Next

        If added1.Checked Then
            ' Any pass1 other than 0 loaded as added2, and saving turns it into -1.
            pass1 = 0
        Else
            pass1 = -1
        End If

        Me.Close()

    End Sub

    Private Sub attendance_ItemCheck(sender As Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles attendance.ItemCheck

        Dim index As Integer
        index = e.Index

        ' Values above 7 are exclusive. Example: checking value 9 unchecks both 3 and 10, while
        ' checking 3 unchecks only 9 and 10.
        If ListItemD(attendance, index) > 7 Then
            For i = 0 To attendance.Items.Count - 1
                If ListItemD(attendance, i) < 8 Then
                    attendance.SetItemChecked(i, False)
                End If
                If ListItemD(attendance, i) > 7 AndAlso i <> index Then
                    attendance.SetItemChecked(i, False)
                End If
            Next
        Else
            For i = 0 To attendance.Items.Count - 1
                If ListItemD(attendance, i) > 7 Then
                    attendance.SetItemChecked(i, False)
                End If
            Next

        End If

    End Sub

    Private Sub attendance_SelectedIndexChanged(sender As Object, e As EventArgs) Handles attendance.SelectedIndexChanged

    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' Nothing is written back to the owner or to pass1.
        Me.Close()
    End Sub
End Class
