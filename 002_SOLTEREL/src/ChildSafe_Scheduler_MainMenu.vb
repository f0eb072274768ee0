' A closable list form that, on load, shows PassA in Label1 and copies the items of one of two
' compliance list boxes into names, with pass1 choosing which one.
Imports System.Windows.Forms
Public Class ChildSafe_Scheduler_MainMenu

    Private Sub Btn_Close_Click(sender As System.Object, e As System.EventArgs) Handles Btn_Close.Click
        Me.Close()

    End Sub

    Private Sub CarePlus_Scheduler_MainMenu_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' The form is disposed as it closes, so the same instance cannot be shown again
        ' afterwards.
        Me.Dispose()
    End Sub

    Public Sub New()

        ' Scale_Mode_Auto_Set runs before the designer builds the controls and
        ' Scale_Mode_Rescale_Set runs after, so InitializeComponent must stay between them.
        Call Scale_Mode_Auto_Set(Me)

        ' This call is required by the designer.
        InitializeComponent()

        Call Scale_Mode_Rescale_Set(Me)

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub CarePlus_Scheduler_MainMenu_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim list_count As Integer
        Label1.Text = PassA
        ' A pass1 of 1 copies Compliance1_ListBox and a pass1 of 2 copies Compliance2_ListBox; any
        ' other value leaves names as designed. Items are appended rather than replacing existing
        ' ones.
        If pass1 = 1 Then
            For list_count = 0 To Compliance1_ListBox.Items.Count - 1 Step 1
                names.Items.Add(Compliance1_ListBox.Items(list_count))
            Next
        End If
        If pass1 = 2 Then
            For list_count = 0 To Compliance2_ListBox.Items.Count - 1 Step 1
                names.Items.Add(Compliance2_ListBox.Items(list_count))
            Next
        End If


    End Sub

End Class
