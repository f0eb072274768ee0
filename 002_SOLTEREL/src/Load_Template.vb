' Lets the user pick a saved template by name from the .Smt files in Template_Folder and hand that
' name back, or delete it along with its companion files. Once the list is filled, the shared
' pass1 is set to -1, so any close other than Retrieve reads as a cancel. Retrieve sets pass1 to 0
' and PassA to the chosen name before closing. Double-clicking an entry runs the same Retrieve
' handler. Clear deletes the .Smt, .Sit, .Sxt and .Sft files of the selected name and drops the
' list entry only when none of those deletes threw.
Imports System.IO

Public Class Load_Template
    Dim load_mode As Integer
    Private Sub Custom_letter_Load_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Custom_Letter_Load_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Keep the mode the caller passed in pass1, because pass1 is reset to -1 (Cancel) once
            ' the list is filled.
            load_mode = pass1

            ' Only *.Smt files are listed, but Clear treats each list item as a name without an
            ' extension and appends .Smt and the other three extensions itself.
            Load_File_Names(Available_Records, Template_Folder, "*.Smt")

            ' This is set after filling, so closing with the window's close box instead of a
            ' button leaves the caller seeing Cancel.
            pass1 = -1

        Catch ex As Exception
            Dim in3 As String = ""
            err("Template load", ex, in3, 0)

        End Try

    End Sub


    Private Sub btn_Clear_Click(sender As Object, e As EventArgs) Handles btn_Clear.Click
        Dim fname As String
        Dim msg_resp As MsgBoxResult
        Dim fname1 As String
        Dim fname2 As String
        Dim fname3 As String
        Dim in3 As String

        Try

            fname = ""

            ' Without a selection nothing is asked or deleted, and the Else branch only prompts.
            If Available_Records.SelectedIndex > -1 Then

                msg_resp = MsgBox("Please confirm that you wish to delete this Template", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)

                If msg_resp = MsgBoxResult.Yes Then
                    Try
                        ' All four paths share one base name, e.g. item Shop gives Shop.Smt,
                        ' Shop.Sit, Shop.Sxt and Shop.Sft. Template_Folder is joined with no
                        ' separator, so it must already end with one.
                        fname = Template_Folder &
                            Available_Records.SelectedItem.ToString() & ".Smt"

                        fname1 = Template_Folder &
                            Available_Records.SelectedItem.ToString() & ".Sit"

                        fname2 = Template_Folder &
                            Available_Records.SelectedItem.ToString() & ".Sxt"

                        fname3 = Template_Folder &
                            Available_Records.SelectedItem.ToString() & ".Sft"

                        Dim del_failed As Boolean = False
                        ' Each delete has its own Try, so a failure on one file does not stop the
                        ' others. File.Delete does not throw for an absent file, so a missing
                        ' companion file does not count as a failure.
                        Try
                            File.Delete(fname)

                        Catch ex5 As Exception
                            del_failed = True
                        End Try


                        Try
                            File.Delete(fname1)

                        Catch ex5 As Exception
                            del_failed = True
                        End Try


                        Try
                            File.Delete(fname2)

                        Catch ex5 As Exception
                            del_failed = True
                        End Try


                        Try
                            File.Delete(fname3)

                        Catch ex4 As Exception
                            del_failed = True
                        End Try


                        ' The entry leaves the list only if every delete above succeeded.
                        If del_failed Then
                            MsgBox("The Template could not be fully deleted.", MsgBoxStyle.Exclamation, Pc)
                        Else
                            Available_Records.Items.Remove(Available_Records.SelectedItem)
                        End If


                    Catch ex As Exception

                    End Try


                End If


            Else

                MsgBox("Please select an item to remove first.", MsgBoxStyle.Information, Pc)

            End If


        Catch ex As Exception
            in3 = ""
            err("Custom Template clear", ex, in3, 0)

        End Try

    End Sub

    Private Sub btn_Retrieve_Click(sender As Object, e As EventArgs) Handles btn_Retrieve.Click

        ' The form stays open with pass1 still -1, so PassA is never set from an empty selection.
        If Available_Records.SelectedIndex = -1 Then
            MsgBox("Please select which Template that you wish to load", MsgBoxStyle.Information, Pc)
            Return

        End If


        ' 0 tells the caller a template was chosen, and PassA carries its name without extension.
        pass1 = 0
        PassA = Available_Records.SelectedItem.ToString()

        Me.Close()

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Me.Close()

    End Sub

    Private Sub Available_Records_DoubleClick(sender As Object, e As EventArgs) Handles Available_Records.DoubleClick
        ' This reuses the Retrieve handler, so the selection check and the pass1/PassA hand-off
        ' live in one place.
        btn_Retrieve.PerformClick()

    End Sub


    Private Sub Available_Templates_DoubleClick(sender As Object, e As EventArgs)
        btn_Retrieve.PerformClick()

    End Sub
End Class
