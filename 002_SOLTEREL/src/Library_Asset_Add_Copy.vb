''' <summary>
''' Lets the user pick one primary asset of the current library to copy, and passes the choice back
''' through shared variables instead of return values. When shown, it fills the Copy_Assets grid
''' with the library's edition-0 assets, leaves out the asset whose id is in pass5, and preselects
''' the one in pass4. Selecting a row writes its id to pass3. Add will not close the form until
''' pass3 is nonzero, and it stores the Copy_Details tick state in pass2, which Load also reads to
''' preset the box. Cancel sets pass6 instead.
''' </summary>
Public Class Library_Asset_Add_Copy
    Private edit_mode As Integer
    Private Sub Library_Asset_Add_Copy_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()


    End Sub
    Public Sub New()
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Scale_Mode_Rescale_Set(Me)
    End Sub
    Private Sub Library_Asset_Add_Copy_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Change_To_Arial_10_Font(Copy_Assets)
        If pass2 = -1 Then
            Copy_Details.Checked = True
        Else

        End If

    End Sub

    Private Sub btn_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Add.Click
        If pass3 = 0 Then
            MsgBox("Please choose which primary asset you would like to make a copy of first", MsgBoxStyle.Information, Pc)

        Else
            If Copy_Details.Checked = True Then
                ' pass2 is set to -1 here; if unticked it is cleared to 0.
                pass2 = -1
            Else
                pass2 = 0
            End If
            Me.Close()
        End If


    End Sub

    Private Sub Copy_Assets_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Copy_Assets.CellContentClick

    End Sub
    Private Sub Library_Asset_Add_Copy_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        Try

            ' library_id is joined unquoted into the SQL, so it must hold a numeric value for the
            ' Where clause to parse.
            OpenSV("SELECT * FROM [qry_library_asset_load] Where Library_id = " & library_id & ";")


            ' MaxRowSV is treated as the last valid row index, so the loop bound is inclusive.
            For I As Integer = 0 To MaxRowSV

                If ViewSV("edition", I) = 0 Then
                    Dim ID As Integer = ViewSV("asset_id", I)


                    If ID <> pass5 Then
                        Dim ISBN As String = ViewSV("ISBN", I)
                        Dim Title As String = ViewSV("title", I)
                        Dim Author As String = ViewSV("Author", I)
                        Copy_Assets.Rows.Add(ID, ISBN, Title, Author)
                    End If
                End If

100:
            Next I

            If pass4 > 0 Then
                For I As Integer = 0 To Copy_Assets.Rows.Count - 1

                    ' For example, pass4 = 7 selects the row whose first cell holds 7 and copies 7
                    ' into pass3, so Add accepts it without another click.
                    If Val(Copy_Assets.Rows(I).Cells(0).Value) = pass4 Then
                        Copy_Assets.Rows(I).Selected = True
                        pass3 = pass4
                        Exit For
                    End If

                Next



            End If
            ' An empty grid would leave pass3 unchanged, so Add is disabled outright.
            If Copy_Assets.Rows.Count = 0 Then
                btn_Add.Enabled = False
                MsgBox("Unable to add a new asset as a copy to a primary asset as no assets exists within this library", MsgBoxStyle.Information, Pc)
            End If


        Catch ex As Exception
            Dim ex1 As String = ""
            err("Library Load Asset Copies", ex, ex1, 0)

        End Try

    End Sub

    Private Sub Copy_Assets_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Copy_Assets.SelectionChanged
        ' This reads the current row, not the selected rows, so pass3 follows the row that has
        ' focus.
        pass3 = Val(Copy_Assets.Rows(Copy_Assets.CurrentRow.Index).Cells(0).Value)

    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        pass6 = -1      '-1 indicates that the user has cancelled out of the assetcopy screen
        Close()
    End Sub
End Class
