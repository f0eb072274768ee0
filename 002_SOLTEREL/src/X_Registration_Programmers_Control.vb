''' <summary>
''' Lets the user pick an edition mode and write an edition value to the local settings record.
''' Loading the form sets the shared Edition_Mode to 1, and the first three radio buttons set it to
''' 1, 2 and 3 whenever their checked state changes. Buttons 2, 3 and 4 each open
''' Local_Settings\Initial.Rec under Local_Path as file number 1 for binary writing. They overwrite
''' the Single at byte position 1 with Edition_New, Edition_Temporary or Edition_Permanent, so file
''' number 1 must not already be open elsewhere. Only those four bytes change and the rest of the
''' file is kept. Button1 closes the form, and FormClosed disposes it.
''' </summary>
Public Class X_Registration_Programmers_Control

    Private Sub Registration_Programmers_Control_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Registration_Programmers_Control_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Edition_Mode = 1

    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Edition_Mode = 1

    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        Edition_Mode = 2

    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        Edition_Mode = 3

    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim temp2 As Single
        FileOpen(1, Local_Path & "Local_Settings\Initial.Rec", OpenMode.Binary, OpenAccess.Write)
        temp2 = Edition_New
        FilePut(1, temp2, 1)

        FileClose(1)

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim temp2 As Single
        FileOpen(1, Local_Path & "Local_Settings\Initial.Rec", OpenMode.Binary, OpenAccess.Write)
        temp2 = Edition_Temporary
        FilePut(1, temp2, 1)

        FileClose(1)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim temp2 As Single
        FileOpen(1, Local_Path & "Local_Settings\Initial.Rec", OpenMode.Binary, OpenAccess.Write)
        temp2 = Edition_Permanent
        FilePut(1, temp2, 1)

        FileClose(1)

    End Sub
End Class
