''' <summary>
''' A modal dialog lets a pickup person enter a PIN, which is looked up first in the online parent
''' table and then in the offline one. On a match the form stores the adult id in pass2, the source
''' table in pass3 (1 online, 2 offline), the direction in pass4 (1 drop off, 2 pickup) and the
''' online person_id in pass5, then closes. The In and Out radio buttons relabel the owning
''' B_Sign_Control, but only after the Shown handler has set loaded, so the selection made during
''' Load never reaches the owner. The form disposes itself on closing, so each use needs a new
''' instance.
''' </summary>
Public Class E_Sign_PIN_Pickup
    ''' <summary>
    ''' Stays 0 until the first Shown event, then is -1; the In/Out handlers do nothing while it is
    ''' 0.
    ''' </summary>
    Dim loaded As Integer
    Private Sub Btn_Admin_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Admin.Click
        Pin_Text.Focus()
        If Sign_Pin_Admin_Active = 0 Then
            Sign_Admin_Password.ShowDialog()
            ' When pass1 is -1 after the password dialog, the masking of the PIN box is left
            ' unchanged.
            If pass1 = -1 Then Exit Sub
        Else
            Sign_Admin_Cancel.ShowDialog()
        End If
        Set_Admin_level()
    End Sub

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        pass1 = -1
        Me.Close()
    End Sub
    Sub Set_Admin_level()
        ' When admin is active (-1) the PIN shows in clear text; otherwise each character is
        ' masked with an asterisk.
        If Sign_Pin_Admin_Active = -1 Then
            Pin_Text.PasswordChar = ""
        Else
            Pin_Text.PasswordChar = "*"
        End If
    End Sub

    Private Sub Pin_Text_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Pin_Text.KeyDown
        ' Key code 13 is Enter; suppressing the key press keeps the text box from handling it
        ' after the PIN is processed.
        If e.KeyCode = 13 Then
            e.SuppressKeyPress = True
            process_PIN()
        End If
    End Sub

    Private Sub Pin_Text_TextChanged(sender As System.Object, e As System.EventArgs) Handles Pin_Text.TextChanged
        If Len(Trim(Pin_Text.Text)) > 0 Then
            Btn_Process.Enabled = True
        Else
            Btn_Process.Enabled = False
        End If
    End Sub
    Sub process_PIN()
        ' Reset first, so an offline match or a failed lookup leaves pass5 at 0.
        pass5 = 0
        Dim Entered_Pin As String = UCase(Trim(Pin_Text.Text))
        'Now that we have a entry string, lets check for a 'No Entry' (Return)
        If Len(Entered_Pin) = 0 Then
            MsgBox("Nothing has been entered yet." & Carriage_R_D & "Please request the Pickup Person to enter their P.I.N.", MsgBoxStyle.Information, Pc)
            Pin_Text.Focus()
            Exit Sub
        End If

        'First check the Db for the entered pin      
        Dim Safe_Pin As String = Replace(Entered_Pin, """", """""")
        Dim Found As Integer
        Dim f_Type As Integer
        ' Double quotes in the PIN are doubled above so the value stays inside the quoted literal;
        ' for example, AB"C is sent as AB""C.
        OpenSV("SELECT * FROM [Tbl_Sign_Parent_Online] Where [PIN] =""" & Safe_Pin & """;")
        ' MaxRowSV is -1 when no row matched; on a match only the first row (index 0) is read.
        If MaxRowSV > -1 Then
            Found = -1
            f_Type = 1
            pass5 = ViewSV("person_id", 0)
        End If
        ' Found starts at 0, so the offline table is queried only when the online one had no
        ' match.
        If Found = 0 Then
            OpenSV("SELECT * FROM [Tbl_Sign_Parent_Offline] Where [PIN] =""" & Safe_Pin & """;")
            If MaxRowSV > -1 Then
                Found = -1
                f_Type = 2
            End If
        End If
        If Found = 0 Then 'No entry found yet.
            MsgBox("The Entered P.I.N. is Incorrect." & Carriage_R_D & "Please request the Pickup Person to enter the P.I.N. again", MsgBoxStyle.Critical, Pc)
            Pin_Text.Text = ""
            Pin_Text.Focus()
            Exit Sub
        End If

        ' Adult_Id comes from whichever query ran last, which is the table that matched.
        pass2 = ViewSV("Adult_Id", 0)
        pass3 = f_Type
        ' These values mirror the Pickup_Mode values the radio handlers set on the owner.
        If Opn_In.Checked = True Then
            pass4 = 1
        Else
            pass4 = 2
        End If
        Me.Close()
    End Sub
    Private Sub Btn_Process_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Process.Click
        process_PIN()
    End Sub

    Private Sub Sign_in_by_PIN_Pickup_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Public Sub New()
        ' Scale settings are applied both before and after the designer controls are built.
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Sign_in_by_PIN_Pickup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pass30 = 0

        If Sign_in_Out_Memory = -1 Then
            Opn_out.Checked = True
        End If
        ' The final selection depends on pass2 alone: 1 checks In, and any other value checks Out.
        If pass2 = 1 Then
            Opn_In.Checked = True
        Else
            Opn_out.Checked = True
        End If

    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Opn_In.CheckedChanged
        ' This runs when Opn_In is unchecked as well as checked, because it never tests Checked.
        If loaded = 0 Then Exit Sub
        Sign_in_Out_Memory = 0
        Pin_Text.Focus()
        ' The owner must be a B_Sign_Control; otherwise CType throws.
        Dim My_Owner As B_Sign_Control = CType(Owner, B_Sign_Control)
        My_Owner.Label_Mode.Text = "Drop Off Mode"
        My_Owner.btn_Accept.Text = "Commit" & Carriage_R & "Drop Off's"
        My_Owner.In_Out_Label.Text = "Time In"
        My_Owner.Students.Columns(0).HeaderText = "Sign In"
        My_Owner.Pickup_Mode = 1
        My_Owner.Reset_Sign_in_Out_Time()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles Opn_out.CheckedChanged
        If loaded = 0 Then Exit Sub
        Sign_in_Out_Memory = -1
        Pin_Text.Focus()
        Dim My_Owner As B_Sign_Control = CType(Owner, B_Sign_Control)
        My_Owner.Label_Mode.Text = "Pickup Mode"
        My_Owner.btn_Accept.Text = "Commit" & Carriage_R & "Pickup's"
        My_Owner.In_Out_Label.Text = "Time Out"
        My_Owner.Students.Columns(0).HeaderText = "Sign Out"
        My_Owner.Pickup_Mode = 2
        My_Owner.Reset_Sign_in_Out_Time()
    End Sub

    Private Sub Sign_in_by_PIN_Pickup_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Guards against a second Shown event so the owner label is set only once.
        If loaded = -1 Then Exit Sub
        loaded = -1
        Dim My_Owner As B_Sign_Control = CType(Owner, B_Sign_Control)
        If Opn_In.Checked Then
            My_Owner.Label_Mode.Text = "Drop Off Mode"
        Else
            My_Owner.Label_Mode.Text = "Pickup Mode"
        End If
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub RadioButton2_CheckedChanged_1(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        ' pass30 is set to -1 to show the form closed through an entry-mode choice; Load resets it
        ' to 0.
        pass30 = -1
        Class_Entry_Mode = 1
        Dim My_Owner As B_Sign_Control = CType(Owner, B_Sign_Control)
        My_Owner.Btn_Reenter.Image = My.Resources.Resources.Scanner
        My_Owner.Btn_Reenter.Text = "Re Enter" & Carriage_R & "Scanner"
        Me.Close()
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        pass30 = -1
        ' Same as the other entry-mode button except that Class_Entry_Mode becomes 2.
        Class_Entry_Mode = 2
        Dim My_Owner As B_Sign_Control = CType(Owner, B_Sign_Control)
        My_Owner.Btn_Reenter.Image = My.Resources.Resources.Scanner
        My_Owner.Btn_Reenter.Text = "Re Enter" & Carriage_R & "Scanner"
        Me.Close()
    End Sub

    Private Sub RadioButton1_CheckedChanged_1(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged

    End Sub


End Class
