Imports System.Data.SqlClient
Imports System.Object
Imports Microsoft.VisualBasic.ApplicationServices



Imports System.Windows.Forms


''' <summary>
''' Holds the chosen attachments as full file paths, with each path in the list at most once.
''' </summary>
Public Class Email_Attachment
    Private Sub btn_Remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Remove.Click
        'Remove selected item if an item in the list box has been selected
        If Attachment_list.SelectedIndex = -1 Then
            MsgBox("Please select which attachment you would like to remove first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If
        ' Removes the first item equal to the selection, which is the selected one because
        ' duplicates are never added.
        Attachment_list.Items.Remove(Attachment_list.SelectedItem)
        'If there are no more attachments left, disable the remove button
        If Attachment_list.Items.Count = 0 Then
            ' The button starts disabled in the designer and is only re-enabled by a successful
            ' add.
            btn_Remove.Enabled = False
        End If
    End Sub

    Private Sub bnt_Attachment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnt_Attachment.Click
        'Click attachment add button and prompt user to select an attachment and add it to the list
        Dim attachment_file As String
        Try
            'Open a dialog window to prompt the user to select a file to upload
            Using dialog As New OpenFileDialog()
            dialog.InitialDirectory = local_Data_Saving_Folder
            dialog.Title = "Select File to add as attachment" 'Label the prompt about what to do
            If dialog.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
                Exit Sub 'Exit sub if cancel button on dialog window is pressed
            End If
            'Check is a file is selected and not empty
            If dialog.FileName = "" Then
                MsgBox("Unable to attach a file as no file has been selected.", MsgBoxStyle.Information, Pc)
                Exit Sub
            End If
            'Change variable to file name
            attachment_file = dialog.FileName
            'Check if same attachment has been added
            For list_number As Integer = 0 To Attachment_list.Items.Count - 1
                ' Matches against the exact path text returned by the dialog, so an identical path
                ' is refused.
                If Attachment_list.Items(list_number) = attachment_file Then
                    MsgBox("Unable to add this attachment as the attachment has already been added", MsgBoxStyle.Information, Pc)
                    Exit Sub
                End If
            Next
            'Add new attachment to list
            Attachment_list.Items.Add(attachment_file)
            'Enable remove button
            btn_Remove.Enabled = True
            End Using
        Catch ex As Exception
            'Report any errors
            Dim error_string As String = ""
            Call err("Add Email Attachment", ex, error_string, 0)
        End Try
    End Sub

    Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The form has no control box, so this button is the visible way to close it.
    ''' </summary>
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        Me.Close()
    End Sub

    Private Sub Email_Attachment_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Attachment_list_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Attachment_list.SelectedIndexChanged

    End Sub

End Class
