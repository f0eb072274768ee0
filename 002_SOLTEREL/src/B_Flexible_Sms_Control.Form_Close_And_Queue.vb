Partial Public Class B_Flexible_Sms_Control
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' There is no As clause, so this field is typed Object and its members are resolved at run
    ''' time. This is a separate instance from the default Sms_Tracking_Control form that FormClosed
    ''' disposes.
    ''' </summary>
    Private trackingForm = New SOLTEREL.Sms_Tracking_Control

    Private Sub Main_Menu_Group_Email_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        'Note. When a form_closed the subs are NOT disposed, so the Timers keep on running. 
        'This is a problem when Data is being store into e.g. a database. This can lead to errors. So we dispose of the subs.
        'dispose will also empty the form out of memory.

        Sms_Tracking_Control.Dispose()
        ' After this the form and its controls can't be used again. Opening the screen again needs
        ' a new instance.
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed while it closes

    End Sub

    Private Sub Main_Menu_Group_Email_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form's Tag is passed as the help key, so the value set in Tag decides which help is
        ' loaded.
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub Check_for_Queue_files()
        Dim queue_files As Integer = 0

        ' Only files with the .Qsm extension count as queued messages.
        queue_files = Common_File.CountFiles(Sms_To_Send_Path, "*.Qsm")

        ' Only whether any queued file exists matters, so the error folder is counted only when
        ' the send folder has none.
        If queue_files = 0 Then
            queue_files = Common_File.CountFiles(Sms_Error_Send_Path, "*.Qsm")
        End If

        If queue_files > 0 Then
            ' Image indices follow the ImageList order: 3 shows that messages are waiting in
            ' either folder, and 2 shows that both are empty. Reordering the ImageList changes
            ' which icon appears.
            ToolStripButton_Queue.Image = ImageList1.Images(3)
        Else
            ToolStripButton_Queue.Image = ImageList1.Images(2)
        End If

    End Sub

    Public Sub New()
        ' The scale mode is set before InitializeComponent so the designer code lays out the
        ' controls under it. The rescale runs afterwards, once the controls exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
End Class
