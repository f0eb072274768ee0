''' <summary>
''' A dialog whose check boxes mirror the shared flags Shadow_Db, Shadow_Portrait and Shadow_Notes.
''' Load copies the flags into the boxes, and each box's CheckedChanged handler writes its flag back
''' and sets pass1 to -1.
''' </summary>
Public Class Networking_Shadow
    Private Sub Networking_Shadow_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub
    ''' <summary>
    ''' Auto scaling is set before the designer builds the controls, and rescaling is applied after
    ''' they exist.
    ''' </summary>
    Sub New()
        SOLTEREL.Common_Scaling.Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SOLTEREL.Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Networking_Shadow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' -1 is Visual Basic's numeric True. Checking a box here raises its CheckedChanged
        ' handler, so any flag already on also sets pass1 to -1 during Load.
        If Shadow_Db = -1 Then shadow.Checked = True
        If Shadow_Portrait = -1 Then O_Portraits.Checked = True
        If Shadow_Notes = -1 Then O_Notes.Checked = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub O_Portraits_CheckedChanged(sender As Object, e As EventArgs) Handles O_Portraits.CheckedChanged
        ' A checked box stores True, which becomes -1 in a numeric flag and matches the test in
        ' Load.
        Shadow_Portrait = O_Portraits.Checked

        pass1 = -1
    End Sub

    Private Sub O_Notes_CheckedChanged(sender As Object, e As EventArgs) Handles O_Notes.CheckedChanged
        Shadow_Notes = O_Notes.Checked

        pass1 = -1
    End Sub

    Private Sub shadow_CheckedChanged(sender As Object, e As EventArgs) Handles shadow.CheckedChanged
        pass1 = -1

        ' Unchecking only disables the portrait and notes boxes, so their flags keep their last
        ' values.
        If shadow.Checked = True Then
            Shadow_Db = -1
            O_Notes.Enabled = True
            O_Portraits.Enabled = True
        Else
            Shadow_Db = 0
            O_Notes.Enabled = False
            O_Portraits.Enabled = False
        End If

    End Sub

End Class
