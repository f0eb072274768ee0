''' <summary>
''' Shows a menu of buttons, each of which selects a numbered program area and closes the form so
''' the caller can read the choice from the shared pass2 value. Every click handler passes a fixed
''' code to jump_Program, which refuses the code of the area already open and otherwise stores it in
''' pass2 before closing. The exit button closes without touching pass2 and sets pass1 to -1
''' instead, while Load puts Startup_Shutdown.pass1 back to 0 and lays each back label behind its
''' button. Closing always disposes the form, so each showing needs a new instance.
''' </summary>
Public Class Navigate
    Private Sub Navigate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing here releases the form as soon as it closes, so the instance cannot be shown
        ' again afterwards.
        Dispose()
    End Sub

    Sub New()

        ' The auto-scale call runs before InitializeComponent creates the controls and the rescale
        ' call runs after it, so any new constructor code must keep InitializeComponent between
        ' the two.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        '' you may add additional contructor code here 
        InitializeComponent()

        ' this is the section that you will add to all forms that you would like to have Autoscaling 
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Navigate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each showing starts with pass1 at 0, so a -1 left by an earlier exit does not carry
        ' over.
        Startup_Shutdown.pass1 = 0
        ' Load runs after the constructor has rescaled the form, so the labels follow the buttons'
        ' final sizes and positions; each button is paired with its own back label.
        set_up_label(Me.btn_Main, Back1)

        set_up_label(Me.Btn_add_Family, back2)
        set_up_label(Me.btn_Search, back3)

        set_up_label(Me.btn_Email, back4)
        set_up_label(Me.Sms_Manager, back5)
        set_up_label(Me.btn_School_year, back6)
        set_up_label(Me.Btn_Group_History, back7)
        set_up_label(Me.btn_Export, back8)

        set_up_label(Me.Btn_Visitation, back9)

        set_up_label(Me.Btn_Tagging, back10)

        set_up_label(Me.Btn_People_to_Group, back11)


        set_up_label(Me.Btn_report_Viewer, back12)

        set_up_label(Me.Btn_custom_reports, back13)

        set_up_label(Me.Btn_Create_Directory, back14)

        set_up_label(Me.btn_create_reports, back15)


        set_up_label(Me.Btn_Letter, back16)

        set_up_label(Me.btn_Roll, back17)
        set_up_label(Me.btn_Finance, back18)

        set_up_label(Me.btn_Weekly, back19)
        set_up_label(Me.Btn_Rosters, back20)

        set_up_label(Me.btn_Careplus, back21)
        set_up_label(Me.Btn_Library, back22)
        set_up_label(Me.btn_Group_to_Group, back23)
        set_up_label(Me.btn_Dashboard, back24)
        set_up_label(Me.Btn_Registry, back25)

        set_up_label(Me.btn_Venue, back26)
        set_up_label(Me.Btn_Smartphone, back27)
        set_up_label(Me.btn_sign, back28)
        set_up_label(Me.btn_compliance, back29)
        set_up_label(Me.btn_discipleship, back30)
        set_up_label(Me.btn_portrait, back31)
    End Sub

    ''' <summary>
    ''' Gives the label the button's size and moves it 5 pixels right and down. For example, a 120
    ''' by 30 button at Left 100, Top 40 gives a 120 by 30 label at Left 105, Top 45. Top and Left
    ''' are relative to each control's parent, so the offset only lines up when both share a
    ''' container.
    ''' </summary>
    Public Sub set_up_label(ByVal btn As Button, ByVal LabelX As Label)

        LabelX.Width = btn.Width
        LabelX.Height = btn.Height

        LabelX.Top = btn.Top + 5
        LabelX.Left = btn.Left + 5
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' -1 marks a plain exit, as distinct from choosing an area, which leaves pass1 at 0.
        pass1 = -1
        Close()
    End Sub

    Private Sub btn_Email_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Email.Click
        jump_Program(11)
    End Sub
    Sub jump_Program(ByVal ps As Integer)

        ' Codes 1 and 2 are both refused while pass2 is 1, so area 1 blocks both entries. When
        ' pass2 is 2, code 1 passes this check and only code 2 is caught by the next one.
        If (ps = 1 Or ps = 2) And pass2 = 1 Then
            MsgBox("Unable to 'Navigate' to this area of Pastoral Care as you are already in this area", vbInformation, Pc)
            Exit Sub
        End If
        ' General rule: asking for the area already recorded in pass2 shows a message titled with
        ' Pc and leaves both the form and pass2 unchanged.
        If ps = pass2 Then
            MsgBox("Unable to 'Navigate' to this area of Pastoral Care as you are already in this area", vbInformation, Pc)
            Exit Sub
        End If
        Me.Close()
        ' pass2 carries the chosen code out of the form, and the caller reads it after the form
        ' has closed.
        pass2 = ps
        Me.Close()
    End Sub

    Private Sub Sms_Manager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sms_Manager.Click

        jump_Program(10)

    End Sub

    Private Sub Btn_add_Family_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_add_Family.Click

        jump_Program(1)

    End Sub

    Private Sub btn_Main_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Main.Click

        ' The main area uses -1, so it is refused when pass2 is already -1.
        jump_Program(-1)

    End Sub

    Private Sub btn_Search_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Search.Click
        jump_Program(2)
    End Sub

    Private Sub Navigate_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focusing the main button on show lets Enter or Space go straight back to the main area.
        btn_Main.Focus()
    End Sub

    Private Sub btn_School_year_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_School_year.Click
        jump_Program(16)
    End Sub

    Private Sub Btn_Group_History_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Group_History.Click
        jump_Program(20)
    End Sub

    Private Sub btn_Export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Export.Click
        jump_Program(21)
    End Sub

    Private Sub Btn_Visitation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Visitation.Click
        jump_Program(18)
    End Sub

    Private Sub Btn_Tagging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Tagging.Click
        jump_Program(15)
    End Sub

    ''' <summary>
    ''' The handler name does not match the button it handles; the People to Group button sends code
    ''' 14.
    ''' </summary>
    Private Sub Btn_Data_Analysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_People_to_Group.Click
        jump_Program(14)
    End Sub

    Private Sub Btn_report_Viewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_report_Viewer.Click
        jump_Program(13)
    End Sub

    ''' <summary>
    ''' The custom reports button sends 22, while the create reports button below sends 9, so the
    ''' codes do not follow the handler names.
    ''' </summary>
    Private Sub Btn_create_Reports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_custom_reports.Click
        jump_Program(22)
    End Sub

    Private Sub Btn_Create_Directory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Create_Directory.Click
        jump_Program(17)
    End Sub

    Private Sub btn_create_reports_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_create_reports.Click
        jump_Program(9)
    End Sub

    Private Sub Btn_Letter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Letter.Click
        jump_Program(23)
    End Sub

    Private Sub btn_Roll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Roll.Click
        jump_Program(3)
    End Sub

    Private Sub btn_Finance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Finance.Click
        jump_Program(4)
    End Sub

    Private Sub btn_Weekly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Weekly.Click
        jump_Program(5)
    End Sub

    Private Sub Btn_Rosters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Rosters.Click
        jump_Program(6)
    End Sub

    Private Sub btn_Careplus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Careplus.Click
        jump_Program(7)
    End Sub

    Private Sub Btn_Library_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Library.Click
        jump_Program(8)
    End Sub


    Private Sub btn_Group_to_Group_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Group_to_Group.Click
        jump_Program(12)
    End Sub

    Private Sub btn_Dashboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Dashboard.Click
        jump_Program(25)
    End Sub

    Private Sub Btn_Registry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Registry.Click
        jump_Program(24)
    End Sub

    Private Sub Btn_Smartphone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Smartphone.Click
        jump_Program(26)
    End Sub

    Private Sub btn_Venue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Venue.Click
        jump_Program(27)
    End Sub

    Private Sub btn_compliance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_compliance.Click
        ' The compliance button sends 30 and the sign button below sends 29, so the order of
        ' handlers does not follow the order of codes.
        jump_Program(30)
    End Sub

    Private Sub btn_sign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sign.Click
        jump_Program(29)
    End Sub

    Private Sub btn_discipleship_Click(sender As Object, e As EventArgs) Handles btn_discipleship.Click
        jump_Program(31)
    End Sub

    Private Sub btn_portrait_Click(sender As Object, e As EventArgs) Handles btn_portrait.Click
        ' 32 is the highest code this form sends.
        jump_Program(32)
    End Sub
End Class
