''' <summary>
''' The panel Cloud_Option opens under itself with More Info: what each of its choices does. It has no
''' buttons; Cloud_Option closes it with Less Info or when a choice is made.
''' </summary>
Public Class Control_Centre_More_Info
    Inherits System.Windows.Forms.Form

    Friend WithEvents Info As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10)}

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.Manual
        ShowInTaskbar = False
        Text = "More Info"
        ClientSize = New Size(480, 150)
        Info.Text = "Local mode: the family database on the church office's network is opened directly. Choose it at the " &
                    "church office, connected to the church's local network." & vbCrLf & vbCrLf &
                    "Cloud mode: the changes made on this computer are sent to the church office's cloud host through Dropbox, " &
                    "and the host's updates are loaded here. Choose it away from the church office, whether this computer is " &
                    "connected to the Internet at the moment or not."
        Controls.Add(Info)
    End Sub
End Class
