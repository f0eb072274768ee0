''' <summary>
''' A form that shows the stored registration details when a temporary registration has expired and
''' offers ways to register. On load it reads church, serial and temporary key lines from a local
''' settings file into labels and into shared key variables. Its buttons close the form, open online
''' or postal registration dialogs, or launch the registration web address.
''' </summary>
Public Class O_Temp_Registration_Expired

    Private Sub O_Temp_Registration_Expired_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    Public Sub New()

        'this allows scaling of forms when screen resolution is higher than 96 dpi
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Auto scale mode is set before the controls are created, and rescaling is applied once
        ' they exist.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub O_Temp_Registration_Expired_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When Developer_Edition is 0, errors are skipped and the next statement runs, so an
        ' unreadable file can leave the labels partly filled.
        If Developer_Edition = 0 Then On Error Resume Next

        If System.IO.File.Exists(local_setting_path & "Church_Serial.dat") Then
            Dim Fs As System.IO.StreamReader
            Fs = New System.IO.StreamReader(local_setting_path & "Church_Serial.dat")
            ' The file holds the church name, serial and temporary key on its first three lines; a
            ' missing line trims to an empty label.
            church_l.Text = Trim(Fs.ReadLine())
            serial_l.Text = Trim(Fs.ReadLine())
            temp_l.Text = Trim(Fs.ReadLine())
            Fs.Close()
            Fs.Dispose()

            ' The shared key variables change only when the file exists; otherwise they keep their
            ' earlier values.
            key_name = church_l.Text
            key_cd_serial = serial_l.Text
            key_key = temp_l.Text

        End If
    End Sub

    Private Sub btn_Enter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Enter.Click

        Me.Close()

    End Sub

    Private Sub btn_Online_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Online.Click

        ' A value of -1 (Visual Basic True) means online registration already finished, so the
        ' online dialog is not shown.
        If registration_complete = -1 Then

            MsgBox("The 'Online' Registration has successfully been completed; access to this area is no longer available as there is no further need to register this product. Your permanent key will be emailed to you within a week in which you will be able to enter it at the main menu by pressing the 'Registration' button in the toolbar.", MsgBoxStyle.Information, Pc)
            Exit Sub

        End If

        I_Online_Registration.ShowDialog()

    End Sub

    Private Sub btn_web_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_web.Click

        If Developer_Edition = 0 Then On Error Resume Next

        ' The registration address opens in whatever program the system associates with it.
        System.Diagnostics.Process.Start(web_site_registration)

    End Sub

    Private Sub btn_Post_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Post.Click

        If Developer_Edition = 0 Then On Error Resume Next

        K_Post_Registration.ShowDialog()
    End Sub
End Class
