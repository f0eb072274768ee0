''' <summary>
''' Shows a read-only help form that explains what a USB deployment needs on the target computer.
''' The constructor wraps designer setup between two scaling calls. The load handler builds the
''' explanation text and puts it in Label2. The close button closes the form, and the FormClosed
''' handler then disposes it.
''' </summary>
Public Class USB_Specs
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub USB_Specs_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing on close means this instance cannot be shown again, so callers must create a
        ' new one each time.
        Me.Dispose()
    End Sub

    Sub New()
        ' The two scaling helpers surround InitializeComponent, so the first runs before any
        ' controls exist and the second runs after they do; keep this order if either call is
        ' moved.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub USB_Specs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim specs As String
        Dim specs_1 As String
        Dim specs_1a As String
        Dim specs_1b As String
        Dim specs_2a As String
        Dim specs_2b As String
        Dim specs_2c As String
        Dim specs_3 As String

        ' Every paragraph except the last ends with two vbCr characters to leave a blank line.
        ' USB_Dot_Version is spliced in several times, so the text always names whatever that
        ' value holds.
        specs = "USB Deployment deploys both the Pastoral Care program and your church data files onto a USB drive so that you can access Pastoral Care on a Windows computer without having to install Pastoral Care or your data files." & vbCr & vbCr
        specs_1 = "The requirement for the USB Deployment to function correctly on a computer is-" & vbCr & vbCr
        specs_1a = "1) The computer you use needs to have Windows XP with SP3 or greater installed." & vbCr & vbCr
        specs_1b = "2) Needs " & USB_Dot_Version & " installed as well as a C++ update for windows XP operating system." & vbCr & vbCr
        specs_2a = USB_Dot_Version & " is a Windows environment for programs using Microsoft development languages. Microsoft deploys " & USB_Dot_Version & " through its normal Windows Update program. There is a high probability the computer which you use the USB drive on will already have " & USB_Dot_Version & " installed." & vbCr & vbCr
        specs_2b = "If the computer in which you will be using the USB stick with doesn’t have " & USB_Dot_Version & " installed or the appropriate C++ files for XP operating systems then an option is given before deployment to put the " & USB_Dot_Version & " installation package onto the USB stick." & vbCr & vbCr
        specs_2c = "To know if the computer you use has or has not " & USB_Dot_Version & " installed on it if when you run Pastoral Care the program doesn’t start then it’s not installed, if it does start then it’s installed." & vbCr & vbCr
        specs_3 = "For further information with deploying " & USB_Dot_Version & " Framework read the ReadMe file on the USB stick after deploying Pastoral Care."

        ' The order of this concatenation sets the order of the paragraphs. A new paragraph needs
        ' its own variable, filled above and added here.
        Label2.Text = specs & specs_1 & specs_1a & specs_1b & specs_2a & specs_2b & specs_2c & specs_3
    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        ' Close raises FormClosed, which disposes the form.
        Me.Close()
    End Sub

End Class
