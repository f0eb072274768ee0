''' <summary>
''' Shows a rich-text getting-started document in the Text_Notes control and lets the user print it
''' or close the form. Which file loads depends on pass1 when the form loads. A value of 1 loads
''' Getting_Started_New.Rtf and hides the upgrade button. Any other value loads
''' Getting_Started_Previous.Rtf and shows the button, which runs the conversion routine once the
''' user confirms.
''' </summary>
Public Class Getting_Started_Detail

    Private Sub ToolStripButton_Print_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton_Print.Click
        Text_Notes.Print("Pastoral Care Document")
    End Sub

    Private Sub ToolStripButton_Close_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton_Close.Click

        Me.Close()
    End Sub

    Private Sub Getting_Started_Detail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub


    Public Sub New()
        ' The scale mode is set before InitializeComponent creates the controls, and the rescale
        ' runs only after they exist.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Getting_Started_Detail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Filename As String = ""

        If pass1 = 1 Then
            Filename = root_path & "Getting_Started_New.Rtf"
            ToolStripButton_Upgrade.Visible = False
        Else
            Filename = root_path & "Getting_Started_Previous.Rtf"
            ToolStripButton_Upgrade.Visible = True
        End If

        ' If the file is missing, the load is skipped and the control stays empty without raising
        ' an error.
        If System.IO.File.Exists(Filename) Then
            Text_Notes.Load(Filename, TXTextControl.StreamType.RichTextFormat)
        End If

    End Sub

    Private Sub ToolStripButton_Upgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton_Upgrade.Click

        ' Answering No returns at once, so only a Yes answer reaches the conversion call.
        If MsgBox("Please confirm that you wish to activate the conversion program now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
            Exit Sub
        End If

        Activate_Conversion_program()

    End Sub

    Private Sub Text_Notes_Click(sender As Object, e As EventArgs) Handles Text_Notes.Click

    End Sub
End Class
