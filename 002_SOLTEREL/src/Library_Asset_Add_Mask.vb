Public Class Library_Asset_Add_Mask

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click

        'Set the relevant pass flag to show the mask state when re-opening Asset Add
        pass1 = mask_Author.Checked
        ' pass2 covers both asset type and loan period, since one checkbox masks the pair.
        pass2 = mask_Type.Checked
        pass3 = mask_comment.Checked
        pass4 = mask_category.Checked
        pass5 = mask_isbn.Checked
        pass6 = mask_Title.Checked
        pass7 = mask_Status.Checked

        ' Shutdown and go back
        Me.Close()

    End Sub

    Private Sub mask_Type_CheckedChanged(sender As Object, e As EventArgs) Handles mask_Type.CheckedChanged

    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before InitializeComponent, while the form has no controls yet;
    ''' Scale_Mode_Rescale_Set runs after, once they exist.
    ''' </summary>
    Sub New()

        '---------------------------------
        '    Auto Scaling Code - Start
        Common_Scaling.Scale_Mode_Auto_Set(Me)


        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        '---------------------------------

        '    Auto Scaling Code - End
        '---------------------------------
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub

    Private Sub Library_Asset_Add_Mask_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub
End Class
