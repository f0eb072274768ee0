''' <summary>
''' Dialog that edits the vision text held in the global vision. Load copies the global into the
''' text box and clears the change flag; typing sets the flag and Cancel sets cancel. Every way of
''' closing goes through FormClosed, which saves only when the text changed and Cancel was not
''' pressed.
''' </summary>
Public Class Vision_setup

    ''' <summary>
    ''' Stays 0 unless Cancel is clicked, so closing with OK or the window's close box leaves it 0
    ''' and those paths save.
    ''' </summary>
    Dim cancel As Integer
    Dim change As Integer
    Private Sub Vision_setup_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        btn_ok.Focus()


    End Sub
    Private Sub Vision_setup_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Try


            ' save editted data
            If change = -1 And cancel = 0 Then

                pass1 = -1
                OpenSE("tbl_format_default")
                If MaxRowSE > -1 Then

                    ' The text is trimmed, written to field vision of row 0 of tbl_format_default,
                    ' and then copied to the global so the rest of the program sees the new value.
                    PassA = Trim(Vision_entry.Text)

                    'write record
                    EditSE("vision", 0, PassA)
                    SaveSE()
                    vision = PassA
                End If

                ' The cloud copy is sent after the local save, only when Cloud_Active is -1.
                If Cloud_Active = -1 Then
                    Create_Cloud_Vision(PassA)
                End If

            End If


            Me.Dispose()
        Catch ex As Exception
            err("Vision Saving", ex, "", 0)
        End Try

    End Sub
    Private Sub Vision_setup_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub
    Sub New()


        ' This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.


    End Sub
    Private Sub Vision_setup_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        pass1 = 0

        LoadHelp(Me)

        Vision_entry.Text = vision

        ' Reset after filling the box, because setting Text fires TextChanged and would otherwise
        ' mark untouched text as changed; for example, opening the dialog and pressing OK then
        ' writes nothing.
        change = 0

    End Sub

    Private Sub btn_cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_cancel.Click
        cancel = 1
        Close()
    End Sub


    Private Sub Vision_entry_TextChanged(sender As System.Object, e As System.EventArgs) Handles Vision_entry.TextChanged
        change = -1
    End Sub

    Private Sub btn_ok_Click(sender As System.Object, e As System.EventArgs) Handles btn_ok.Click
        Close()
    End Sub

    Private Sub Btn_help_Click(sender As System.Object, e As System.EventArgs) Handles Btn_help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Vision_setup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Vision_entry.Focus()
    End Sub
End Class
