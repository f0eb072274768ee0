''' <summary>
''' A date-picker dialog that trades its value through shared variables. On load it shows the date
''' held in PassA and clears pass1. Close writes the chosen date back to PassA, while Cancel sets
''' pass1 to True so the caller can tell the edit was abandoned. Closing the form also disposes it.
''' </summary>
Public Class Common_Edit_Date

    Sub New()
        Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Finance_Edit_Date_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub Finance_Edit_Date_Load(sender As Object, e As EventArgs) Handles Me.Load
        edit_date.Value = CDate(PassA)
        pass1 = 0
    End Sub

    Private Sub Btn_Close_Click(sender As Object, e As EventArgs) Handles Btn_Close.Click
        PassA = CStr(edit_date.Value)
        Close()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass1 = True
        Close()
    End Sub
End Class
