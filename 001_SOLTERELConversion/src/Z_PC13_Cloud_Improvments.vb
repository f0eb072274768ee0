''' <summary>
''' Gives rows of Tbl_visitation_request and Tbl_Visitation_History whose Cloud_id is 0 a new value
''' from Cloud_Random, which never returns 0. Each table is opened, walked from row 0 to MaxRowSE
''' and saved inside its own Try. An error on the first table is therefore reported, and the second
''' table is still processed.
''' </summary>
Module Z_PC13_Cloud_Improvments

    Public Sub Upgrade_to_PC13_Cloud_improvments()
        Dim X As Integer
        Dim Cloud_id As Integer

        Try

            DB_Family_Edit_Single.OpenSE("Tbl_visitation_request")

            For X = 0 To MaxRowSE
                Application.DoEvents()
                Cloud_id = DB_Family_Edit_Single.ViewSE("Cloud_id", X)

                If Cloud_id = 0 Then

                    Cloud_id = Cloud_Random()

                    DB_Family_Edit_Single.EditSE("Cloud_id", X, Cloud_id)

                End If

            Next X

            ' Saving is skipped when MaxRowSE is -1, so an empty table is not written.
            If MaxRowSE > -1 Then DB_Family_Edit_Single.SaveSE()

        Catch ex As Exception
            MsgBox("Tbl_visitation_request: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        Try

            DB_Family_Edit_Single.OpenSE("Tbl_Visitation_History")

            For X = 0 To MaxRowSE
                Application.DoEvents()

                Cloud_id = DB_Family_Edit_Single.ViewSE("Cloud_id", X)

                If Cloud_id = 0 Then

                    Cloud_id = Cloud_Random()

                    DB_Family_Edit_Single.EditSE("Cloud_id", X, Cloud_id)

                End If

            Next X

            If MaxRowSE > -1 Then DB_Family_Edit_Single.SaveSE()

        Catch ex As Exception
            MsgBox("Tbl_Visitation_History: " & ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Module
