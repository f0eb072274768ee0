''' <summary>
''' Shows three registration choices and records the pick in the shared pass1 value: 1 for create
''' new, 2 for existing and 3 for return. It then closes the form, and its FormClosed handler
''' disposes it. On load, both explanatory labels get Pastoral_Care_Registration inserted into their
''' text.
''' </summary>
Public Class B_Registration_Option
    Private Sub Btn_Create_Click(sender As Object, e As EventArgs) Handles Btn_Create.Click
        pass1 = 1
        MyBase.Close() ' Free resources etc.
    End Sub

    Private Sub btn_existing_Click(sender As Object, e As EventArgs) Handles btn_existing.Click
        pass1 = 2
        MyBase.Close() ' Free resources etc.
    End Sub

    Private Sub Registration_Option_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        MyBase.Dispose() ' Free resources etc.
    End Sub

    Private Sub Registration_Option_Load(sender As Object, e As EventArgs) Handles Me.Load
        Label2.Text = "Use Create New Registration if you have not already registered " & Pastoral_Care_Registration & ". After registration you will receive a permanent registration key via email."
        Label3.Text = "If you have previously set up " & Pastoral_Care_Registration & " and have either your temporary key or permanent key then use the Enter Existing Registration option."
    End Sub

    ''' <summary>
    ''' Scale_Mode_Auto_Set runs before the designer builds the controls and Scale_Mode_Rescale_Set
    ''' runs after, so InitializeComponent must stay between them.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub btn_Return_Click_1(sender As Object, e As EventArgs) Handles btn_Return.Click
        pass1 = 3
        MyBase.Close() ' Free resources etc.

    End Sub
End Class
