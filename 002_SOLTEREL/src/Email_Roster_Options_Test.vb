''' <summary>
''' Lets the user open roster, team and contact setup sub-dialogs before processing, and shows each
''' area's state through button images chosen from shared flags. On load it resets pass1 to 0 and
''' picks each image from Roster_Setup_Active, Roster_Contact_Active and Roster_Team_Active. After a
''' sub-dialog closes, the handler rereads the flag that dialog may have changed. Cancel sets pass1
''' to -1, and Process sets Roster_Email_Add_church_roster to -1; both then close the form, leaving
''' the outcome in those shared values.
''' </summary>
Public Class Email_Roster_Options_Test

    Private Sub Email_Roster_Options_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Email_Roster_Options_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, CType(Me.Tag, String))
    End Sub

    ''' <summary>
    ''' Scale mode is set before InitializeComponent and rescaling after it, so designer sizes are
    ''' adjusted once the controls exist.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Email_Roster_Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadHelp(Me)

        ' pass1 starts at 0 on every load, and only Cancel changes it to -1.
        pass1 = 0

        If Roster_Setup_Active = -1 Then
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_Active
        Else
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_None
        End If

        If Roster_Contact_Active = 0 Then
            Btn_Contact.Image = My.Resources.Contact_Phone
        Else
            Btn_Contact.Image = My.Resources.Contact_Phone_Active
        End If

        If Roster_Team_Active = -1 Then
            Btn_Team_Setup.Image = My.Resources.Team_Setup_Active
        Else
            Btn_Team_Setup.Image = My.Resources.Team_Setup_None
        End If
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles btn_Cancel.Click

        pass1 = -1

        Me.Close()
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click

        LoadHelpButton(CType(Me.Tag, String))

    End Sub

    Private Sub Btn_Roster_Setup_Click(sender As Object, e As EventArgs) Handles btn_Roster_Setup.Click

        ' The flag is cleared first, so the image shows active only if the dialog sets the flag
        ' nonzero again.
        Roster_Setup_Active = 0

        Pre_Flight_Roster_Setup.ShowDialog()

        If Roster_Setup_Active = 0 Then
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_None
        Else
            btn_Roster_Setup.Image = My.Resources.Roster_Setup_Active
        End If
    End Sub

    Private Sub Btn_Process_Click(sender As Object, e As EventArgs) Handles btn_Process.Click
        Roster_Email_Add_church_roster = -1
        Me.Close()

    End Sub

    Private Sub Btn_Team_Setup_Click(sender As Object, e As EventArgs) Handles Btn_Team_Setup.Click

        ' The flag is cleared first, so any value other than 0 after the dialog means the team
        ' setup was made active.
        Roster_Team_Active = 0

        Pre_Flight_Roster_Team_Setup.ShowDialog()

        If Roster_Team_Active = 0 Then
            Btn_Team_Setup.Image = My.Resources.Team_Setup_None
        Else
            Btn_Team_Setup.Image = My.Resources.Team_Setup_Active
        End If
    End Sub

    Private Sub Btn_Contact_Click(sender As Object, e As EventArgs) Handles Btn_Contact.Click
        ' Unlike the other two setup buttons, the contact flag is not cleared first, so its
        ' previous value stands unless the dialog changes it.
        Pre_Flight_Roster_Contact_Setup.ShowDialog()

        If Roster_Contact_Active = 0 Then
            Btn_Contact.Image = My.Resources.Contact_Phone
        Else
            Btn_Contact.Image = My.Resources.Contact_Phone_Active
        End If

    End Sub

End Class
