''' <summary>
''' Small input dialog that adds one named item to one of six registry lookup lists, with the list
''' chosen by the caller through pass4, from 1 (Commitment) to 6 (Interment Location). Load sets the
''' prompt from pass4. OK looks the trimmed text up in that list and either reuses the matching id
''' or stores a new row with a fresh id. Results go back through shared variables: pass1 is 0 on
''' success and 1 on cancel, pass2 holds the id and PassA the text.
''' </summary>
Public Class Registry_New_Item
    Public Sub New()
        ' One scaling call runs before the designer builds the controls and the other after them,
        ' so their places around InitializeComponent matter.
        Common_Scaling.Scale_Mode_Auto_Set(Me)

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call

        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Registry_Add_New_Item_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Every close, whether through OK, Cancel or an error, disposes the form.
        Dispose()
    End Sub

    Private Sub Registry_Add_New_Item_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A pass4 outside 1 to 6 leaves the label with its designer text.
        Select Case pass4
            Case 1
                Input_Label.Text = "New Commitment to add"
            Case 2
                Input_Label.Text = "New Sponsor Type to add"
            Case 3
                Input_Label.Text = "New Location to add"
            Case 4
                Input_Label.Text = "New Officiating Person to add"
            Case 5
                Input_Label.Text = "New Funeral Directors to add"
            Case 6
                Input_Label.Text = "New Interment Location to add"
        End Select
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' pass1 = 1 tells the caller nothing was added; pass2 and PassA are left as they were.
        pass1 = 1
        Close()
    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click
        Try
            ' Spaces alone count as empty, since the text box enables OK for any character at all.
            If Len(Trim(New_Item_in.Text)) = 0 Then
                MsgBox("Please enter an new Item before continuing")
                Exit Sub
            End If

            Dim value As String = Trim(New_Item_in.Text)
            Dim Query As String = ""
            Dim Option1 As String = ""
            Dim Option2 As String = ""
            Dim unique_id As Integer = 0
            Dim match As Integer
            Dim id As Integer

            ' unique_id is the key handed to get_unique_id for a new id; with pass4 outside 1 to
            ' 6, Query and both field names stay empty.
            Select Case pass4
                Case 1
                    Query = "Qry_Registry_Comittment_list"
                    Option1 = "Commitment_id"
                    Option2 = "Commitment"
                    unique_id = 67
                Case 2
                    Query = "Qry_Registry_Sponsor_list"
                    Option1 = "Sponsor_id"
                    Option2 = "Sponsor"
                    unique_id = 70
                Case 3
                    Query = "Qry_Registry_Location_List"
                    Option1 = "Location_id"
                    Option2 = "Location"
                    unique_id = 68
                Case 4
                    Query = "Qry_Registry_Officiating_list"
                    Option1 = "Officiating_id"
                    Option2 = "Officiating"
                    unique_id = 69
                Case 5
                    Query = "Qry_Registry_Director_list"
                    Option1 = "Director_id"
                    Option2 = "Director"
                    unique_id = 71
                Case 6
                    Query = "Qry_Registry_Interment_List"
                    Option1 = "Interment_id"
                    Option2 = "Interment"
                    unique_id = 72
            End Select

            OpenSE(Query)

            ' Compared without case against every row from 0 to MaxRowSE with no early exit, so
            ' the last match wins; entering chapel where Chapel exists returns that row's id in
            ' pass2 and adds nothing.
            For row = 0 To MaxRowSE
                If UCase(value) = UCase(ViewSE(Option2, row)) Then
                    pass2 = ViewSE(Option1, row)
                    match = -1
                End If
            Next
            ' match starts at 0 and is only set to -1 on a hit, so 0 means the text is new.
            If match = 0 Then
                ' If get_unique_id does not return -1, nothing is saved and the form closes as
                ' cancelled, with pass1 = 1.
                If get_unique_id(id, unique_id) = -1 Then
                    AddRowSE()
                    ' The new row gets the text, the id from get_unique_id and a position1 of
                    ' MaxRowSE + 2 as MaxRowSE reads at this point.
                    RowDataSE(Option2, value)
                    RowDataSE(Option1, id)
                    RowDataSE("position1", MaxRowSE + 2)
                    UpdateRowSE()
                    SaveSE()
                    pass2 = id
                    If Cloud_Active = -1 Then
                        ' The cloud copy gets seven values in one string with ChrW(9786) between
                        ' them, in the order pass4, query, id field, name field, key, text, id.
                        Create_Cloud_Registry_New_Item(pass4 & ChrW(9786) & Query & ChrW(9786) & Option1 & ChrW(9786) & Option2 &
                                                       ChrW(9786) & unique_id & ChrW(9786) & value & ChrW(9786) & id)
                    End If
                Else
                    pass1 = 1
                    Close()
                    Exit Sub
                End If
            End If
            ' Reached both after a match and after a new save, so on success PassA holds the
            ' trimmed text and pass1 is 0.
            PassA = value
            pass1 = 0
            Close()
        Catch ex As Exception
            ' On an exception the form closes without setting pass1, so the caller sees whatever
            ' pass1 held before.
            Error_Control.err("Registry Add New Item", ex, "", 0)
            Close()
        End Try
    End Sub

    Private Sub New_Item_in_KeyDown(sender As Object, e As KeyEventArgs) Handles New_Item_in.KeyDown
        ' Enter runs the same checks as clicking OK.
        If e.KeyCode = Keys.Return Then btn_Ok.PerformClick()
    End Sub

    Private Sub New_Item_in_KeyPress(sender As Object, e As KeyPressEventArgs) Handles New_Item_in.KeyPress

    End Sub

    Private Sub New_Item_in_TextChanged(sender As Object, e As EventArgs) Handles New_Item_in.TextChanged
        If Len(New_Item_in.Text) > 0 Then
            btn_Ok.Enabled = True
        Else
            btn_Ok.Enabled = False
        End If
    End Sub
End Class
