''' <summary>
''' A dialog that, when a permanent registration key is held, shows that key on load as the one
''' needed to buy a cloud key. The purchase button opens the vendor's purchase page in the default
''' browser, and the form disposes itself as it closes.
''' </summary>
Public Class Host_Purchase

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        Me.Close()
    End Sub
    Private Sub Host_Purchase_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub
    Public Sub New()
        ' This call is required by the designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Host_Purchase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An empty key leaves the label hidden.
        If Len(Permanent_Church_Key) > 0 Then
            p_key.Text = "SOLTEREL Permanent Registration Key needed to purchase a Cloud Key = " & Permanent_Church_Key
            p_key.Visible = True
        End If
    End Sub

    Private Sub btn_purchase_Click(sender As Object, e As EventArgs) Handles btn_purchase.Click
        ' Outside the developer edition, errors from launching the browser are ignored; in the
        ' developer edition they are raised.
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If
        System.Diagnostics.Process.Start("http://www.softwarevendor.example")
    End Sub
End Class
