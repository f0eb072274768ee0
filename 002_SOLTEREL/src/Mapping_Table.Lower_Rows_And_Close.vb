' Keeps rows 6 to 8 of the eleven-column map_pos grid in step with thirty text boxes, and handles
' the buttons that close the form or open help. Each TextChanged handler parses its own box with
' Val and writes the number straight into one fixed cell, so each edit reaches map_pos at once
' with no separate save step. Both close buttons end in Me.Close. Button2 first sets cancel_save
' to -1, so the closing logic can tell that path from Btn_Close, which leaves the field as it was.
Partial Public Class Mapping_Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The box number fixes its cell: TextBox n feeds map_pos((n - 1) \ 11, (n - 1) Mod 11). For
    ''' example, TextBox70 gives index 69, which is row 6, column 3, and TextBox99 gives index 98,
    ''' which is row 8, column 10.
    ''' </summary>
    Friend WithEvents TextBox70 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox71 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox72 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox73 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox74 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox75 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox76 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox77 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox78 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox79 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox80 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox81 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox82 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox83 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox84 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox85 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox86 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox87 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox88 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox89 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox90 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox91 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox92 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox93 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox94 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox95 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox96 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox97 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox98 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox99 As System.Windows.Forms.TextBox

    'This is used to set the value of cancel_save to be utliized by the
    'routine fomr determining if the form closing event can be carried out.
    Dim cancel_save As Integer
    'This statement specifies the value that will be changes when textbox
    'values change
    Private Sub TextBox70_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox70.TextChanged
        ' Val reads only the leading number and skips spaces, so "12abc" stores 12, "1,5" stores
        ' 1, and an empty or non-numeric box stores 0. The handler also fires when code assigns
        ' Text, so filling the boxes from map_pos writes the same values back into it.
        map_pos(6, 3) = Val(TextBox70.Text)
    End Sub

    Private Sub TextBox71_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox71.TextChanged
        map_pos(6, 4) = Val(TextBox71.Text)
    End Sub

    Private Sub TextBox72_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox72.TextChanged
        map_pos(6, 5) = Val(TextBox72.Text)
    End Sub

    Private Sub TextBox73_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox73.TextChanged
        map_pos(6, 6) = Val(TextBox73.Text)
    End Sub

    Private Sub TextBox74_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox74.TextChanged
        map_pos(6, 7) = Val(TextBox74.Text)
    End Sub

    Private Sub TextBox75_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox75.TextChanged
        map_pos(6, 8) = Val(TextBox75.Text)
    End Sub

    Private Sub TextBox76_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox76.TextChanged
        map_pos(6, 9) = Val(TextBox76.Text)
    End Sub

    Private Sub TextBox77_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox77.TextChanged
        map_pos(6, 10) = Val(TextBox77.Text)
    End Sub

    ''' <summary>
    ''' Column 10 is the last column in a row, so this box wraps to column 0 of row 7.
    ''' </summary>
    Private Sub TextBox78_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox78.TextChanged
        map_pos(7, 0) = Val(TextBox78.Text)
    End Sub

    Private Sub TextBox79_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox79.TextChanged
        map_pos(7, 1) = Val(TextBox79.Text)
    End Sub

    Private Sub TextBox80_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox80.TextChanged
        map_pos(7, 2) = Val(TextBox80.Text)
    End Sub

    Private Sub TextBox81_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox81.TextChanged
        map_pos(7, 3) = Val(TextBox81.Text)
    End Sub

    ''' <summary>
    ''' Row 8 starts here, eleven boxes after TextBox78 began row 7, and follows the same column
    ''' order.
    ''' </summary>
    Private Sub TextBox82_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox82.TextChanged
        map_pos(7, 4) = Val(TextBox82.Text)
    End Sub

    Private Sub TextBox83_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox83.TextChanged
        map_pos(7, 5) = Val(TextBox83.Text)
    End Sub

    Private Sub TextBox84_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox84.TextChanged
        map_pos(7, 6) = Val(TextBox84.Text)
    End Sub

    Private Sub TextBox85_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox85.TextChanged
        map_pos(7, 7) = Val(TextBox85.Text)
    End Sub

    Private Sub TextBox86_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox86.TextChanged
        map_pos(7, 8) = Val(TextBox86.Text)
    End Sub

    Private Sub TextBox87_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox87.TextChanged
        map_pos(7, 9) = Val(TextBox87.Text)
    End Sub

    Private Sub TextBox88_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox88.TextChanged
        map_pos(7, 10) = Val(TextBox88.Text)
    End Sub

    Private Sub TextBox89_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox89.TextChanged
        map_pos(8, 0) = Val(TextBox89.Text)
    End Sub

    Private Sub TextBox90_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox90.TextChanged
        map_pos(8, 1) = Val(TextBox90.Text)
    End Sub

    Private Sub TextBox91_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox91.TextChanged
        map_pos(8, 2) = Val(TextBox91.Text)
    End Sub

    Private Sub TextBox92_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox92.TextChanged
        map_pos(8, 3) = Val(TextBox92.Text)
    End Sub

    Private Sub TextBox93_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox93.TextChanged
        map_pos(8, 4) = Val(TextBox93.Text)
    End Sub

    Private Sub TextBox94_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox94.TextChanged
        map_pos(8, 5) = Val(TextBox94.Text)
    End Sub

    Private Sub TextBox95_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox95.TextChanged
        map_pos(8, 6) = Val(TextBox95.Text)
    End Sub

    Private Sub TextBox96_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox96.TextChanged
        map_pos(8, 7) = Val(TextBox96.Text)
    End Sub

    Private Sub TextBox97_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox97.TextChanged
        map_pos(8, 8) = Val(TextBox97.Text)
    End Sub

    Private Sub TextBox98_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox98.TextChanged
        map_pos(8, 9) = Val(TextBox98.Text)
    End Sub

    Private Sub TextBox99_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox99.TextChanged
        ' This is the final cell written in this file, row 8 column 10, where the index arithmetic
        ' of the textbox numbering ends.
        map_pos(8, 10) = Val(TextBox99.Text)
    End Sub
    'This section closes the form
    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        ' Btn_Close does not touch cancel_save, so the closing logic sees whatever value the field
        ' already holds. On a new form instance that value is 0, because Integer fields start at
        ' 0.
        Me.Close()

    End Sub
    'This is used to activate the help button link
    Private Sub Btn_help_Click(sender As System.Object, e As System.EventArgs) Handles Btn_help.Click
        ' The form's Tag is passed as is, so whatever was stored in Tag decides which help is
        ' loaded. An unset Tag passes Nothing.
        Call LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        'Call the Form closing event and set the value fo cancel_save 
        'so that the routine will not preform the automatic mapping of second
        'part tool numbers to the table and the data will be retained.
        cancel_save = -1
        ' cancel_save must be set before Close, because Close raises the form's closing events
        ' during this call and they read the field then. Reversing the two lines would let the
        ' closing logic see the old value.
        Me.Close()
    End Sub
End Class
