' Edits four shared values, shown as left, top, width and height. Load copies pass_1 to pass_4
' into text boxes and uses pass1 to disable width (1) or height (2). Any edit sets change. On
' closing, by either button or otherwise, the boxes are parsed back with Val, width and height are
' raised to at least 0.4, and Custom_Change is set if anything was edited.
Public Partial Class Custom_Location
    Dim change As Integer
    Private Sub Directory_Location_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' change is set only by the TextChanged handlers after Load resets it, so this flags typed
        ' edits only.
        If change = True Then
            Custom_Change = True
        End If
        pass_1 = Val(p_left.Text)
        pass_2 = Val(P_top.Text)
        pass_3 = Val(p_width.Text)
        pass_4 = Val(p_height.Text)
        ' Val gives 0 for blank text, so an empty or disabled box comes back as 0.4, and "0.25"
        ' likewise becomes 0.4.
        If pass_3 < 0.4 Then
            pass_3 = 0.4
        End If
        If pass_4 < 0.4 Then
            pass_4 = 0.4
        End If
        MyBase.Dispose()
    End Sub
    Sub New()
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Directory_Location_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        p_left.Text = pass_1
        P_top.Text = pass_2
        p_width.Text = pass_3
        p_height.Text = pass_4

        If pass1 = 2 Then
            Label6.Enabled = False
            p_height.Enabled = False
            p_height.Text = 0
            Label8.Enabled = False
        End If

        If pass1 = 1 Then
            Label5.Enabled = False
            p_width.Enabled = False
            p_width.Text = 0
            Label7.Enabled = False
        End If
        ' Clearing pass1 here means the next opening enables all four boxes unless pass1 is set
        ' again.
        pass1 = False

        ' Filling the boxes above fired every TextChanged handler, so change is reset last.
        change = False

    End Sub

    Private Sub p_left_KeyPress(sender As Object, e As KeyPressEventArgs) Handles p_left.KeyPress
        Call Numbers_Only(e, True)
    End Sub

    Private Sub p_left_TextChanged(sender As Object, e As EventArgs) Handles p_left.TextChanged
        change = True
    End Sub

    Private Sub p_width_KeyPress(sender As Object, e As KeyPressEventArgs) Handles p_width.KeyPress
        Call Numbers_Only(e, True)
    End Sub

    Private Sub p_width_TextChanged(sender As Object, e As EventArgs) Handles p_width.TextChanged
        change = True
    End Sub

    Private Sub P_top_KeyPress(sender As Object, e As KeyPressEventArgs) Handles P_top.KeyPress
        Call Numbers_Only(e, True)
    End Sub

    Private Sub P_top_TextChanged(sender As Object, e As EventArgs) Handles P_top.TextChanged
        change = True
    End Sub

    Private Sub p_height_KeyPress(sender As Object, e As KeyPressEventArgs) Handles p_height.KeyPress
        Call Numbers_Only(e, True)
    End Sub

    Private Sub p_height_TextChanged(sender As Object, e As EventArgs) Handles p_height.TextChanged
        change = True
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Close still runs FormClosing, so the values are written back as well.
        pass1 = True
        Me.Close()
    End Sub
End Class
