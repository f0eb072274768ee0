''' <summary>
''' An information form whose only action, Continue, sets the shared pass1 to 1 and closes. Closing
''' disposes the form, and the constructor calls InitializeComponent between Scale_Mode_Auto_Set and
''' Scale_Mode_Rescale_Set.
''' </summary>
Public Class G_Temporary_Registration

    Private Sub btn_continue_Click(sender As System.Object, e As System.EventArgs) Handles btn_continue.Click

        pass1 = 1
        Me.Close()

    End Sub

    Private Sub Temporary_Registration_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

    Sub New()

        Scale_Mode_Auto_Set(Me)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Temporary_Registration_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
