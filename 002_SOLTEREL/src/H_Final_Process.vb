''' <summary>
''' Shows the user's registration details at the end of setup, lets them print those details or pick
''' one of three ways to send them, and then lets them leave the form. The church name, serial and
''' temporary key come from shared variables at load. Two private flags track what the user has
''' done: printing sets one, and each registration button sets the other. The Enter button checks
''' both flags and asks for confirmation if either is still 0. It then sets the shared pass1 and
''' closes the form, and FormClosed disposes it.
''' </summary>
Public Class H_Final_Process

    ''' <summary>
    ''' Starts at 0 and becomes -1 as soon as the Web, Online or Post button is clicked. It stays -1
    ''' even if that option is cancelled or fails.
    ''' </summary>
    Private registration As Integer
    ''' <summary>
    ''' Set to -1 at the very start of the print handler, so a print that later fails still counts
    ''' as done.
    ''' </summary>
    Private printing_done As Integer

    Private Sub H_Final_Process_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub Final_Process_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The labels are filled once, on load, from the shared key values.
        church_l.Text = key_name
        serial_l.Text = key_cd_serial
        temp_l.Text = key_key

    End Sub

    Public Sub New()
        ' The scale setup is split around InitializeComponent: one call runs before the designer
        ' controls exist and the other runs after they are built.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub btn_Enter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Enter.Click

        ' Each check prompts on its own. A No to either prompt leaves the form open and pass1
        ' unchanged, and Yes to both prompts lets the user through.
        If printing_done = 0 Then
            If MsgBox("You have not printed out the Registration details. This is very important information, you will require this information for any future instalations or if you are setting up a network of Pastoral Care in which you need to install Pastoral Care on another computer now." & vbCr & vbCr & "Are you sure that you wish to enter Pastoral Care without printing out your registration information?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
        End If

        If registration = 0 Then
            If MsgBox("You have not chosen any method to send us your registration details. To receive your permanent key it is essential that you register with us." & vbCr & vbCr & "Are you sure that you wish to enter Pastoral Care without choosing a registration option?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then Exit Sub
        End If

        ' pass1 is set only on this path. Both confirmation checks must pass before it is reached.
        pass1 = 1

        ' The form has no control box, so this button is its own way out; FormClosed disposes it.
        Me.Close()

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Btn_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Print.Click
        printing_done = -1

        ' Errors are suppressed only when Developer_Edition is 0. In that case CursorFree still
        ' runs after a failed print. Otherwise an error propagates and the busy cursor stays.
        If Developer_Edition = 0 Then On Error Resume Next
        CursorBusy()

        Dim temp As String = ""

        ' The page is one string with lines separated by vbCrLf. The headings and labels are
        ' wrapped in <B> tags before the text goes to TextPrint.
        temp += " " + vbCrLf
        temp += "                   <B>" + Pc + " Registration Information</B>" + vbCrLf
        temp += vbCrLf
        temp += "<B>Serial Number : </B>" + key_cd_serial + vbCrLf
        temp += "<B>Church Engraved Name : </B>" + key_name + vbCrLf
        temp += "<B>Temporary Registration Key : </B>" + key_key + vbCrLf
        temp += vbCrLf
        temp += "This Registration information is to be kept in a safe place." + vbCrLf
        temp += vbCrLf
        temp += "Currently Pastoral Care has been registered with a temporary registration key, this will allow up to 50 sessions with Pastoral Care until you receive the permanent registration key. To receive the permanent registration key EvtaNix needs to receive your church registration details, from where this page was printed three options are provided to send the required information, Online Registration (recommended), Web Registration & Post Registration." + vbCrLf
        temp += vbCrLf
        temp += "Once we receive the registration details a permanent registration key will be sent, usually within a week, ample entries have been made to enter the program if it is a little longer. This permanent key, once received, is entered by pressing the ‘Registration’ button at the main menu." + vbCrLf
        temp += vbCrLf
        temp += "If you are installing up Pastoral Care on multiple computers within your church then once each program is installed and run an option will be given to choose ‘Enter Existing Registration’  choose this option and enter the above temporary registration details to activate the program until you receive the permanent registration key." + vbCrLf
        temp += vbCrLf
        temp += "To access our registration page on the Internet if you choose not to register the program at this time go to the following web site when you are ready to register -" + vbCrLf + vbCrLf
        temp += "<B>      'www.church-registration.example/support/registration/’</B>" + vbCrLf
        ' The font is set on the TextPrint object before Print is called.
        Dim x As New TextPrint(temp)
        x.Font = New System.Drawing.Font("Times New Roman", 12)
        x.Print()

        CursorFree()

    End Sub

    Private Sub btn_web_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_web.Click
        If Developer_Edition = 0 Then On Error Resume Next

        ' The flag is set before the browser is launched, so a failed launch still counts as a
        ' chosen option.
        registration = -1
        System.Diagnostics.Process.Start(web_site_registration)

    End Sub

    Private Sub btn_Online_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Online.Click
        registration = -1

        ' When registration_complete is -1 the dialog is not opened. The flag above is already -1,
        ' so the Enter button will not warn about a missing option.
        If registration_complete = -1 Then
            MsgBox("The 'Online' Registration has successfully been completed; access to this area is no longer available as there is no further need to register this product. Your permanent key will be emailed to you within a week in which you will be able to enter it at the main menu by pressing the 'Registration' button in the toolbar.", MsgBoxStyle.Information, Pc) : Exit Sub
        End If

        I_Online_Registration.ShowDialog()

    End Sub

    Private Sub btn_Post_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Post.Click
        If Developer_Edition = 0 Then On Error Resume Next

        registration = -1
        ' The post form is shown modally, so this form waits until it closes.
        K_Post_Registration.ShowDialog()

    End Sub
End Class
