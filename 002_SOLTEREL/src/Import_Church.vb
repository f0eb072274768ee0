''' <summary>
''' Lets the user pick another church database to import data from, and returns the choice to the
''' caller through the shared pass1 field. Import stores the chosen church number, cancel stores -1,
''' and both then close the form.
''' </summary>
Public Class Import_Church
    Private Sub btn_cancel_Click(sender As System.Object, e As System.EventArgs) Handles btn_cancel.Click
        ' -1 marks cancellation, since valid church numbers start at 1.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Import_Church_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Public Sub New()

        ' This call is required by the designer.
        Call Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Import_Church_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Church_Load.Items.Clear()

        Dim churchIndex As Int32

        ' Church numbers 1 to 7 map to Church_Names indexes 0 to 6, and the loaded church is left
        ' out: with current_loaded_church = 3, the list holds 1, 2, 4, 5, 6, 7.
        For churchIndex = 0 To 6
            If current_loaded_church <> churchIndex + 1 Then Church_Load.Items.Add(New Common_ListItem.ItemData(Church_Names(churchIndex), churchIndex + 1))
        Next
    End Sub

    Private Sub btn_import_Click(sender As System.Object, e As System.EventArgs) Handles btn_import.Click

        ' With nothing selected, the form stays open and pass1 keeps its earlier value.
        If Church_Load.SelectedIndex = -1 Then
            MsgBox("Please choose which church data base to load in for importing data from", MsgBoxStyle.Information, Pc)
            Exit Sub
        Else
            pass1 = CType(Church_Load.SelectedItem, Common_ListItem.ItemData).Value1
        End If

        Me.Close()
    End Sub

    Private Sub Church_Load_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Church_Load.DoubleClick
        ' A double-click runs the same import path, so a double-clicked item is stored and the
        ' form closes.
        btn_import_Click(sender, Dummy)
    End Sub

    Private Sub Church_Load_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Church_Load.SelectedIndexChanged

    End Sub
End Class
