' Shows a startup help window with a checkbox deciding whether it appears again, a list of
' documents to open, and buttons for guidance and conversion. The checkbox is persisted through
' marker files in the local settings folder, whose existence alone matters: Load ticks the box
' when the current edition's marker is missing, and unticking creates the markers. The loaded flag
' is set only once the form is shown, so the checkbox handler ignores the tick Load makes. The
' msg_shown and test_catch flags decide which reminder, if any, appears on closing.
Imports System.IO
Public Class Getting_started
    ''' <summary>
    ''' Stays 0 until the Shown event sets it to -1, which marks the point where checkbox changes
    ''' come from the user.
    ''' </summary>
    Dim loaded As Integer
    ''' <summary>
    ''' Set to -1 only in edition 3 when its marker file is missing; the close handler uses it to
    ''' pick a reminder.
    ''' </summary>
    Dim test_catch As Integer
    ''' <summary>
    ''' Becomes -1 once the untick message has been shown, so closing does not show a second
    ''' reminder.
    ''' </summary>
    Dim msg_shown As Integer

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' Load sets CheckBox1.Checked before Shown runs, which raises this event; exiting here
        ' keeps that change from being handled as a user action.
        If loaded = 0 Then Exit Sub
        If CheckBox1.Checked = False Then
            ' The written text is arbitrary, since only File.Exists is checked on these markers.
            If File.Exists(local_setting_path & "Getting_Started.Dat") = False Then
                Dim a As New StreamWriter(local_setting_path & "Getting_Started.Dat")
                a.Write("Getting Started")
                a.Close()
                a.Dispose()
            End If
            ' Edition 3 also writes its own marker each time, because Load checks
            ' Getting_Started2.Dat rather than Getting_Started.Dat for that edition.
            If Edition_Mode = 3 Then
                Dim b As New StreamWriter(local_setting_path & "Getting_Started2.Dat")
                b.Write("Getting Started")
                b.Close()
                b.Dispose()
            End If
            msg_shown = -1
            MsgBox("If you need to access the Getting Started Window again this can be accessed from the Help drop down menus throughout the program", MsgBoxStyle.Information, Pc)
        Else
            ' Re-ticking deletes both markers whatever the edition.
            If File.Exists(local_setting_path & "Getting_Started.Dat") Then File.Delete(local_setting_path & "Getting_Started.Dat")
            If File.Exists(local_setting_path & "Getting_Started2.Dat") Then File.Delete(local_setting_path & "Getting_Started2.Dat")
        End If
    End Sub

    Private Sub Getting_started_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Example: in edition 3 with no marker, the user unticks; msg_shown is then -1, so nothing
        ' shows. If the box is still ticked, the Else branch reminds the user how to suppress the
        ' window.
        If test_catch = -1 And CheckBox1.Checked = False Then
            If msg_shown = 0 Then _
               MsgBox("To activate this Window again press the Help button in the Tool bar at the Main Menu then choose Getting Started", MsgBoxStyle.Information, Pc)
        Else
            If msg_shown = 0 AndAlso CheckBox1.Checked = True Then _
               MsgBox("If You wish for this window not to be displayed the next time Pastoral Care starts then un-tick the option beside the close button so the window will not be displayed.", MsgBoxStyle.Information, Pc)
        End If
        Me.Dispose()
    End Sub
    Sub New()
        ' The scaling helpers run once before and once after InitializeComponent creates the
        ' controls.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Getting_started_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Edition_Mode = 3 Then
            If File.Exists(local_setting_path & "Getting_Started2.Dat") = False Then
                CheckBox1.Checked = True
                test_catch = -1
            End If
        Else
            If File.Exists(local_setting_path & "Getting_Started.Dat") = False Then
                CheckBox1.Checked = True
                test_catch = 0
            End If
        End If
        If Edition_Mode = 3 Then
            ' The third argument is a tag that Btn_open_Click maps to a file, so the other entries
            ' keep tags 1 to 3 whether or not the readme entry (tag 0) is added.
            ListBuild(Documents, "Full Purchased Edition Readme", 0)
        End If
        ListBuild(Documents, "Pastoral Care on Cloud", 1)
        ListBuild(Documents, "Standalone Installation Instructions", 2)
        ListBuild(Documents, "Network Installation Instructions", 3)
        Documents.SelectedIndex = 0
    End Sub


    Private Sub Btn_close_Click(sender As Object, e As EventArgs) Handles Btn_close.Click
        Me.Close()
    End Sub

    Private Sub Getting_started_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        loaded = -1
    End Sub


    Private Sub btn_previous_Click(sender As Object, e As EventArgs) Handles btn_previous.Click
        ' pass1 is set to 2 here and to 1 in btn_new_Click, telling the modal
        ' Getting_Started_Detail dialog which button opened it.
        pass1 = 2
        MsgBox("Please note on-line tutors area available to assist you in learning how to use Pastoral Care 14." &
               Carriage_R_D & "To activate the Tutors you will find a Tutor icon in the tool bar at the Main Menu also throughout the program is a Toolbox icon in the tool bars, pressing this button will reveal the Tutor option.", MsgBoxStyle.Information, Pc)
        Getting_Started_Detail.ShowDialog()
    End Sub

    Private Sub btn_new_Click(sender As Object, e As EventArgs) Handles btn_new.Click
        pass1 = 1
        MsgBox("Please note on-line tutors area available to assist you in learning how to use Pastoral Care 14." &
            Carriage_R_D & "To activate the Tutors you will find a Tutor icon in the tool bar at the Main Menu also throughout the program is a Toolbox icon in the tool bars, pressing this button will reveal the Tutor option.", MsgBoxStyle.Information, Pc)
        Getting_Started_Detail.ShowDialog()
    End Sub

    Private Sub Btn_open_Click(sender As Object, e As EventArgs) Handles Btn_open.Click
        Dim response As String = ""

        Try
            ' The tag of the selected item picks the file; an unmatched tag leaves response empty,
            ' so File.Exists fails and the missing-document message appears. Any exception,
            ' including from Process.Start, shows the PDF reader message instead.
            Select Case CInt(ListItemD(Documents, -1))

                Case 0  'Getting Started
                    response = root_path & Startup_Shutdown.PC_Getting_Started_Readme
                Case 1  'Pc_Cloud
                    response = root_path & "Cloud.pdf"
                Case 2  'Standalone installation
                    response = root_path & "Standalone Installation.pdf"
                Case 3  'Network Installation
                    response = root_path & "Network Installation.pdf"
            End Select

            If File.Exists(response) Then
                System.Diagnostics.Process.Start(response)
            Else
                MsgBox("The Pastoral Care document is missing from where it should have been installed, installing Pastoral Care again will install this document", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            MsgBox("Pastoral Care has its Document in PDF format, you need to have the a Adobe PDF reader installed to view the Pastoral Care Documents", MsgBoxStyle.Information, Pc)
        End Try
    End Sub

    Private Sub Documents_DoubleClick(sender As Object, e As EventArgs) Handles Documents.DoubleClick
        ' Double-clicking reuses the open button's logic.
        Btn_open.PerformClick()
    End Sub

    Private Sub Documents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Documents.SelectedIndexChanged
    End Sub

    Private Sub btn_Upgrade_Click(sender As Object, e As EventArgs) Handles btn_Upgrade.Click
        ' Answering No exits; only Yes runs the conversion.
        If MsgBox("Please confirm that you wish to activate the conversion program now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
        Activate_Conversion_program()
    End Sub
End Class
