' Shows the custom letter files (*.CsL) in the custom letter folder and lets the user load or
' delete one, returning the choice through the shared pass1 and PassA values. On load, the
' caller's pass1 is stored and then reset to -1, so every close reports a cancel unless Retrieve
' sets pass1 to 0 and PassA to the chosen name. Delete removes the letter file and its preview,
' can optionally write a cloud deletion marker, and then drops the list entry. Double-click and
' Enter both go through Retrieve.
Imports System.IO
Public Class Custom_Letter_Load_Document
    ''' <summary>
    ''' Holds the pass1 value the caller set before opening this dialog, captured in the load event.
    ''' </summary>
    Dim load_mode As Integer

    Private Sub Custom_letter_Load_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes

    End Sub

    Public Sub New()

        ' Automatic scaling is set before the designer builds the controls, and rescaling is
        ' applied after, so the two calls must bracket InitializeComponent.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Custom_Letter_Load_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' pass1 is read here as the caller's input before it is reset to -1 (cancel) below.
            load_mode = pass1
            Load_File_Names(Available_Records, Custom_Letter_Path, "*.CsL")
            ' From here on, closing the form by any route other than Retrieve leaves -1 for the
            ' caller to read as cancel.
            pass1 = -1
        Catch ex As Exception
            Dim strFrom As String = ""
            err("Custom Letter Retrieve load event", ex, strFrom, 0)
        End Try
    End Sub

    Private Sub btn_Clear_Click(sender As System.Object, e As System.EventArgs) Handles btn_Clear.Click
        Try
            Dim Custom_Letter_File As String = ""
            ' SelectedIndex is -1 when nothing is selected.
            If Available_Records.SelectedIndex > -1 Then

                If MsgBox("Please confirm that you wish to delete this 'Custom Letter'", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then

                    Try
                        ' Paths are rebuilt by appending extensions to the listed name, so entries
                        ' must be bare names; for example, "Easter" gives Custom_Letter_Path &
                        ' "Easter.CsL" and Preview_Path_User & "Easter.CLt".
                        Custom_Letter_File = Custom_Letter_Path & Available_Records.SelectedItem.ToString & ".CsL"
                        Dim Preview_File_Delete As String = Preview_Path_User + Available_Records.SelectedItem.ToString + ".CLt"

                        ' Each delete has its own Try; a failed letter delete stops here, while a
                        ' failed preview delete still lets the list removal go ahead.
                        Try
                            IO.File.Delete(Custom_Letter_File)
                        Catch ex As Exception
                            MsgBox("Unable to delete this 'Custom Letter'." & Carriage_R_D & ex.Message, MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End Try

                        Try
                            ' A missing or locked preview is ignored here.
                            IO.File.Delete(Preview_File_Delete)
                        Catch ex As Exception

                        End Try

                        ' Cloud mode is signalled by Cloud_Active holding -1.
                        If Cloud_Active = -1 Then
                            If MsgBox("Currently you are in Cloud mode and this Letter has been deleted locally" & Carriage_R_D & "Would you like this Letter also deleted at the church office?", vbYesNo + vbQuestion, Pc) = vbYes Then
                                Try
                                    ' Writes a file named after the letter with a .CslD extension
                                    ' and the current time as its content; if this fails, the user
                                    ' is told but the local removal still goes ahead.
                                    Dim writer As New IO.StreamWriter(Drop_Box_Guest_Session_Folder & Available_Records.SelectedItem.ToString & ".CslD")
                                    writer.Write(Now)
                                    writer.Close()
                                    writer.Dispose()
                                Catch ex As Exception
                                    MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload" & Chr(92), MsgBoxStyle.Information, Pc)
                                End Try
                            End If
                        End If

                        ' This is reached only after the letter file itself was deleted.
                        Available_Records.Items.Remove(Available_Records.SelectedItem)

                    Catch ex As Exception

                    End Try


                End If

            Else
                MsgBox("Please select an item to remove first.", MsgBoxStyle.Information, Pc)
            End If
        Catch ex As Exception
            Dim strFrom As String = ""
            err("Custom Letter Remove Record", ex, strFrom, 0)
        End Try

    End Sub

    Private Sub btn_Retrieve_Click(sender As System.Object, e As System.EventArgs) Handles btn_Retrieve.Click
        If Available_Records.SelectedIndex = -1 Then
            MsgBox("Please select which Custom Letter that you wish to load", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' pass1 = 0 together with PassA holding the letter name is what the caller reads after
        ' Close.
        pass1 = 0
        PassA = Available_Records.SelectedItem.ToString
        Close()

    End Sub

    Private Sub btn_Cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_Cancel.Click
        pass1 = -1
        Close()
    End Sub

    Private Sub Available_Records_DoubleClick(sender As Object, e As EventArgs) Handles Available_Records.DoubleClick
        ' Reuses Retrieve, so the no-selection check applies here too.
        btn_Retrieve.PerformClick()
    End Sub

    Private Sub Available_Templates_DoubleClick(sender As Object, e As EventArgs)
        ' Routes to Retrieve the same way the records list double-click does.
        btn_Retrieve.PerformClick()
    End Sub

    Private Sub Available_Records_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Available_Records.KeyPress
        ' Character code 13 is the carriage return sent by the Enter key.
        If Asc(e.KeyChar) = 13 Then
            btn_Retrieve.PerformClick()
        End If
    End Sub

    Private Sub Available_Records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Records.SelectedIndexChanged

    End Sub
End Class
