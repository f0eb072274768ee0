''' <summary>
''' Lets the user choose which page the Dashboard opens on, and stores that choice. On load, twelve
''' page names are added to the Pages list, each with a number, and the entry matching the current
''' Dashboard_Default is selected. On close, the chosen value is read back into Dashboard_Default.
''' If it changed, it is saved either to the security record of the signed-in login or to a file for
''' this workstation. dash_mem keeps the load-time value, so an unchanged choice closes without
''' saving.
''' </summary>
Public Class Dashboard_Default_Startup
    ''' <summary>
    ''' Dashboard_Default as it was at load; btn_close_Click compares against it to decide whether
    ''' anything needs saving.
    ''' </summary>
    Dim dash_mem As Integer

    Public Sub New()
        ' The scaling helpers run on either side of InitializeComponent, so only the second call
        ' sees the created controls.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Dashboard_Default_Startup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub
    Private Sub Dashboard_Default_Startup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            dash_mem = Dashboard_Default
            ListBuild(Pages, "Alerts", 1)
            ListBuild(Pages, "Church", 0)
            ListBuild(Pages, "Dates", 2)
            ListBuild(Pages, "Groups", 3)
            ListBuild(Pages, "Roll", 4)
            ListBuild(Pages, "Finance", 5)
            ListBuild(Pages, "Weekly", 6)
            ListBuild(Pages, "Rosters", 7)
            ListBuild(Pages, "Child Safe", 8)
            ListBuild(Pages, "Library", 9)
            ListBuild(Pages, "Registry", 10)
            ListBuild(Pages, "Venue", 11)

            ' The values 0 and 1 are swapped because "Alerts" (1) is added before "Church" (0).
            ' For example, a default of 0 selects index 1. Any value outside 0–11 leaves the
            ' selection untouched.
            Select Case (Dashboard_Default)
                Case 0 : Pages.SelectedIndex = 1
                Case 1 : Pages.SelectedIndex = 0
                Case 2 : Pages.SelectedIndex = 2
                Case 3 : Pages.SelectedIndex = 3
                Case 4 : Pages.SelectedIndex = 4
                Case 5 : Pages.SelectedIndex = 5
                Case 6 : Pages.SelectedIndex = 6
                Case 7 : Pages.SelectedIndex = 7
                Case 8 : Pages.SelectedIndex = 8
                Case 9 : Pages.SelectedIndex = 9
                Case 10 : Pages.SelectedIndex = 10
                Case 11 : Pages.SelectedIndex = 11
            End Select
        Catch ex As Exception
            err("Dashboard Default Load", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Dim sw As System.IO.StreamWriter
        Try
            Dashboard_Default = ListItemD(Pages, -1)
            If dash_mem = Dashboard_Default Then
                Me.Close()
                Exit Sub
            End If
            ' With security mode on, the value goes into the tbl_security row keyed by
            ' Security_Mode_Signature_Postion. If no row is found, nothing is written, but the
            ' saved message still appears.
            If security_mode = -1 Then
                DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_security] WHERE [Dummy_Key] = " + CStr(Security_Mode_Signature_Postion) + ";")
                If MaxRowSE > -1 Then
                    DB_Family_Edit_Single.EditSE("Dashboard_Default", 0, Dashboard_Default)
                    DB_Family_Edit_Single.SaveSE()
                End If
                MsgBox("The new default entry value has now been saved and assigned to your security login." + Carriage_R_D + "This means each time you log onto Pastoral Care and enter the Dashboard area the selected page will be displayed as the default page.", MsgBoxStyle.Information, Pc)
                Me.Close()
                Exit Sub
            End If
            ' Any earlier file is removed, and then the number is written as its only line.
            If System.IO.File.Exists(local_setting_path + "Dashboard_Default_page.dat") = True Then System.IO.File.Delete(local_setting_path + "Dashboard_Default_page.dat")

            sw = New System.IO.StreamWriter(local_setting_path + "Dashboard_Default_page.dat")
            sw.WriteLine(Dashboard_Default)
            sw.Close()
            sw.Dispose()

            MsgBox("The new default entry value has now been saved for this work station." + Carriage_R_D + "This means any person who works at this work station and then enters the Dashboard area the selected page will be displayed" + Carriage_R_D + "If you would like different individuals having their own default page on entering Dashboard then setup up security within Pastoral Care as this setting is then attached to individual logins.", MsgBoxStyle.Information, Pc)
            Me.Close()
        Catch ex As Exception
            err("Dashboard Default Save", ex, "", 0)
        End Try
    End Sub
End Class
