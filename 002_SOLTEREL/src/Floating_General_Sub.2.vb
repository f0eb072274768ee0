Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Floating_General_Sub
    Inherits GrapeCity.ActiveReports.SectionReport


    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If Startup_Shutdown.Custom_Floating_Deactive_Sub = -1 Then
            '24/07/07
            'setting height to 0 goes to inactive mode
            '===========================================
            If Me.GroupHeader1.Height > 0 Then
                ' only nonzero height is saved, so later formats while hidden keep the stored
                ' value
                Group_Height_memory = Me.GroupHeader1.Height
            End If


            ' otherwise the header grows back to fit its controls
            Me.GroupHeader1.CanGrow = False

            Me.GroupHeader1.Height = 0
            '===========================================
        Else
            If Group_Height_memory > 0 Then
                Me.GroupHeader1.Height = Group_Height_memory
                ' cleared so restore happens once per hide
                Group_Height_memory = 0
            End If

            Me.GroupHeader1.CanGrow = True
        End If
    End Sub

End Class
