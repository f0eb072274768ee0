''' <summary>
''' Startup chooser. The result is left in Startup_Shutdown.pass4, pass2 and PassB; the caller disposes
''' the form once its dialog returns.
''' </summary>
Public Class Report_Startup

    ''' <summary>
    ''' Closing here leaves pass4 at the 0 set on Load, so the caller sees no file choice.
    ''' </summary>
    Private Sub btn_Create_Click(sender As Object, e As EventArgs) Handles btn_Create.Click

        Me.Close()

    End Sub

    Private Sub load_list_DoubleClick(sender As Object, e As EventArgs) Handles load_list.DoubleClick

        ' Double-clicking runs the Load button's own checks and result handling.
        btn_Load.PerformClick()

    End Sub

    Private Sub load_list_GotFocus(sender As Object, e As EventArgs) Handles load_list.GotFocus

        ' Clearing the template selection keeps Load from reading the other list; the
        ' Available_Templates handler does the reverse.
        Available_Templates.SelectedIndex = -1

    End Sub
    Private Sub load_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles load_list.SelectedIndexChanged
    End Sub
    Private Sub Report_Startup_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Try

            ' Painting and pumping messages first lets the form appear before the folders are
            ' read.
            Me.Refresh()

            System.Windows.Forms.Application.DoEvents()

            ' Both .CsR and .CFR report files are gathered into load_list, while templates come
            ' only as .CsR from the template folder.
            Common_File.Load_File_Names(load_list, Startup_Shutdown.Custom_Report_Path, "*.CsR")

            Common_File.Load_File_Names(load_list, Startup_Shutdown.Custom_Report_Path, "*.CFR")

            Common_File.Load_File_Names(Available_Templates, Startup_Shutdown.Custom_Report_Template, "*.CsR")

            ' With nothing to load in either list, Load is disabled, leaving Create as the only
            ' way forward.
            If load_list.Items.Count = 0 And Available_Templates.Items.Count = 0 Then

                btn_Load.Enabled = False
                Label3.Enabled = False

            Else

                ' A saved report is preselected in preference to a template.
                If load_list.Items.Count > 0 Then
                    load_list.SelectedIndex = 0
                ElseIf Available_Templates.Items.Count > 0 Then
                    Available_Templates.SelectedIndex = 0
                End If

            End If

            CommonSub.CursorFree()

        Catch ex As Exception

            Error_Control.err("Custom Report Startup", ex, "", 0)

        End Try

    End Sub
    Sub New()

        ' Scaling is set up around InitializeComponent, with one call before the controls are
        ' created and one after.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Report_Startup_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' pass4 is reset each time the form loads, so any close other than a successful Load
        ' leaves it at 0.
        Startup_Shutdown.pass4 = 0

    End Sub

    Private Sub btn_load_Click(sender As Object, e As EventArgs) Handles btn_Load.Click

        ' When network_available returns 0 the handler exits early and the form stays open.
        If Common_Networking.network_available() = 0 Then Exit Sub

        If load_list.SelectedIndex = -1 And Available_Templates.SelectedIndex = -1 Then

            MsgBox("Please select which 'Custom Report' you wish to load", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Startup_Shutdown.Pc)

            Exit Sub

        Else

            ' pass4 = -1 records a load. pass2 tells which list the choice came from: 1 for a
            ' saved report, 2 for a template.
            Startup_Shutdown.pass4 = -1

            ' load_list is checked first, so if both lists hold a selection the saved report is
            ' used.
            If load_list.SelectedIndex > -1 Then
                Startup_Shutdown.pass2 = 1
                Startup_Shutdown.PassB = load_list.SelectedItem.ToString
            Else
                Startup_Shutdown.pass2 = 2
                Startup_Shutdown.PassB = Available_Templates.SelectedItem.ToString
            End If

        End If

        Me.Close()

    End Sub

    Private Sub Available_Templates_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Available_Templates_DoubleClick(sender As Object, e As EventArgs) Handles Available_Templates.DoubleClick

        btn_Load.PerformClick()

    End Sub

    Private Sub Available_Templates_GotFocus(sender As Object, e As EventArgs) Handles Available_Templates.GotFocus

        load_list.SelectedIndex = -1

    End Sub

    Private Sub Available_Templates_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles Available_Templates.SelectedIndexChanged

    End Sub
End Class
