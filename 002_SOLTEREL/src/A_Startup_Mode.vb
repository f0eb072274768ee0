''' <summary>
''' A choice dialog that stores the user's pick in the shared variable pass1 and closes itself. The
''' evaluation button stores 1 and the purchased button stores 2. Closing always disposes the form.
''' </summary>
Public Class A_Startup_Mode

    Private Sub btn_Evaluation_Click(sender As System.Object, e As System.EventArgs) Handles btn_Evaluation.Click

        pass1 = 1
        ' The busy cursor is set first, then DoEvents handles pending messages so the cursor
        ' change can show before the form closes.
        CursorBusy()
        System.Windows.Forms.Application.DoEvents()
        Me.Close()

    End Sub

    Private Sub btn_purchased_Click(sender As System.Object, e As System.EventArgs) Handles btn_purchased.Click

        pass1 = 2
        Me.Close()

    End Sub

    Private Sub Startup_Mode_FormClosed(sender As System.Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

    Sub New()

        Scale_Mode_Auto_Set(Me)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Startup_Mode_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub
    
End Class
