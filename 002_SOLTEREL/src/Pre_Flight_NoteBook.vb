''' <summary>
''' Dialog that writes the three notebook check boxes into shared flags on OK, as -1 (the VB True
''' value) or 0, and sets pass2 to -1 on Cancel.
''' </summary>
Public Class Pre_Flight_NoteBook


    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass2 = -1
        Me.Close()
    End Sub
    Public Sub New()

        ' This call is required by the designer.


        Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        ' Scaling is set up on both sides of InitializeComponent, before the designer builds the
        ' controls and again after.
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Pre_Flight_NoteBook_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets this shared flag to -1 when the form loads; no code in this form clears it.
        Pre_Flight_NoteBook_active = -1
    End Sub

    Private Sub Btn_ok_Click(sender As Object, e As EventArgs) Handles Btn_ok.Click

        If notebook_general.Checked = True Then
            notebook_general_notes = -1
        Else
            notebook_general_notes = 0
        End If
        If notebook_visitation.Checked = True Then
            notebook_visitation_notes = -1
        Else
            notebook_visitation_notes = 0
        End If
        If Notebook_Personal.Checked = True Then
            notebook_personal_notes = -1
        Else
            notebook_personal_notes = 0
        End If
        Me.Close()

    End Sub
End Class
