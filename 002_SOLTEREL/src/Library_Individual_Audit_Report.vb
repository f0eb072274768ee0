''' <summary>
''' Shows four report choices and stores the user's decision in shared Startup_Shutdown flags before
''' closing, with -1 standing for true and 0 for false. Run sets pass1 to 0 and each of pass4 to
''' pass7 from its checkbox; Cancel sets pass1 to -1.
''' </summary>
Public Class Library_Individual_Audit_Report


    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Run.Click

        ' With nothing ticked, the message appears and no flag changes, so the form stays open.
        If CheckBox1.Checked = False And CheckBox2.Checked = False And CheckBox3.Checked = False And CheckBox4.Checked = False Then
            MsgBox("Please select an item to do a report on before continuing", MsgBoxStyle.Information, Startup_Shutdown.Pc)
            Exit Sub
        End If

        Startup_Shutdown.pass1 = 0

        ' Each of CheckBox1 to CheckBox4 maps in order onto pass4 to pass7; for example, ticking
        ' only CheckBox2 gives 0, -1, 0, 0.
        If CheckBox1.Checked = True Then
            Startup_Shutdown.pass4 = -1
        Else
            Startup_Shutdown.pass4 = 0
        End If

        If CheckBox2.Checked = True Then
            Startup_Shutdown.pass5 = -1
        Else
            Startup_Shutdown.pass5 = 0
        End If

        If CheckBox3.Checked = True Then
            Startup_Shutdown.pass6 = -1
        Else
            Startup_Shutdown.pass6 = 0
        End If

        If CheckBox4.Checked = True Then
            Startup_Shutdown.pass7 = -1
        Else
            Startup_Shutdown.pass7 = 0
        End If

        Me.Close()
    End Sub

    Private Sub Library_Individual_Report_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Library_Individual_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click
        ' Cancel leaves pass4 to pass7 at whatever values they already held.
        Startup_Shutdown.pass1 = -1
        Me.Close()
    End Sub
End Class
