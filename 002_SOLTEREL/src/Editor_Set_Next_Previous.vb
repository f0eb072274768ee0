''' <summary>
''' Lets the user pick one of six navigation modes with the options P1 to P6, which are checked from
''' Startup_Shutdown.Editor_Navigate_Mode when the form is shown. Whether it is closed by Button2 or
''' by the window itself, the chosen index is written to a settings file and copied back into that
''' shared value.
''' </summary>
Public Class Editor_Set_Next_Previous

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Editor_Set_Next_Previous_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Stays 0 when no option is checked, so mode 0 is then saved; if several were checked, the
        ' last one tested wins.
        Dim temp As Integer

        If P1.Checked = True Then temp = 0
        If P2.Checked = True Then temp = 1
        If P3.Checked = True Then temp = 2
        If P4.Checked = True Then temp = 3
        If P5.Checked = True Then temp = 4
        If P6.Checked = True Then temp = 5

        If System.IO.File.Exists(local_setting_path + "Editor_Navigate_Mode.dat") = True Then
            System.IO.File.Delete(local_setting_path + "Editor_Navigate_Mode.dat")
        End If
        ' The rewritten file holds a single line with the index, for example "3" when P4 is
        ' checked.
        Dim sr As New System.IO.StreamWriter(local_setting_path + "Editor_Navigate_Mode.dat")

        sr.WriteLine(temp)

        sr.Close()
        sr.Dispose()

        Startup_Shutdown.Editor_Navigate_Mode = temp

        Me.Dispose()

    End Sub

    Private Sub Editor_Set_Next_Previous_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        LoadHelpKey(e, Tag)

    End Sub

    Private Sub Editor_Set_Next_Previous_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Editor_Set_Next_Previous_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' A stored value outside 0 to 5 matches no case and leaves the options as the designer set
        ' them.
        Select Case Startup_Shutdown.Editor_Navigate_Mode
            Case 0 : Me.P1.Checked = True
            Case 1 : Me.P2.Checked = True
            Case 2 : Me.P3.Checked = True
            Case 3 : Me.P4.Checked = True
            Case 4 : Me.P5.Checked = True
            Case 5 : Me.P6.Checked = True
        End Select

    End Sub
End Class
