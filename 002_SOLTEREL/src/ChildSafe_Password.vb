' Gates entry to Child Safe with a password matched against rows of the security table. Load turns
' each row into a Users item holding a name, a one-based code, a password and twelve permission
' flags. A match copies that user's flags into Global_pass1, sets PassA, writes a timestamped
' archive row and sets pass1 to -1 before closing. A miss counts an attempt and clears the box.
Imports VB = Microsoft.VisualBasic
Public Class ChildSafe_Password
    Dim attempts As Integer
    Dim user_name As String
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub CarePlus_Password_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' pass1 starts at 0 and is set to -1 only after a matching password, so code that reads it
        ' after the form closes can tell whether access was granted.
        pass1 = 0
        load_security()
    End Sub
    Sub load_security()

        Dim staff_code As Integer
        Dim staff_name As String
        Dim user_password As String

        OpenSV("tbl_careplus_security")
        ' Runs 0 To MaxRowSV inclusive; staff_code is the row position plus one, so row 0 becomes
        ' code 1.
        For x = 0 To MaxRowSV
            staff_code = x + 1
            staff_name = ViewSV("user_name", x)
            user_password = ViewSV("user_password", x)
            ' Declared inside the loop so each item gets its own twelve-slot array (0 to 11);
            ' slots follow column meaning rather than column order, e.g. authority goes to 5 and
            ' available6 to 6.
            Dim applications(11) As Integer
            applications(0) = ViewSV("available1", x)
            applications(1) = ViewSV("available2", x)
            applications(2) = ViewSV("available3", x)
            applications(3) = ViewSV("available4", x)
            applications(4) = ViewSV("available5", x)
            applications(6) = ViewSV("available6", x)
            applications(8) = ViewSV("document", x)
            applications(9) = ViewSV("schedule", x)
            applications(7) = ViewSV("remove", x)
            applications(11) = ViewSV("Application", x)
            applications(10) = ViewSV("audit_remove", x)
            applications(5) = ViewSV("authority", x)

            Users.Items.Add(New CarePlus_Setup_Module.Careplus_Security_ItemData(staff_name, staff_code, user_password, applications))
        Next x


    End Sub

    Private Sub btn_Enter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Enter.Click

        Dim chk_user As String = ""
        Dim pass As Integer
        ' A blank or whitespace-only entry is rejected here without counting as an attempt.
        If Len(Trim(passwrd.Text)) = 0 Then
            pass = MsgBox("Please enter your Child Safe Password to gain access to Child Safe. Passwords are setup in the Child Safe setup area located on the setup tab at the main menu.", MsgBoxStyle.Information, Pc)
            passwrd.Focus()
            Exit Sub
        End If
        Dim result As Integer = 0
        ' Trimmed and upper-cased, and the stored value is upper-cased at the comparison below, so
        ' matching ignores case and surrounding spaces.
        Dim password As String = UCase(Trim(passwrd.Text))

        For pass = 0 To Users.Items.Count - 1
            Call Security_Careplus_String_Array(Users, chk_user, pass)
            If UCase(chk_user) = password Then
                result = -1
                ' Resized to the same twelve slots each item carries before the matched user's
                ' flags are copied in.
                ReDim Global_pass1(11) ' RESET THE ARRAY BOUNDARY
                Call Security_Careplus_Integer_Array(Users, Global_pass1, pass)
                user_name = Users.Items.Item(pass).ToString
                PassA = user_name
                update_careplus_archive()
                Exit For
            End If
        Next
        If result = 0 Then
            ' attempts is checked before it is incremented, so four failures are counted and the
            ' fifth wrong entry closes the form.
            If attempts = 4 Then
                pass = MsgBox("Only four attempts with a password are allowed to enter Child Safe", MsgBoxStyle.Information, Pc)
                passwrd.Text = ""
                Me.Close()
                Exit Sub
            End If
            attempts = attempts + 1
            pass = MsgBox("An incorrect Child Safe Password has been entered, Passwords for Child Safe are setup in the Child Safe set area, located by choosing the setup tab at the main menu.", MsgBoxStyle.Information, Pc)
            passwrd.Text = ""
            Exit Sub
        End If

        pass1 = -1
        Me.Close()

    End Sub

    Private Sub passwrd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles passwrd.KeyDown
        If e.KeyCode = Keys.Enter Then
            btn_Enter.PerformClick()
        End If
    End Sub

    Sub update_careplus_archive()
        ' Errors are skipped, so a failed archive write does not stop the login from completing.
        On Error Resume Next

        Dim this_unique_id As Integer
        Dim this_unique_result As Integer = 0
        ' A zero result means no id was obtained; then no archive row is written and
        ' careplus_security_memory keeps its previous value.
        this_unique_result = get_unique_id(this_unique_id, 49)
        If this_unique_result = 0 Then Exit Sub
        ' *****************************************
        ' * History Child Safe
        ' *****************************************

        OpenSE("tbl_careplus_security_archive")
        Call AddRowSE()
        RowDataSE("user_name", user_name)
        RowDataSE("entered", Now())
        RowDataSE("security_id", this_unique_id)
        Call UpdateRowSE()
        SaveSE()
        careplus_security_memory = this_unique_id

        ' The same user name and id also go to the cloud update when cloud mode is on.
        If Cloud_Active = True Then
            Call Create_Cloud_CarePlus_Security_Update(1, user_name, this_unique_id)
        End If
    End Sub

    Private Sub Users_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Users.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub CarePlus_Password_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Checked in Shown because Load has already filled Users; an empty list means no password
        ' can match, so the form closes at once.
        If Users.Items.Count = 0 Then
            MsgBox("Currently no Passwords have been configured for Child Safe in the Child Safe setup area." & Carriage_R_D & "Please return to the Main Menu, then choose the Setup option and enter the Child Safe setup area to add a password." & Carriage_R_D & "Because of the sensitive nature of the material stored in the Child Safe program a further level of security is required.", MsgBoxStyle.Information, Pc)
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub passwrd_TextChanged(sender As Object, e As EventArgs) Handles passwrd.TextChanged

    End Sub
    Private Sub ChildSafe_Password_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' once the dialog ends: Mono fails a dialog disposed in Load or Shown
    End Sub
End Class
