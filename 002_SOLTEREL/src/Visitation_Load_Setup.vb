' Collects a year and load options from the user, writes them into shared fields on
' Startup_Shutdown for the caller to read, then closes. Cancel instead sets pass14 to -1. The year
' box defaults to the current year when the form loads.
Imports System.ComponentModel

Public Class Visitation_Load_Setup
    Dim loaded As Integer
    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        Startup_Shutdown.pass14 = -1
        Me.Close()
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click

        Startup_Shutdown.PassB = TextBox1.Text


        ' Builds a date-range filter from the typed year, e.g. 2024 gives " ([date1]
        ' >=#01/01/2024# AND [date1] <= #12/31/2024#) ".
        Startup_Shutdown.PassA = " ([date1] >=#01/01/" & TextBox1.Text & "# AND [date1] <= #12/31/" & TextBox1.Text & "#) "

        Startup_Shutdown.pass3 = family_load.Checked

        If check_Target.Checked = True Then
            Startup_Shutdown.pass2 = -1
        Else
            Startup_Shutdown.pass2 = 0
        End If

        ' Maps the load choice to pass1 as 1, 2 or 3; if several are checked the later line wins,
        ' and if none is, pass1 keeps its earlier value.
        If load_all.Checked = True Then Startup_Shutdown.pass1 = 1
        If load_visit_request.Checked = True Then Startup_Shutdown.pass1 = 2
        If Load_without_visit_requests.Checked = True Then Startup_Shutdown.pass1 = 3

        Me.Close()

    End Sub

    Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Visitation_Load_Setup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' loaded stays 0 until Shown sets it to -1, so the default year is filled in before the
        ' form first appears.
        If loaded <> -1 Then TextBox1.Text = Now.Year : Exit Sub

    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        Call Numbers_Only(e, 0)
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox1_Validating(sender As Object, e As CancelEventArgs) Handles TextBox1.Validating
        ' Any value below 2000, including empty text where Val gives 0, is replaced by the current
        ' year.
        If Val(TextBox1.Text) < 2000 Then TextBox1.Text = Now.Year
    End Sub

    Private Sub Visitation_Load_Setup_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        loaded = -1
    End Sub

    Private Sub load_indiviudal_CheckedChanged(sender As Object, e As EventArgs) Handles load_indiviudal.CheckedChanged
        If load_indiviudal.Checked = True Then
            MsgBox("Visitation requests, targets and history records are assigned to a family as a whole. Choosing this individual option will assist in finding children to assign a Visit Request to within a family file", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
        End If
    End Sub
End Class
