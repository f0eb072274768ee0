''' <summary>
''' Displays one portrait or asset image, loaded by load_portrait from PassB into Family_Portrait.
''' The value "Asset_Portrait" in PassA replaces the title, while any other non-empty PassA is
''' rewritten in place with parentheses and appended, so "abc" gives "&lt;title&gt; (abc)". Closing,
''' from Btn_Close or otherwise, disposes the form in FormClosed.
''' </summary>
Public Class Main_Menu_portrait
    Private Sub Main_Menu_portrait_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed

    End Sub

    Private Sub Main_Menu_portrait_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Public Sub New()
        MyBase.New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Main_Menu_portrait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If PassA = "Asset_Portrait" Then
            Me.Text = "Asset Image"
        Else
            If Len(PassA) > 0 Then
                PassA = "(" & PassA & ")"
            End If
            Me.Text = Me.Text & " " & PassA
        End If
        load_portrait(Family_Portrait, PassB)
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub

    Private Sub Family_Portrait_Click(sender As Object, e As EventArgs) Handles Family_Portrait.Click

    End Sub
End Class
