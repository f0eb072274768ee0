' Displays rich-text evaluation documents from the application's root folder in a TX Text Control
' and lets the user switch between them, print the shown one, or leave. Load and the Online button
' load the intro document, and the Web button loads the newer one. Each load is skipped when the
' file is absent, and errors are passed to err. The busy cursor set during Load is released only
' when the form is first Shown.
Imports TXTextControl

Public Class R_Internet_Evaluation
    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub btn_Enter_Click(sender As Object, e As EventArgs) Handles btn_Enter.Click
        ' Closing the form is the only action taken here; the message box is informational.
        MsgBox("You are now entering Training Mode with a Sample Church Database.", MsgBoxStyle.Information, Startup_Shutdown.Pc)
        Me.Close()
    End Sub
    Private Sub Internet_Evaluation_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub Internet_Evaluation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim filename As String = Startup_Shutdown.root_path & "\Evaluation_intro.rtf"
        ' No CursorFree follows in this handler; the Shown handler releases the cursor after the
        ' form appears.
        CursorBusy()
        Try
            ' A missing file is skipped without any message, so the control keeps whatever content
            ' it already had.
            If IO.File.Exists(filename) = True Then
                TextControl1.Load(filename, StreamType.RichTextFormat)
            End If
        Catch ex As Exception
            err("Internet Document", ex, "", 0)
        End Try
    End Sub
    Private Sub btn_web_Click(sender As Object, e As EventArgs) Handles btn_web.Click
        Dim filename As String = Startup_Shutdown.root_path & "\Evaluation_new.rtf"
        CursorBusy()
        Try
            If IO.File.Exists(filename) = True Then
                TextControl1.Load(filename, StreamType.RichTextFormat)
            End If
        Catch ex As Exception
            err("Internet Document", ex, "", 0)
        End Try
        CursorFree()
    End Sub
    Private Sub btn_Online_Click(sender As Object, e As EventArgs) Handles btn_Online.Click
        ' Reloads the same intro document as the Load handler, restoring the starting view after
        ' the Web button has replaced it.
        Dim filename As String = Startup_Shutdown.root_path & "\Evaluation_intro.rtf"
        CursorBusy()
        Try
            If IO.File.Exists(filename) = True Then
                TextControl1.Load(filename, StreamType.RichTextFormat)
            End If
        Catch ex As Exception
            err("Internet Document", ex, "", 0)
        End Try
        CursorFree()
    End Sub
    Private Sub btn_Post_Click(sender As Object, e As EventArgs) Handles btn_Post.Click
        CursorBusy()
        Try
            ' Prints the control's current content, whichever document was last loaded, under this
            ' document title.
            TextControl1.Print("Pastoral Care Document")
        Catch ex As Exception
            err("Internet Document", ex, "", 0)
        End Try
        CursorFree()
    End Sub
    Private Sub R_Internet_Evaluation_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CursorFree()
    End Sub
End Class
