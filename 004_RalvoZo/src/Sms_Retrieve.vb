''' <summary>
''' Lists the saved SMS records (.Src files under Sms_Path), previews the first line of whichever is
''' selected, and lets the user delete one. The choice goes back to the caller through the shared
''' pass1 and PassA values rather than form properties. On Retrieve, pass1 is 0 and PassA holds the
''' record name. On Cancel, pass1 is -1. Closing through the window's close box leaves both
''' unchanged.
''' </summary>
Public Class Sms_Retrieve

#Region "Initialisation"
    ''' <summary>
    ''' The form is disposed on close, so it cannot be shown again and callers must read pass1/PassA
    ''' afterwards.
    ''' </summary>
    Private Sub Email_Retrieve_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dispose()
    End Sub
    Sub New()
        ' Auto-scaling is set before the designer builds the controls and rescaling after, so the
        ' order of these calls matters.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub
#End Region
#Region "Load"
    Private Sub Email_Retrieve_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Load_File_Names(Available_Records, Sms_Path, "*.Src")
        Catch ex As Exception
            Error_Control.err("SMS Retrieve load event", ex)
        End Try
    End Sub
#End Region
#Region "Code"
    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' -1 tells the caller nothing was chosen.
        pass1 = -1
        Close()
    End Sub

    Private Sub btn_Retrieve_Click(sender As Object, e As EventArgs) Handles btn_Retrieve.Click
        If Available_Records.SelectedIndex = -1 Then
            MsgBox("Please select which SMS record that you wish to load", vbInformation, Pc)
        Else
            ' 0 marks a valid choice; PassA holds the list text, which is used without the ".Src"
            ' extension elsewhere in this form.
            pass1 = 0
            PassA = Available_Records.SelectedItem.ToString
            Close()
        End If


    End Sub

    Private Sub Available_Records_DoubleClick(sender As Object, e As EventArgs) Handles Available_Records.DoubleClick
        ' Double-clicking reuses the Retrieve logic, including the no-selection message; Dummy
        ' stands in for the event arguments.
        btn_Retrieve_Click(sender, Dummy)
    End Sub

    Private Sub Available_Records_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Available_Records.SelectedIndexChanged
        Try
            If Available_Records.SelectedIndex > -1 Then
                ' Plain concatenation, so Sms_Path must already end with a path separator.
                Dim ttt As String = Sms_Path & Available_Records.SelectedItem.ToString & ".Src"
                Dim SR As New System.IO.StreamReader(ttt)
                ' Only the first line of the file is previewed; an empty file leaves the preview
                ' blank.
                Me.Preview.Text = SR.ReadLine
                SR.Close()
                SR.Dispose()
            End If
        Catch ex As Exception
            ' Clears any preview left from the previous selection when the file can't be read.
            Me.Preview.Text = ""
            Error_Control.err("SMS Retrieve preview", ex)
        End Try
    End Sub

    Private Sub btn_Clear_Click(sender As Object, e As EventArgs) Handles btn_Clear.Click
        If Available_Records.SelectedIndex > -1 Then
            If (MsgBox("Please confirm that you wish to delete this SMS message", vbYesNo + vbQuestion, Pc)) = MsgBoxResult.Yes Then
                ' The file is deleted first, then the list entry, keeping the list matched to the
                ' files on disk.
                IO.File.Delete(Sms_Path & Available_Records.SelectedItem.ToString & ".Src")
                Me.Preview.Text = ""
                Me.Available_Records.Items.Remove(Available_Records.SelectedItem)
            End If
        Else
            MsgBox("Please select an item to remove first.", vbInformation, Pc)
        End If

    End Sub


#End Region
End Class
