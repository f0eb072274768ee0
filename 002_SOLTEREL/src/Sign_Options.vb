''' <summary>
''' Lets the user choose sign in/out options: a fill mode, whether to clear a cell, and optional
''' fixed in and out times. Load reads them from a six-line settings file under local_setting_path,
''' or uses times of 9:00 and 10:30 when that file is absent. Each control edit sets the private
''' change flag to -1, and Shown resets it to 0 so that values filled in during Load do not count as
''' edits. On close the file is rewritten only when change is -1, and the shared pass1 is left at -1
''' after a save or 0 otherwise. The two default period buttons open Sign_Options_Time and take its
''' time from PassA when pass1 is -1 after it closes.
''' </summary>
Public Class Sign_Options

    ''' <summary>
    ''' Set to -1 when any setting is edited after the form is shown, and 0 when there is nothing to
    ''' save.
    ''' </summary>
    Private change As Integer

    Private Sub Sign_Options_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Sign_Options_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Help_Setup.LoadHelpKey(e, Tag)
    End Sub

    Public Sub New()

        ' Auto scale this form
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' Auto scale this form
        Call Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Sign_Options_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim file_path, setup, err_msg As String

        Try

            'set the options to normal
            pass1 = 0

            'load the day and time options for class/name on booking form

            file_path = local_setting_path & "\" & "Sign_In_out_Options.dat"

            ' The file holds the fill mode, then three check states as numbers, then the in and
            ' out times as "h:mm tt" text, read in the same order Btn_Close_Click writes them.
            If IO.File.Exists(file_path) Then

                Dim objReader As New IO.StreamReader(file_path)


                ' A value other than 1 or 2 matches no case, so both fill mode buttons keep their
                ' designer state.
                Select Case CInt(Val(objReader.ReadLine()))
                    Case 1
                        Fill_mode_1.Checked = True
                    Case 2
                        Fill_mode_2.Checked = True
                End Select
                ' Any nonzero number reads as checked and 0 as unchecked.
                Clear_Cell.Checked = Val(objReader.ReadLine())
                Set_Fixed_Time_In.Checked = Val(objReader.ReadLine())
                Set_Fixed_Time_Out.Checked = Val(objReader.ReadLine())
                setup = objReader.ReadLine
                Setup_Time(Me.Time_In, setup)
                setup = objReader.ReadLine
                Setup_Time(Me.Time_Out, setup)

                objReader.Close()
                objReader.Dispose()


            Else

                setup = "9:00"
                Setup_Time(Me.Time_In, setup)
                setup = "10:30"
                Setup_Time(Me.Time_Out, setup)

            End If

            'load the help
            LoadHelp(Me)

        Catch ex As Exception
            err_msg = ""
            ' Errors go to err with a label naming this step, so a bad file does not stop the form
            ' from opening.
            err("Sign In / Out load options", ex, err_msg)

        End Try


    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Dim file_path As String
        Dim Fill_mode As Integer
        Dim objWriter As IO.StreamWriter
        Dim err_msg As String

        Try

            ' Without an edit the file is left untouched and pass1 reports that nothing was saved.
            If change = -1 Then

                pass1 = -1

                Time_In.Value.ToString("h:mm tt")

                file_path = local_setting_path & "\" & "Sign_In_out_Options.dat"
                ' Any old file is removed first so the new one holds only the six lines written
                ' below.
                If Dir(file_path) <> "" Then

                    Kill(file_path)

                End If

                objWriter = New IO.StreamWriter(file_path)

                ' If neither mode is checked, Fill_mode stays 0, which Load later matches to no
                ' case.
                If Fill_mode_1.Checked Then
                    Fill_mode = 1
                End If
                If Fill_mode_2.Checked Then
                    Fill_mode = 2
                End If
                objWriter.WriteLine(Fill_mode)
                ' Write order must match the read order in Sign_Options_Load, or values land in
                ' the wrong controls.
                objWriter.WriteLine(Val(Clear_Cell.Checked))
                objWriter.WriteLine(Val(Set_Fixed_Time_In.Checked))
                objWriter.WriteLine(Val(Set_Fixed_Time_Out.Checked))
                ' A time such as 2:05 PM is stored as text and parsed back by Setup_Time on the
                ' next load.
                objWriter.WriteLine(Time_In.Value.ToString("h:mm tt"))
                objWriter.WriteLine(Time_Out.Value.ToString("h:mm tt"))

                objWriter.Close()
                objWriter.Dispose()

            Else

                pass1 = 0

            End If

            Me.Close()

        Catch ex As Exception
            err_msg = ""
            err("Sign In / Out save options", ex, err_msg)

        End Try


    End Sub

    Private Sub Set_Fixed_Time_In_CheckedChanged(sender As Object, e As EventArgs) Handles Set_Fixed_Time_In.CheckedChanged

        change = -1

        ' The time picker and its default button are usable only while a fixed time is wanted.
        If Set_Fixed_Time_In.Checked Then
            Time_In.Enabled = True
            btn_Default_Period_In.Enabled = True
        Else
            Time_In.Enabled = False
            btn_Default_Period_In.Enabled = False
        End If

    End Sub

    Private Sub Set_Fixed_Time_Out_CheckedChanged(sender As Object, e As EventArgs) Handles Set_Fixed_Time_Out.CheckedChanged

        change = -1

        If Set_Fixed_Time_Out.Checked Then
            Time_Out.Enabled = True
            Btn_Default_Period_Out.Enabled = True
        Else
            Time_Out.Enabled = False
            Btn_Default_Period_Out.Enabled = False
        End If

    End Sub

    Private Sub btn_Default_Period_In_Click(sender As Object, e As EventArgs) Handles btn_Default_Period_In.Click

        ' The dialog is modal, so pass1 and PassA are read only after it closes; pass1 of -1 means
        ' a time was chosen.
        Sign_Options_Time.ShowDialog()

        If pass1 = -1 Then

            change = -1

            Setup_Time(Me.Time_In, PassA)

        End If

    End Sub

    Private Sub Btn_Default_Period_Out_Click(sender As Object, e As EventArgs) Handles Btn_Default_Period_Out.Click

        ' Same flow as the in button, but it sets Time_Out.
        Sign_Options_Time.ShowDialog()

        If pass1 = -1 Then

            change = -1

            Setup_Time(Me.Time_Out, PassA)

        End If

    End Sub

    Private Sub Btn_help_Click(sender As Object, e As EventArgs) Handles Btn_help.Click
        LoadHelpButton(Tag)
    End Sub

    ''' <summary>
    ''' Radio and check box changes all mark the options as edited.
    ''' </summary>
    Private Sub Fill_mode_1_CheckedChanged(sender As Object, e As EventArgs) Handles Fill_mode_1.CheckedChanged
        change = -1
    End Sub

    Private Sub Fill_mode_2_CheckedChanged(sender As Object, e As EventArgs) Handles Fill_mode_2.CheckedChanged
        change = -1
    End Sub

    Private Sub Clear_Cell_CheckedChanged(sender As Object, e As EventArgs) Handles Clear_Cell.CheckedChanged
        change = -1
    End Sub

    Private Sub Time_In_ValueChanged(sender As Object, e As EventArgs) Handles Time_In.ValueChanged
        change = -1
    End Sub

    Private Sub Time_Out_ValueChanged(sender As Object, e As EventArgs) Handles Time_Out.ValueChanged

        change = -1
    End Sub

    Private Sub Sign_Options_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim _FormLoadCount As Integer

        ' Shown follows Load, so clearing change here drops the flags raised while Load set the
        ' controls.
        If _FormLoadCount <> -1 Then
            _FormLoadCount = -1
            change = 0
        End If
    End Sub
End Class
