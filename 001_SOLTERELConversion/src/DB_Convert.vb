''' <summary>
''' Dialog that lets the user pick one of seven church databases to convert. Convert, or a
''' double-click on the list, stores the one-based choice in DB_to_convert, and Cancel sets pass1 to
''' 1. Both then close the form, which disposes itself on closing.
''' </summary>
Public Class DB_Convert
    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click

        pass1 = 1

        Close()

    End Sub
    Private Sub btn_convert_Click(sender As Object, e As EventArgs) Handles btn_convert.Click

        DB_to_convert = Church_Load.SelectedIndex + 1

        Close()

    End Sub
    Public Sub New()

        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub DB_Convert_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Church_Load.Items.Add("Church 1")
        Church_Load.Items.Add("Church 2")
        Church_Load.Items.Add("Church 3")
        Church_Load.Items.Add("Church 4")
        Church_Load.Items.Add("Church 5")
        Church_Load.Items.Add("Church 6")
        Church_Load.Items.Add("Church 7")

        ' -1 means no preset position, so the first entry is selected; otherwise the stored
        ' one-based position becomes a zero-based index, so 3 selects "Church 3".
        If Load_church_to_Specific_Postion = -1 Then
            Church_Load.SelectedIndex = 0
        Else
            Church_Load.SelectedIndex = Load_church_to_Specific_Postion - 1
        End If


    End Sub
    Private Sub Church_Load_DoubleClick(sender As Object, e As EventArgs) Handles Church_Load.DoubleClick
        btn_convert_Click(sender, Dummy)
    End Sub
    Private Sub Church_Load_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Church_Load.SelectedIndexChanged

    End Sub

    Private Sub DB_Convert_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub
End Class
