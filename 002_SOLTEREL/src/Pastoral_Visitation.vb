' Shows a saved preview image for the selected report when the form is activated, and on closing
' tears down the pre-flight helper windows, releases the visitation network lock and returns to
' the main menu. Activation reloads the preview only when the shared flag Report_Preview_Activated
' has been set to -1. Scaling is set up on either side of designer initialisation.
Partial Public Class Pastoral_Visitation
    Inherits System.Windows.Forms.Form

    Private WithEvents Team_member As System.Windows.Forms.DataGridView
    Private WithEvents Visit_people As System.Windows.Forms.DataGridView

    Private Sub Pastoral_Visitation_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' A value of -1 is a one-shot request: resetting it to 0 makes later activations skip the
        ' reload until something sets -1 again.
        If Report_Preview_Activated = -1 Then
            Report_Preview_Activated = 0
            Dim Preview_file_name_user As String = Preview_Path_User & Selected_report_To_run & ".Rjg"
            ' The user's own preview file wins, and the shared Preview_Path copy is only tried
            ' when it is absent.
            If IO.File.Exists(Preview_file_name_user) = False Then
                Preview_file_name_user = Preview_Path & Selected_report_To_run & ".Rjg"
            End If
            If IO.File.Exists(Preview_file_name_user) = True Then
                ' The old image is kept and disposed only after the new one is assigned, so the
                ' control never shows a disposed image.
                Dim Old_image As System.Drawing.Image = Preview_Report.Image
                Preview_Report.Image = Gdip_GetImageFromFile(Preview_file_name_user)
                If Old_image IsNot Nothing Then Old_image.Dispose()

                '--- add a preview of the report---
                Preview_cover.Visible = False
                Preview_Report.Visible = True
                Preview_Background.Visible = True
            Else
                ' With no preview file in either folder, the cover is shown in place of the
                ' preview.
                Preview_cover.Visible = True
                Preview_Report.Visible = False
                Preview_Background.Visible = False
            End If
        End If
    End Sub

    Private Sub School_Year_Manager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        'Called when form is closing
        '---------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        Try
            Close_Pre_flight_windows()
            Network_Lock_Remove(Network_Resource.Family_Visitation_Activities)

            Return_To_Main_Menu(Me)

        Catch ex As Exception
            Dim err_description As String = ""
            err("visitation unload", ex, err_description, 0)
        End Try
    End Sub

    Sub Close_Pre_flight_windows()
        ' Each Dispose still runs when an earlier one raises an error, so one failing window
        ' cannot stop the rest.
        On Error Resume Next
        Pre_Flight_Families_with_Request.Dispose()
        Pre_Flight_Under_Target.Dispose()
        Pre_Flight_Visit_Stats.Dispose()
        Pre_Flight_Team_Members.Dispose()
        Pre_Flight_History1.Dispose()
        Pre_Flight_History2.Dispose()
        Pre_Flight_Request1.Dispose()
        Pre_Flight_Request2.Dispose()
        Pre_Flight_Request3.Dispose()
        Pre_Flight_History2.Dispose()
        Visitation_Load_Setup.Dispose()


    End Sub

    Private Sub School_Year_Manager_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    Public Sub New()

        ' Auto scaling is set before InitializeComponent, and rescaling is applied only after the
        ' designer has built the controls.
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)

    End Sub

End Class
