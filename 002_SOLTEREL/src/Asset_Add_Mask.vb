''' <summary>
''' Dialog of nine checkboxes whose checked states are copied into pass1 through pass9 when the
''' close button is clicked.
''' </summary>
Public Class Asset_Add_Mask

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        ' Each checkbox maps to a fixed pass variable, from mask_Category to pass1 through
        ' Mask_Image to pass9, so the assignment order must match.
        pass1 = mask_Category.Checked
        pass2 = mask_Status.Checked
        pass3 = mask_Location.Checked
        pass4 = mask_Used_By.Checked
        pass5 = mask_Acquisition.Checked
        pass6 = mask_Warranty.Checked
        pass7 = mask_compliance.Checked
        pass8 = Mask_Notes.Checked
        pass9 = Mask_Image.Checked


        Me.Close()

    End Sub

    Private Sub mask_Type_CheckedChanged(sender As Object, e As EventArgs) Handles mask_Acquisition.CheckedChanged

    End Sub

    Sub New()

        ' Scale_Mode_Auto_Set runs before InitializeComponent and Scale_Mode_Rescale_Set after it,
        ' so the designer's controls are created between the two scaling calls.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Library_Asset_Add_Mask_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
