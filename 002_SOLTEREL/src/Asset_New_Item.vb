''' <summary>
''' Lets the user add a new asset category, status or location, chosen by pass4 (1, 2 or 3). That
''' value also picks the form's label, the query searched, the identity column and the id series
''' (81, 82 or 83) given to get_unique_id. OK trims the text and looks for an existing entry,
''' ignoring case; a match puts its id in pass2. Otherwise a new row is saved, sent to the cloud
''' when Cloud_Active is -1, and its id goes in pass2. PassA gets the text and pass1 becomes 0 when
''' it finishes, while Cancel or a failed save leaves pass1 at 1. Enter triggers OK, which is
''' enabled only while the box has text.
''' </summary>
Public Class Asset_New_Item
    Sub New()

        Common_Scaling.Scale_Mode_Auto_Set(Me)

        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Registry_Add_New_Item_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()
    End Sub

    Private Sub Registry_Add_New_Item_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        Select Case pass4
            Case 1
                Input_Label.Text = "New Category to add"
            Case 2
                Input_Label.Text = "New Status to add"
            Case 3
                Input_Label.Text = "New Location to add"
        End Select

    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        pass1 = 1
        Me.Close()
    End Sub

    Private Sub btn_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Ok.Click
        Try
            If Len(Trim(New_Item_in.Text)) = 0 Then
                MsgBox("Please enter an new Item before continuing")
                Exit Sub
            End If

            Dim A_Item As String = Trim(New_Item_in.Text)
            Dim Search_Table As String = ""
            Dim Search_Identity As String = ""
            Dim Item As String = ""
            Dim ID_ref As Integer = 0
            Dim ID_Found As Integer = 0
            Dim Unique_ID As Integer
            Cloud_Data = ""
            Select Case pass4
                Case 1
                    Search_Table = "Qry_Asset_Category_list"
                    Search_Identity = "Category_id"
                    Item = "Category"
                    ID_ref = 81
                Case 2
                    Search_Table = "Qry_Asset_Status_list"
                    Search_Identity = "Status_id"
                    Item = "Status"
                    ID_ref = 82
                Case 3
                    Search_Table = "Qry_Asset_Location_List"
                    Search_Identity = "Location_id"
                    Item = "Location"
                    ID_ref = 83
            End Select
            OpenSE(Search_Table)
            Dim I As Integer
            For I = 0 To MaxRowSE
                If UCase(A_Item) = UCase(ViewSE(Item, I)) Then
                    pass2 = ViewSE(Search_Identity, I)
                    ID_Found = -1
                End If
            Next
            If ID_Found = 0 Then
                If get_unique_id(Unique_ID, ID_ref) = -1 Then

                    AddRowSE()
                    RowDataSE(Item, A_Item)
                    RowDataSE(Search_Identity, Unique_ID)
                    RowDataSE("position1", MaxRowSE + 2)
                    UpdateRowSE()
                    Try
                        SaveSE()
                    Catch ex1 As Exception
                        pass1 = 1
                        Throw
                    End Try

                    If Cloud_Active = -1 Then
                        Cloud_Data = pass4 & "☺" & Unique_ID & "☺" & A_Item
                        Create_Cloud_Asset_New_Item(Cloud_Data)
                    End If

                    pass2 = Unique_ID


                End If
            End If
            PassA = A_Item
            pass1 = 0
            Me.Close()

        Catch ex As Exception

            err("Asset Add New Item", ex)
            Me.Close()

        End Try
    End Sub
    Private Sub New_Item_in_KeyDown(sender As Object, e As KeyEventArgs) Handles New_Item_in.KeyDown
        If e.KeyCode = Keys.Enter Then
            btn_Ok.PerformClick()
        End If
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
