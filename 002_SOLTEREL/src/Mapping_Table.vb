' Shows a 9-by-11 grid of map_pos values as 99 text boxes, and flags the mapping settings as
' changed once the user types into a box. On Load, each positive map_pos(row, col) is written into
' the box numbered row*11 + col + 1, so the boxes run row by row and zero or negative cells leave
' their box as designed. Every keystroke handler here sets the shared change flag to -1 through
' mapping_change, then hands the key event to Numbers_Only with 0. The flag itself lives on
' Global_setup, so this form and the Mapping page read and write the same value.
Partial Public Class Mapping_Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The change flag is Global_setup's, which saves map_pos with the other mapping settings on closing when it is -1.
    ''' The legend only sets it: its opening (0) leaves a change already made on the Mapping page to be saved.
    ''' </summary>
    Private Property mapping_change As Integer
        Get
            ' Reads straight through to Global_setup, so the value seen here is whatever the
            ' Mapping page or an earlier keystroke left there.
            Return Global_setup.mapping_change
        End Get
        Set(value As Integer)
            ' Worked cases: if the flag is already -1 and Load assigns 0, the guard skips the
            ' write and it stays -1. If the flag is 0 and a key assigns -1, it becomes -1.
            If value <> 0 Then Global_setup.mapping_change = value
        End Set
    End Property

    ''' <summary>
    ''' Fills the grid from map_pos before the form is shown. Setting Text from code does not raise
    ''' KeyPress, so filling the boxes here does not mark the mapping as changed.
    ''' </summary>
    Private Sub Mapping_Table_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LoadHelp(Me)

        ' Row 0 fills TextBox1 to TextBox11. Only positive cells are written, so a cell holding 0
        ' shows the box's existing text rather than the digit 0.
        If map_pos(0, 0) > 0 Then TextBox1.Text = map_pos(0, 0)
        If map_pos(0, 1) > 0 Then TextBox2.Text = map_pos(0, 1)
        If map_pos(0, 2) > 0 Then TextBox3.Text = map_pos(0, 2)
        If map_pos(0, 3) > 0 Then TextBox4.Text = map_pos(0, 3)
        If map_pos(0, 4) > 0 Then TextBox5.Text = map_pos(0, 4)
        If map_pos(0, 5) > 0 Then TextBox6.Text = map_pos(0, 5)
        If map_pos(0, 6) > 0 Then TextBox7.Text = map_pos(0, 6)
        If map_pos(0, 7) > 0 Then TextBox8.Text = map_pos(0, 7)
        If map_pos(0, 8) > 0 Then TextBox9.Text = map_pos(0, 8)
        If map_pos(0, 9) > 0 Then TextBox10.Text = map_pos(0, 9)
        If map_pos(0, 10) > 0 Then TextBox11.Text = map_pos(0, 10)
        ' Row 1 starts at TextBox12: the box number is row*11 + col + 1, so map_pos(1, 0) gives
        ' 1*11 + 0 + 1 = 12.
        If map_pos(1, 0) > 0 Then TextBox12.Text = map_pos(1, 0)
        If map_pos(1, 1) > 0 Then TextBox13.Text = map_pos(1, 1)
        If map_pos(1, 2) > 0 Then TextBox14.Text = map_pos(1, 2)
        If map_pos(1, 3) > 0 Then TextBox15.Text = map_pos(1, 3)
        If map_pos(1, 4) > 0 Then TextBox16.Text = map_pos(1, 4)
        If map_pos(1, 5) > 0 Then TextBox17.Text = map_pos(1, 5)
        If map_pos(1, 6) > 0 Then TextBox18.Text = map_pos(1, 6)
        If map_pos(1, 7) > 0 Then TextBox19.Text = map_pos(1, 7)
        If map_pos(1, 8) > 0 Then TextBox20.Text = map_pos(1, 8)
        If map_pos(1, 9) > 0 Then TextBox21.Text = map_pos(1, 9)
        If map_pos(1, 10) > 0 Then TextBox22.Text = map_pos(1, 10)
        ' Row 2 covers TextBox23 to TextBox33; for example map_pos(2, 5) maps to 2*11 + 5 + 1 =
        ' 28.
        If map_pos(2, 0) > 0 Then TextBox23.Text = map_pos(2, 0)
        If map_pos(2, 1) > 0 Then TextBox24.Text = map_pos(2, 1)
        If map_pos(2, 2) > 0 Then TextBox25.Text = map_pos(2, 2)
        If map_pos(2, 3) > 0 Then TextBox26.Text = map_pos(2, 3)
        If map_pos(2, 4) > 0 Then TextBox27.Text = map_pos(2, 4)
        If map_pos(2, 5) > 0 Then TextBox28.Text = map_pos(2, 5)
        If map_pos(2, 6) > 0 Then TextBox29.Text = map_pos(2, 6)
        If map_pos(2, 7) > 0 Then TextBox30.Text = map_pos(2, 7)
        If map_pos(2, 8) > 0 Then TextBox31.Text = map_pos(2, 8)
        If map_pos(2, 9) > 0 Then TextBox32.Text = map_pos(2, 9)
        If map_pos(2, 10) > 0 Then TextBox33.Text = map_pos(2, 10)
        ' Row 3 covers TextBox34 to TextBox44.
        If map_pos(3, 0) > 0 Then TextBox34.Text = map_pos(3, 0)
        If map_pos(3, 1) > 0 Then TextBox35.Text = map_pos(3, 1)
        If map_pos(3, 2) > 0 Then TextBox36.Text = map_pos(3, 2)
        If map_pos(3, 3) > 0 Then TextBox37.Text = map_pos(3, 3)
        If map_pos(3, 4) > 0 Then TextBox38.Text = map_pos(3, 4)
        If map_pos(3, 5) > 0 Then TextBox39.Text = map_pos(3, 5)
        If map_pos(3, 6) > 0 Then TextBox40.Text = map_pos(3, 6)
        If map_pos(3, 7) > 0 Then TextBox41.Text = map_pos(3, 7)
        If map_pos(3, 8) > 0 Then TextBox42.Text = map_pos(3, 8)
        If map_pos(3, 9) > 0 Then TextBox43.Text = map_pos(3, 9)
        If map_pos(3, 10) > 0 Then TextBox44.Text = map_pos(3, 10)
        If map_pos(4, 0) > 0 Then TextBox45.Text = map_pos(4, 0)
        If map_pos(4, 1) > 0 Then TextBox46.Text = map_pos(4, 1)
        If map_pos(4, 2) > 0 Then TextBox47.Text = map_pos(4, 2)
        If map_pos(4, 3) > 0 Then TextBox48.Text = map_pos(4, 3)
        If map_pos(4, 4) > 0 Then TextBox49.Text = map_pos(4, 4)
        If map_pos(4, 5) > 0 Then TextBox50.Text = map_pos(4, 5)
        If map_pos(4, 6) > 0 Then TextBox51.Text = map_pos(4, 6)
        If map_pos(4, 7) > 0 Then TextBox52.Text = map_pos(4, 7)
        If map_pos(4, 8) > 0 Then TextBox53.Text = map_pos(4, 8)
        If map_pos(4, 9) > 0 Then TextBox54.Text = map_pos(4, 9)
        If map_pos(4, 10) > 0 Then TextBox55.Text = map_pos(4, 10)
        If map_pos(5, 0) > 0 Then TextBox56.Text = map_pos(5, 0)
        If map_pos(5, 1) > 0 Then TextBox57.Text = map_pos(5, 1)
        If map_pos(5, 2) > 0 Then TextBox58.Text = map_pos(5, 2)
        If map_pos(5, 3) > 0 Then TextBox59.Text = map_pos(5, 3)
        If map_pos(5, 4) > 0 Then TextBox60.Text = map_pos(5, 4)
        If map_pos(5, 5) > 0 Then TextBox61.Text = map_pos(5, 5)
        If map_pos(5, 6) > 0 Then TextBox62.Text = map_pos(5, 6)
        If map_pos(5, 7) > 0 Then TextBox63.Text = map_pos(5, 7)
        If map_pos(5, 8) > 0 Then TextBox64.Text = map_pos(5, 8)
        If map_pos(5, 9) > 0 Then TextBox65.Text = map_pos(5, 9)
        If map_pos(5, 10) > 0 Then TextBox66.Text = map_pos(5, 10)
        If map_pos(6, 0) > 0 Then TextBox67.Text = map_pos(6, 0)
        If map_pos(6, 1) > 0 Then TextBox68.Text = map_pos(6, 1)
        If map_pos(6, 2) > 0 Then TextBox69.Text = map_pos(6, 2)
        If map_pos(6, 3) > 0 Then TextBox70.Text = map_pos(6, 3)
        If map_pos(6, 4) > 0 Then TextBox71.Text = map_pos(6, 4)
        If map_pos(6, 5) > 0 Then TextBox72.Text = map_pos(6, 5)
        If map_pos(6, 6) > 0 Then TextBox73.Text = map_pos(6, 6)
        If map_pos(6, 7) > 0 Then TextBox74.Text = map_pos(6, 7)
        If map_pos(6, 8) > 0 Then TextBox75.Text = map_pos(6, 8)
        If map_pos(6, 9) > 0 Then TextBox76.Text = map_pos(6, 9)
        If map_pos(6, 10) > 0 Then TextBox77.Text = map_pos(6, 10)
        If map_pos(7, 0) > 0 Then TextBox78.Text = map_pos(7, 0)
        If map_pos(7, 1) > 0 Then TextBox79.Text = map_pos(7, 1)
        If map_pos(7, 2) > 0 Then TextBox80.Text = map_pos(7, 2)
        If map_pos(7, 3) > 0 Then TextBox81.Text = map_pos(7, 3)
        If map_pos(7, 4) > 0 Then TextBox82.Text = map_pos(7, 4)
        If map_pos(7, 5) > 0 Then TextBox83.Text = map_pos(7, 5)
        If map_pos(7, 6) > 0 Then TextBox84.Text = map_pos(7, 6)
        If map_pos(7, 7) > 0 Then TextBox85.Text = map_pos(7, 7)
        If map_pos(7, 8) > 0 Then TextBox86.Text = map_pos(7, 8)
        If map_pos(7, 9) > 0 Then TextBox87.Text = map_pos(7, 9)
        If map_pos(7, 10) > 0 Then TextBox88.Text = map_pos(7, 10)
        ' Row 8 is the last row read, ending at map_pos(8, 10) and TextBox99 (8*11 + 10 + 1 = 99).
        ' The array must therefore span at least rows 0 to 8 and columns 0 to 10, or indexing
        ' raises an out-of-range error during Load.
        If map_pos(8, 0) > 0 Then TextBox89.Text = map_pos(8, 0)
        If map_pos(8, 1) > 0 Then TextBox90.Text = map_pos(8, 1)
        If map_pos(8, 2) > 0 Then TextBox91.Text = map_pos(8, 2)
        If map_pos(8, 3) > 0 Then TextBox92.Text = map_pos(8, 3)
        If map_pos(8, 4) > 0 Then TextBox93.Text = map_pos(8, 4)
        If map_pos(8, 5) > 0 Then TextBox94.Text = map_pos(8, 5)
        If map_pos(8, 6) > 0 Then TextBox95.Text = map_pos(8, 6)
        If map_pos(8, 7) > 0 Then TextBox96.Text = map_pos(8, 7)
        If map_pos(8, 8) > 0 Then TextBox97.Text = map_pos(8, 8)
        If map_pos(8, 9) > 0 Then TextBox98.Text = map_pos(8, 9)
        If map_pos(8, 10) > 0 Then TextBox99.Text = map_pos(8, 10)

        mapping_change = 0
    End Sub

    ''' <summary>
    ''' Each handler marks the mapping as changed before the key is filtered. The flag is set
    ''' whatever Numbers_Only then does with e, so any key that raises KeyPress in the box,
    ''' Backspace included, sets it to -1. Text changed without a key press, such as a paste from
    ''' the context menu, raises no KeyPress and so does not set the flag here.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Assigned through the property, so -1 passes the nonzero guard and reaches
        ' Global_setup.mapping_change at once, not when the form closes.
        mapping_change = -1
        ' The 0 argument is the same for every box in the grid. The handler does not inspect e
        ' itself, so any acceptance or rejection of the key is left to Numbers_Only.
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox2 shows map_pos(0, 1): its row is (2 - 1) \ 11 = 0 and its column (2 - 1) Mod 11 = 1,
    ''' the inverse of the box number used in Load.
    ''' </summary>
    Private Sub TextBox2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox5_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox6_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox7_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox9_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox10_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox11 is the last box of row 0, map_pos(0, 10), so it and TextBox12 sit in different
    ''' rows of the array.
    ''' </summary>
    Private Sub TextBox11_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox12 begins row 1 of the grid, map_pos(1, 0), since (12 - 1) \ 11 = 1 and (12 - 1) Mod
    ''' 11 = 0.
    ''' </summary>
    Private Sub TextBox12_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox13_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox13.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox14_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox14.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox15_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox16_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox17 maps to map_pos(1, 5): (17 - 1) \ 11 = 1 and (17 - 1) Mod 11 = 5.
    ''' </summary>
    Private Sub TextBox17_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox17.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox18_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox18.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox19_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox19.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox20_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox20.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox21_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox21.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox22 closes row 1 at map_pos(1, 10).
    ''' </summary>
    Private Sub TextBox22_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox22.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox23 opens row 2 at map_pos(2, 0).
    ''' </summary>
    Private Sub TextBox23_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox23.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox24_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox24.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox25_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox25.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox26_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox26.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox27_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox27.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox28 is map_pos(2, 5), matching the Load case 2*11 + 5 + 1 = 28.
    ''' </summary>
    Private Sub TextBox28_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox28.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox29_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox29.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox30_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox30.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox31_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox31.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox32_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox32.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox33 closes row 2 at map_pos(2, 10).
    ''' </summary>
    Private Sub TextBox33_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox33.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox34 opens row 3 at map_pos(3, 0), since (34 - 1) \ 11 = 3 and (34 - 1) Mod 11 = 0.
    ''' Like the handlers above, it sets the flag to -1 on every key press, however many keys are
    ''' typed.
    ''' </summary>
    Private Sub TextBox34_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox34.KeyPress
        mapping_change = -1
        Numbers_Only(e, 0)
    End Sub
End Class
