' Lists the saved email records (.Erc files in Email_Path), previews the selected one, and hands
' the choice back to the caller through the shared variables pass1 and PassA. pass1 is set to -1
' on cancel, or to 0 with the bare record name in PassA on retrieval. Deleting a record removes
' its file and its list entry. In cloud mode it can also drop a ".ErcD" marker file into the guest
' session folder. Closing the form disposes it, so each use needs a new instance.
Imports System.IO

Public Class Email_Retrieve
    Private Sub Email_Retrieve_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()
        ' The scaling helper is called on either side of InitializeComponent, once before the
        ' controls exist and once after they have been built.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Email_Retrieve_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Later code rebuilds each path as Email_Path & item & ".Erc", so the list entries are
            ' expected to be bare names without the extension.
            Load_File_Names(Available_Records, Email_Path, "*.Erc")
        Catch ex As Exception
            err("Email Retrieve load event", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' The caller reads -1 as cancelled and leaves PassA unused.
        pass1 = -1
        Close()
    End Sub

    Private Sub btn_Retrieve_Click(sender As Object, e As EventArgs) Handles btn_Retrieve.Click
        If Available_Records.SelectedIndex = -1 Then
            MsgBox("Please select which email record that you wish to load", vbOKOnly + vbInformation, Pc)
            Exit Sub
        End If
        ' A value of 0 tells the caller that PassA holds the chosen record name, still without its
        ' ".Erc" extension.
        pass1 = 0
        PassA = Available_Records.SelectedItem.ToString
        Close()
    End Sub

    Private Sub Available_Records_DoubleClick(sender As Object, e As EventArgs) Handles Available_Records.DoubleClick
        ' A double-click goes through the same path as the Retrieve button, including the
        ' no-selection check.
        btn_Retrieve_Click(sender, Dummy)
    End Sub

    Private Sub Available_Records_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Available_Records.KeyPress
        ' Key code 13 is Enter, which acts like pressing Retrieve.
        If Asc(e.KeyChar) = 13 Then
            btn_Retrieve.PerformClick()
        End If
    End Sub

    Private Sub Available_Records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Records.SelectedIndexChanged
        Try
            If Available_Records.SelectedIndex > -1 Then
                Dim Subj = ""
                ' For example, the item "Welcome" gives Email_Path & "Welcome.Erc".
                Dim Load_File = Email_Path & Available_Records.SelectedItem.ToString & ".Erc"
                Dim View = Email_Retrieve_View_Path

                ' Subj is filled by this call.
                Load_In_Email(Preview, Load_File, Subj, View, 0)
                ' Subj is passed by reference and filled by Load_In_Email, so it is copied to the
                ' Subject box only after that call returns.
                Subject.Text = Subj
            End If
        Catch ex As Exception
            ' Both boxes are cleared so that a failed load does not leave the previous record's
            ' preview and subject on screen.
            Preview.Text = ""
            Subject.Text = ""
            err("Email Retrieve selection event", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_Clear_Click(sender As Object, e As EventArgs) Handles btn_Clear.Click
        If Available_Records.SelectedIndex > -1 Then ' Has something been selected?
            If MsgBox("Please confirm that you wish to delete this email", vbQuestion + vbYesNo, Pc) = vbYes Then
                Try
                    Dim Email_Copy As String
                    Email_Copy = Email_Path & Available_Records.SelectedItem.ToString & ".Erc"
                    Try
                        ' If the delete fails, the method exits before the list or the cloud are
                        ' touched, so the record stays listed.
                        System.IO.File.Delete(Email_Copy)
                    Catch ex As Exception
                        MsgBox("Unable to delete this email template. The file may be in use or access may be denied.", vbOKOnly + vbInformation, Pc)
                        Exit Sub
                    End Try

                    If Cloud_Active = True Then
                        ' When cloud email templates are disabled, the user is only informed, and
                        ' the local deletion still stands.
                        If Cloud_Emails_Active = 0 Then
                            MsgBox("Unable to add this Email Template to the Cloud network." & Carriage_R_D & _
                                   "This is because the Cloud Host program operating at the church office does not have Email & Signature Templates enabled within its setup area." & Carriage_R_D & _
                                   "To enable Email Templates over the Cloud network request the church office to enable this option in the Cloud Host program.", vbOKOnly + vbInformation, Pc)
                        Else
                            If MsgBox("Currently you are in Cloud mode and this Email Template has been deleted locally" & Carriage_R_D & _
                                      "Would you like this Email Template also deleted at the church office?", vbYesNo + vbQuestion, Pc) = vbYes Then
                                Try
                                    ' The marker is named after the template with a ".ErcD"
                                    ' extension and holds the current time. If writing it fails,
                                    ' only a message is shown.
                                    Dim Checklist_File As New StreamWriter(Drop_Box_Guest_Session_Folder & Available_Records.SelectedItem.ToString & ".ErcD")
                                    Checklist_File.Write(Now())
                                    Checklist_File.Close()
                                    Checklist_File.Dispose()
                                Catch ex As Exception
                                    MsgBox("Unable to update Cloud. Please confirm that Dropbox has been installed and that you can access the folder" & Carriage_R_D & Drop_Box_folder & "Upload\", vbOKOnly + vbInformation, Pc)
                                End Try
                            End If
                        End If
                    End If

60:                 Preview.Text = ""
                    ' The entry is removed only after the file is deleted.
                    ' Cloud_Email_Template_Change_Update runs in both local and cloud mode.
                    Available_Records.Items.Remove(Available_Records.SelectedItem)
                    Cloud_Email_Template_Change_Update()
                Catch ex As Exception

                End Try
            End If
        Else
            MsgBox("Please select an item to remove first.", vbOKOnly + vbInformation, Pc)
        End If
    End Sub
End Class
