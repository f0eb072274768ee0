''' <summary>
''' Dialog for choosing a page size and four margins, exchanging its values with the rest of the
''' program through the shared variables pass1 to pass9. On load it reads width, height and the top,
''' bottom, right and left margins from pass1 to pass6, divides each by ten for display, and
''' preselects the matching preset size or Custom. Close checks that every box is filled, writes the
''' boxes back multiplied by ten and stores the chosen size's item value in pass7. Cancel sets pass9
''' to -1 and leaves pass1 to pass7 unchanged, while Close leaves pass9 as the Nothing set at load.
''' </summary>
Public Class Custom_letter_page_Setup
    Private Sub custom_width_KeyPress(sender As Object, e As KeyPressEventArgs) Handles custom_width.KeyPress
        Numbers_Only(e, -1)
    End Sub
    Private Sub custom_width_TextChanged(sender As Object, e As EventArgs) Handles custom_width.TextChanged

    End Sub

    Private Sub Custom_letter_page_Setup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form is disposed whenever it closes, so each showing needs a new instance.
        Me.Dispose()
    End Sub

    Public Sub New()
        ' Scale_Mode_Auto_Set runs before the designer controls are created and
        ' Scale_Mode_Rescale_Set runs after, so this order around InitializeComponent has to be
        ' kept.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Custom_letter_page_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass9 = Nothing
        ' Combo positions 0 to 6 follow this insertion order, which the SelectedIndex values below
        ' rely on; the item values 10 to 16 are what reach pass7, and 16 marks Custom.
        ComboBuild(Page_size, "A3", 10)
        ComboBuild(Page_size, "A4", 11)
        ComboBuild(Page_size, "A5", 12)
        ComboBuild(Page_size, "Letter", 13)
        ComboBuild(Page_size, "Legal", 14)
        ComboBuild(Page_size, "DL Envelope", 15)
        ComboBuild(Page_size, "Custom", 16)

        Dim custom_size_width = pass1
        Dim custom_size_height = pass2
        Dim custom_size_top = pass3
        Dim custom_size_bottom = pass4
        Dim custom_size_right = pass5
        Dim custom_size_left = pass6

        ' The boxes are filled even for a preset, so Close never finds them empty. For example, A4
        ' stored as 210 by 297 shows as 21 and 29.7.
        custom_width.Text = CDbl(pass1 / 10)
        custom_height.Text = CDbl(pass2 / 10)
        ' found starts at 0, and any preset match sets it to -1.
        Dim found As Integer
        If custom_size_width = 420 And custom_size_height = 297 Then
            Page_size.SelectedIndex = 0
            found = -1
        End If
        If custom_size_width = 210 And custom_size_height = 297 Then 'Misleading. This is size, portrait 21 x 29.7cm
            Page_size.SelectedIndex = 1
            found = -1
        End If
        If custom_size_width = 148 And custom_size_height = 210 Then
            Page_size.SelectedIndex = 2
            found = -1
        End If
        If custom_size_width = 216 And custom_size_height = 280 Then
            Page_size.SelectedIndex = 3
            found = -1
        End If
        If custom_size_width = 216 And custom_size_height = 356 Then
            Page_size.SelectedIndex = 4
            found = -1
        End If
        If custom_size_width = 220 And custom_size_height = 110 Then
            Page_size.SelectedIndex = 5
            found = -1
        End If
        ' If no preset matches, such as 200 by 300, Custom at position 6 is chosen.
        If found = 0 Then
            Page_size.SelectedIndex = 6
            custom_width.Text = custom_size_width / 10
            custom_height.Text = custom_size_height / 10
        End If
        ' Margins are shown on the same divide-by-ten scale for every size.
        m_top.Text = custom_size_top / 10
        m_bottom.Text = custom_size_bottom / 10
        m_right.Text = custom_size_right / 10
        m_left.Text = custom_size_left / 10
    End Sub

    Private Sub custom_height_KeyPress(sender As Object, e As KeyPressEventArgs) Handles custom_height.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub custom_height_TextChanged(sender As Object, e As EventArgs) Handles custom_height.TextChanged

    End Sub

    Private Sub m_left_KeyPress(sender As Object, e As KeyPressEventArgs) Handles m_left.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub m_left_TextChanged(sender As Object, e As EventArgs) Handles m_left.TextChanged

    End Sub

    Private Sub m_right_KeyPress(sender As Object, e As KeyPressEventArgs) Handles m_right.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub m_right_TextChanged(sender As Object, e As EventArgs) Handles m_right.TextChanged

    End Sub

    Private Sub m_top_KeyPress(sender As Object, e As KeyPressEventArgs) Handles m_top.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub m_top_TextChanged(sender As Object, e As EventArgs) Handles m_top.TextChanged

    End Sub

    Private Sub m_bottom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles m_bottom.KeyPress
        Numbers_Only(e, -1)
    End Sub

    Private Sub m_bottom_TextChanged(sender As Object, e As EventArgs) Handles m_bottom.TextChanged

    End Sub

    Private Sub Page_size_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Page_size.SelectedIndexChanged
        ' Only Custom (item value 16) unlocks the size boxes. A preset locks them but keeps their
        ' last values, and these are still saved on Close. Setting SelectedIndex during load also
        ' raises this event, so the panel starts in the matching state.
        If ComboItemD(Page_size, Page_size.SelectedIndex) = 16 Then
            custom_panel.Enabled = True
        Else
            custom_panel.Enabled = False
        End If
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        If String.IsNullOrWhiteSpace(custom_width.Text) Or String.IsNullOrWhiteSpace(custom_height.Text) Or
            String.IsNullOrWhiteSpace(m_top.Text) Or String.IsNullOrWhiteSpace(m_bottom.Text) Or
            String.IsNullOrWhiteSpace(m_right.Text) Or String.IsNullOrWhiteSpace(m_left.Text) Then
            MsgBox("Please enter a number in every box.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' Each value goes back on the stored scale, so 29.7 becomes 297.
        pass1 = CDbl(custom_width.Text) * 10
        pass2 = CDbl(custom_height.Text) * 10
        pass3 = CDbl(m_top.Text) * 10
        pass4 = CDbl(m_bottom.Text) * 10
        pass5 = CDbl(m_right.Text) * 10
        pass6 = CDbl(m_left.Text) * 10
        ' pass7 receives the item value from 10 to 16, not the combo position.
        pass7 = ComboItemD(Page_size, Page_size.SelectedIndex)
        Me.Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' pass9 = -1 marks a cancel.
        pass9 = -1
        Me.Close()
    End Sub
End Class
