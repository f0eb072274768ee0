' Keeps a grid of numeric text boxes and the two-dimensional map_pos array in step, and flags the
' mapping as edited when the user types. Each TextChanged handler stores Val of its box's text in
' one fixed map_pos slot, in rows of eleven: box n goes to row (n-1)\11, column (n-1) Mod 11. Each
' KeyPress handler sets the shared field mapping_change to -1, then passes the key event to
' Numbers_Only with a second argument of 0. KeyPress runs before a typed character reaches the
' text, so the flag is set before the matching TextChanged writes map_pos; text assigned from code
' raises only TextChanged.
Partial Class Mapping_Table
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The first key handler in the grid: TextBox35 is also the first box here that has both a
    ''' KeyPress handler and a TextChanged handler, so a key typed in it first sets the flag, then
    ''' updates map_pos(3, 1).
    ''' </summary>
    Private Sub TextBox35_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox35.KeyPress
        ' The flag is written before Numbers_Only runs and without any test, so every key press in
        ' this box marks the mapping as changed, whatever Numbers_Only then does with e; nothing
        ' in these handlers ever sets it back.
        mapping_change = -1
        ' Numbers_Only gets the live KeyPressEventArgs, so whatever it sets on e, such as Handled
        ' or KeyChar, decides what reaches TextBox35's text; the second argument is the same 0 in
        ' every handler of this file.
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' The key press and the text change arrive as separate events: a character accepted here
    ''' reaches map_pos(3, 2) only when TextBox36_TextChanged runs afterwards.
    ''' </summary>
    Private Sub TextBox36_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox36.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox37_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox37.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' The Handles clause binds this method to the TextBox38 field declared WithEvents; if that
    ''' control is removed or renamed without updating the clause, the class no longer compiles.
    ''' </summary>
    Private Sub TextBox38_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox38.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox39_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox39.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox40_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox40.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox41_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox41.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox42_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox42.KeyPress
        ' Backspace raises KeyPress with a control character, so deleting backwards in TextBox42
        ' also sets mapping_change, while the Delete key raises no KeyPress and changes map_pos(3,
        ' 8) without setting the flag here.
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox43_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox43.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox44_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox44.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox45_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox45.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox46_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox46.KeyPress
        ' Pasting through the box's context menu changes the text without any KeyPress, so only
        ' the TextChanged handler runs and map_pos(4, 1) changes without this line running.
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox47_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox47.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox48_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox48.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox49_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox49.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox50_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox50.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox51_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox51.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox52_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox52.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox53_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox53.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox54 feeds map_pos(4, 9); its key handler runs the same two steps as all the others, so
    ''' any change to how keys are filtered belongs in Numbers_Only rather than in the copies here.
    ''' </summary>
    Private Sub TextBox54_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox54.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox55_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox55.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox56_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox56.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox57_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox57.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox58_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox58.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox59_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox59.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox60_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox60.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox61_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox61.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox62 maps to map_pos(5, 6): 61 \ 11 = 5 and 61 Mod 11 = 6.
    ''' </summary>
    Private Sub TextBox62_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox62.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox63_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox63.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox64_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox64.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox65_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox65.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox66_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox66.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox67_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox67.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox68_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox68.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox69_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox69.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox70 would map to row 69 \ 11 = 6, column 69 Mod 11 = 3, but none of the TextChanged
    ''' handlers below reads it, so typing here sets mapping_change without writing map_pos.
    ''' </summary>
    Private Sub TextBox70_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox70.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' The numbering jumps from TextBox70 to TextBox81; none of the TextChanged handlers below read
    ''' TextBox81 through TextBox99, so keys typed in these boxes set mapping_change but leave
    ''' map_pos untouched.
    ''' </summary>
    Private Sub TextBox81_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox81.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox82_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox82.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox83_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox83.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox84_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox84.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox85_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox85.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox86_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox86.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox87_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox87.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox88_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox88.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox89_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox89.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox90 follows the same order as every key handler: flag first, filter second, so moving
    ''' the assignment below the call would still set the flag on every key, since the call does not
    ''' return early from this Sub.
    ''' </summary>
    Private Sub TextBox90_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox90.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox91_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox91.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox92_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox92.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox93_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox93.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox94_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox94.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox95_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox95.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox96_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox96.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox97_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox97.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox98_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox98.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' TextBox99 is the last key-handled box; adding another grid box needs its own handler pair,
    ''' because each handler names its control in its Handles clause.
    ''' </summary>
    Private Sub TextBox99_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox99.KeyPress
        mapping_change = -1
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' Val reads only the leading number and always uses a period as the decimal separator,
    ''' whatever the culture: "12.5x" gives 12.5 and "abc" gives 0, so a cell never fails to parse.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' TextChanged also fires when code assigns Text, for example while filling the grid, so
        ' loading the boxes rewrites map_pos cell by cell as a side effect.
        map_pos(0, 0) = Val(TextBox1.Text)
    End Sub

    ''' <summary>
    ''' TextBox2 gives (2 - 1) = 1, so row 1 \ 11 = 0 and column 1 Mod 11 = 1.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged
        map_pos(0, 1) = Val(TextBox2.Text)
    End Sub

    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox3.TextChanged
        map_pos(0, 2) = Val(TextBox3.Text)
    End Sub

    Private Sub TextBox4_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox4.TextChanged
        map_pos(0, 3) = Val(TextBox4.Text)
    End Sub

    Private Sub TextBox5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox5.TextChanged
        map_pos(0, 4) = Val(TextBox5.Text)
    End Sub

    Private Sub TextBox6_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox6.TextChanged
        map_pos(0, 5) = Val(TextBox6.Text)
    End Sub

    Private Sub TextBox7_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox7.TextChanged
        map_pos(0, 6) = Val(TextBox7.Text)
    End Sub

    Private Sub TextBox8_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox8.TextChanged
        map_pos(0, 7) = Val(TextBox8.Text)
    End Sub

    Private Sub TextBox9_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox9.TextChanged
        map_pos(0, 8) = Val(TextBox9.Text)
    End Sub

    Private Sub TextBox10_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox10.TextChanged
        ' TextBox10 lands at map_pos(0, 9); TextBox11 then fills column 10, the last of the eleven
        ' columns 0 to 10 in each row.
        map_pos(0, 9) = Val(TextBox10.Text)
    End Sub

    Private Sub TextBox11_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox11.TextChanged
        map_pos(0, 10) = Val(TextBox11.Text)
    End Sub

    ''' <summary>
    ''' TextBox12 starts row 1: (12 - 1) = 11, 11 \ 11 = 1 and 11 Mod 11 = 0.
    ''' </summary>
    Private Sub TextBox12_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox12.TextChanged
        map_pos(1, 0) = Val(TextBox12.Text)
    End Sub

    Private Sub TextBox13_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox13.TextChanged
        map_pos(1, 1) = Val(TextBox13.Text)
    End Sub

    Private Sub TextBox14_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox14.TextChanged
        map_pos(1, 2) = Val(TextBox14.Text)
    End Sub

    Private Sub TextBox15_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox15.TextChanged
        map_pos(1, 3) = Val(TextBox15.Text)
    End Sub

    Private Sub TextBox16_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox16.TextChanged
        map_pos(1, 4) = Val(TextBox16.Text)
    End Sub

    Private Sub TextBox17_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox17.TextChanged
        map_pos(1, 5) = Val(TextBox17.Text)
    End Sub

    Private Sub TextBox18_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox18.TextChanged
        map_pos(1, 6) = Val(TextBox18.Text)
    End Sub

    Private Sub TextBox19_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox19.TextChanged
        map_pos(1, 7) = Val(TextBox19.Text)
    End Sub

    Private Sub TextBox20_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox20.TextChanged
        map_pos(1, 8) = Val(TextBox20.Text)
    End Sub

    Private Sub TextBox21_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox21.TextChanged
        map_pos(1, 9) = Val(TextBox21.Text)
    End Sub

    Private Sub TextBox22_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox22.TextChanged
        map_pos(1, 10) = Val(TextBox22.Text)
    End Sub

    ''' <summary>
    ''' TextBox23 starts row 2: 22 \ 11 = 2 and 22 Mod 11 = 0.
    ''' </summary>
    Private Sub TextBox23_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox23.TextChanged
        map_pos(2, 0) = Val(TextBox23.Text)
    End Sub

    Private Sub TextBox24_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox24.TextChanged
        map_pos(2, 1) = Val(TextBox24.Text)
    End Sub

    Private Sub TextBox25_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox25.TextChanged
        map_pos(2, 2) = Val(TextBox25.Text)
    End Sub

    Private Sub TextBox26_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox26.TextChanged
        map_pos(2, 3) = Val(TextBox26.Text)
    End Sub

    Private Sub TextBox27_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox27.TextChanged
        map_pos(2, 4) = Val(TextBox27.Text)
    End Sub

    Private Sub TextBox28_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox28.TextChanged
        map_pos(2, 5) = Val(TextBox28.Text)
    End Sub

    Private Sub TextBox29_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox29.TextChanged
        map_pos(2, 6) = Val(TextBox29.Text)
    End Sub

    Private Sub TextBox30_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox30.TextChanged
        map_pos(2, 7) = Val(TextBox30.Text)
    End Sub

    Private Sub TextBox31_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox31.TextChanged
        map_pos(2, 8) = Val(TextBox31.Text)
    End Sub

    Private Sub TextBox32_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox32.TextChanged
        map_pos(2, 9) = Val(TextBox32.Text)
    End Sub

    Private Sub TextBox33_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox33.TextChanged
        map_pos(2, 10) = Val(TextBox33.Text)
    End Sub

    ''' <summary>
    ''' TextBox34 starts row 3 at (3, 0); it is the last cell whose box has no KeyPress handler
    ''' above, so typing in TextBoxes 1 to 34 updates map_pos without setting mapping_change here.
    ''' </summary>
    Private Sub TextBox34_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox34.TextChanged
        map_pos(3, 0) = Val(TextBox34.Text)
    End Sub

    ''' <summary>
    ''' TextBox35 gives 34 \ 11 = 3 and 34 Mod 11 = 1; because KeyPress came first, mapping_change
    ''' is already -1 when this write happens.
    ''' </summary>
    Private Sub TextBox35_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox35.TextChanged
        map_pos(3, 1) = Val(TextBox35.Text)
    End Sub

    Private Sub TextBox36_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox36.TextChanged
        map_pos(3, 2) = Val(TextBox36.Text)
    End Sub

    Private Sub TextBox37_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox37.TextChanged
        map_pos(3, 3) = Val(TextBox37.Text)
    End Sub

    Private Sub TextBox38_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox38.TextChanged
        map_pos(3, 4) = Val(TextBox38.Text)
    End Sub

    Private Sub TextBox39_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox39.TextChanged
        map_pos(3, 5) = Val(TextBox39.Text)
    End Sub

    Private Sub TextBox40_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox40.TextChanged
        map_pos(3, 6) = Val(TextBox40.Text)
    End Sub

    Private Sub TextBox41_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox41.TextChanged
        map_pos(3, 7) = Val(TextBox41.Text)
    End Sub

    Private Sub TextBox42_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox42.TextChanged
        map_pos(3, 8) = Val(TextBox42.Text)
    End Sub

    Private Sub TextBox43_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox43.TextChanged
        map_pos(3, 9) = Val(TextBox43.Text)
    End Sub

    Private Sub TextBox44_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox44.TextChanged
        ' TextBox44 closes row 3: 43 Mod 11 = 10.
        map_pos(3, 10) = Val(TextBox44.Text)
    End Sub

    ''' <summary>
    ''' TextBox45 starts row 4: 44 \ 11 = 4, 44 Mod 11 = 0.
    ''' </summary>
    Private Sub TextBox45_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox45.TextChanged
        map_pos(4, 0) = Val(TextBox45.Text)
    End Sub

    Private Sub TextBox46_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox46.TextChanged
        map_pos(4, 1) = Val(TextBox46.Text)
    End Sub

    Private Sub TextBox47_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox47.TextChanged
        map_pos(4, 2) = Val(TextBox47.Text)
    End Sub

    Private Sub TextBox48_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox48.TextChanged
        map_pos(4, 3) = Val(TextBox48.Text)
    End Sub

    Private Sub TextBox49_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox49.TextChanged
        map_pos(4, 4) = Val(TextBox49.Text)
    End Sub

    Private Sub TextBox50_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox50.TextChanged
        map_pos(4, 5) = Val(TextBox50.Text)
    End Sub

    Private Sub TextBox51_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox51.TextChanged
        map_pos(4, 6) = Val(TextBox51.Text)
    End Sub

    Private Sub TextBox52_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox52.TextChanged
        map_pos(4, 7) = Val(TextBox52.Text)
    End Sub

    Private Sub TextBox53_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox53.TextChanged
        map_pos(4, 8) = Val(TextBox53.Text)
    End Sub

    Private Sub TextBox54_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox54.TextChanged
        map_pos(4, 9) = Val(TextBox54.Text)
    End Sub

    Private Sub TextBox55_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox55.TextChanged
        map_pos(4, 10) = Val(TextBox55.Text)
    End Sub

    ''' <summary>
    ''' TextBox56 starts row 5: 55 \ 11 = 5, 55 Mod 11 = 0.
    ''' </summary>
    Private Sub TextBox56_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox56.TextChanged
        map_pos(5, 0) = Val(TextBox56.Text)
    End Sub

    Private Sub TextBox57_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox57.TextChanged
        map_pos(5, 1) = Val(TextBox57.Text)
    End Sub

    Private Sub TextBox58_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox58.TextChanged
        map_pos(5, 2) = Val(TextBox58.Text)
    End Sub

    Private Sub TextBox59_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox59.TextChanged
        map_pos(5, 3) = Val(TextBox59.Text)
    End Sub

    Private Sub TextBox60_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox60.TextChanged
        map_pos(5, 4) = Val(TextBox60.Text)
    End Sub

    Private Sub TextBox61_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox61.TextChanged
        map_pos(5, 5) = Val(TextBox61.Text)
    End Sub

    Private Sub TextBox62_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox62.TextChanged
        map_pos(5, 6) = Val(TextBox62.Text)
    End Sub

    Private Sub TextBox63_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox63.TextChanged
        map_pos(5, 7) = Val(TextBox63.Text)
    End Sub

    Private Sub TextBox64_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox64.TextChanged
        map_pos(5, 8) = Val(TextBox64.Text)
    End Sub

    Private Sub TextBox65_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox65.TextChanged
        map_pos(5, 9) = Val(TextBox65.Text)
    End Sub

    Private Sub TextBox66_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox66.TextChanged
        ' TextBox66 closes row 5: 65 Mod 11 = 10.
        map_pos(5, 10) = Val(TextBox66.Text)
    End Sub

    ''' <summary>
    ''' TextBox67 starts row 6: 66 \ 11 = 6, 66 Mod 11 = 0; only columns 0 to 2 of this row are
    ''' written here.
    ''' </summary>
    Private Sub TextBox67_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox67.TextChanged
        map_pos(6, 0) = Val(TextBox67.Text)
    End Sub

    Private Sub TextBox68_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox68.TextChanged
        map_pos(6, 1) = Val(TextBox68.Text)
    End Sub

    ''' <summary>
    ''' TextBox69 writes the last slot: 68 \ 11 = 6 and 68 Mod 11 = 2, so map_pos needs at least 7
    ''' rows and 11 columns for all of these writes to stay in bounds.
    ''' </summary>
    Private Sub TextBox69_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox69.TextChanged
        map_pos(6, 2) = Val(TextBox69.Text)
    End Sub

End Class
