''' <summary>
''' Edits one student's in time, out time, drop-off text and pick-up text, trading them with the
''' caller through the shared PassA to PassD values and the pass1 flag. Load fills the controls from
''' PassA to PassD, and an empty time becomes 9:00 or 10:30 with its fixed box checked. Shown then
''' disables Accept, so only a later edit enables it. Accept writes the values back and sets pass1
''' to -1, while Cancel sets it to 0. The default-period buttons open Sign_Options_Time and, when
''' pass1 comes back as -1, load PassA into a picker.
''' </summary>
Public Class Student_Records_Edit_Time
    Private loaded As Integer
    Private Sub Set_Fixed_Time_In_CheckedChanged(sender As Object, e As EventArgs) Handles Set_Fixed_Time_In.CheckedChanged
        btn_Accept.Enabled = True
        ' A checked fixed box locks the picker and its default button, so Accept will save an
        ' empty string for that time.
        If Set_Fixed_Time_In.Checked = True Then
            Time_In.Enabled = False
            btn_Default_Period_In.Enabled = False
        Else
            Time_In.Enabled = True
            btn_Default_Period_In.Enabled = True
        End If
    End Sub
    Private Sub Set_Fixed_Time_Out_CheckedChanged(sender As Object, e As EventArgs) Handles Set_Fixed_Time_Out.CheckedChanged
        btn_Accept.Enabled = True
        If Set_Fixed_Time_Out.Checked = True Then
            Time_Out.Enabled = False
            Btn_Default_Period_Out.Enabled = False
        Else
            Time_Out.Enabled = True
            Btn_Default_Period_Out.Enabled = True
        End If
    End Sub
    'Fast set of a default time
    Private Sub btn_Default_Period_In_Click(sender As Object, e As EventArgs) Handles btn_Default_Period_In.Click
        Sign_Options_Time.ShowDialog()
        If pass1 = -1 Then
            btn_Accept.Enabled = True
            Setup_Time(Time_In, PassA)
            ' Setting pass1 back to 0 means closing with the X button afterward still leaves it 0,
            ' since only Accept sets -1.
            pass1 = 0
        End If
    End Sub
    'Fast set of a default time
    Private Sub Btn_Default_Period_Out_Click(sender As Object, e As EventArgs) Handles Btn_Default_Period_Out.Click
        Sign_Options_Time.ShowDialog()
        If pass1 = -1 Then
            btn_Accept.Enabled = True
            Setup_Time(Time_Out, PassA)
            pass1 = 0
        End If
    End Sub
    'This is for situations where user presses the x button
    Private Sub Student_Records_Edit_Time_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed on every close, whether by the X button, Cancel or Accept.
        Me.Dispose()
    End Sub
    Public Sub New()
        ' Auto scaling is set before the designer controls exist, and rescaling is applied after
        ' they are created.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Student_Record_Edit_Time_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass1 = 0
        ' Len gives 0 for both an empty string and Nothing, so either one takes the default time.
        If Len(PassA) > 0 Then
            Setup_Time(Time_In, PassA)
        Else
            Dim default_time As String
            default_time = "9:00"
            Setup_Time(Time_In, default_time)
            ' Checking the box here raises CheckedChanged, which enables Accept, so Shown must
            ' disable it again afterward.
            Set_Fixed_Time_In.Checked = True
        End If
        If Len(PassB) > 0 Then
            Setup_Time(Time_Out, PassB)
        Else
            Dim default_time As String
            default_time = "10:30"
            Setup_Time(Time_Out, default_time)
            Set_Fixed_Time_Out.Checked = True
        End If
        Drop_Off.Text = PassC
        Picku_Up.Text = PassD

    End Sub
    Private Sub Student_Records_Edit_Time_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Because loaded is set to -1 here, Accept is disabled only on the first Shown event.
        If loaded <> -1 Then
            loaded = -1
            btn_Accept.Enabled = False
        End If
    End Sub
    Private Sub btn_Accept_Click(sender As Object, e As EventArgs) Handles btn_Accept.Click

        pass1 = -1
        If Not Set_Fixed_Time_In.Checked Then
            ' The time is written with the "h:mm tt" format, so a picker set to 14:05 gives "2:05
            ' PM".
            PassA = Time_In.Value.ToString("h:mm tt")

        Else
            PassA = ""
        End If

        If Not Set_Fixed_Time_Out.Checked Then
            PassB = Time_Out.Value.ToString("h:mm tt")
        Else
            PassB = ""
        End If
        PassC = Trim(Drop_Off.Text)
        PassD = Trim(Picku_Up.Text)

        Me.Close()
    End Sub

    Private Sub Time_In_ValueChanged(sender As Object, e As EventArgs) Handles Time_In.ValueChanged
        btn_Accept.Enabled = True
    End Sub

    Private Sub Time_Out_ValueChanged(sender As Object, e As EventArgs) Handles Time_Out.ValueChanged
        btn_Accept.Enabled = True
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = 0
        Me.Close()
    End Sub

    Private Sub Drop_Off_TextChanged(sender As Object, e As EventArgs) Handles Drop_Off.TextChanged
        btn_Accept.Enabled = True
    End Sub

    Private Sub Picku_Up_TextChanged(sender As Object, e As EventArgs) Handles Picku_Up.TextChanged
        btn_Accept.Enabled = True
    End Sub
End Class
