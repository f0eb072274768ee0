''' <summary>
''' Evaluation screen showing the text that matches the licensed edition.
''' </summary>
Public Class Registration_DorraNor_Evaluation

    Private Sub Registration_Evaluation_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is disposed on every close, so an instance cannot be shown twice.
        Me.Dispose()
    End Sub

    Public Sub New()

        '------------------------------------------------------------------------
        ' AUTOSCALE STEP 1
        ' set autoscale mode to none at runtime to avoid double scaling 
        ' of controls which are within containers - auto adjusted when turned on
        ' SET THE AUTOSCALE MODE: "NONE" or "AUTOSIZE" ON THE FORM(S) TOO
        '------------------------------------------------------------------------
        Scale_Mode_Auto_Set(Me)

        '------------------------------------------------------------------------
        ' AUTOSCALE STEP 2 - INITIAL PROGRAMMING SCREEN SIZE SETTING
        '------------------------------------------------------------------------
        ' This is the programming screen. Make sure auto scale mode is switched off - see above.
        ' This call initialises the programming env.
        ' Windows Form Designer generated code
        Me.InitializeComponent()

        '------------------------------------------------------------------------
        ' AUTOSCALE STEP 3 - RESCALE TO RUNTIME (CURRENT SIZE)
        '------------------------------------------------------------------------
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Registration_Evaluation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only editions 1 to 3 reveal a label. The labels overlap on screen, so exactly one is
        ' meant to show. Any other value leaves only the logo and buttons.
        If edition_mode = 1 Then
            Label1.Visible = True
        End If

        If edition_mode = 2 Then
            Label2.Visible = True
        End If

        If edition_mode = 3 Then
            Label3.Visible = True
        End If


    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub


    Private Sub btn_Evaluate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Evaluate.Click
        ' Closing continues the evaluation; FormClosing disposes the form.
        Me.Close()
    End Sub

    Private Sub btn_Purchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Purchase.Click
        ' If the browser cannot be started, the error is ignored and the form stays open.
        On Error Resume Next
        MsgBox("Pastoral Care is purchased from Dorranor." & Carriage_R_D & _
               "To order Pastoral Care please phone Dorranor on 03 5550 0100" & Carriage_R_D & _
               "You are now going to be directed to the Dorranor web site.", MsgBoxStyle.Information, Pc)

        ' The address opens in the default browser through the shell.
        Process.Start("http://www.dorranor.example/_Products_FenviVio.php")
    End Sub

End Class
