Module Work_out_Marital


    ''' <summary>
    ''' Reads every person with this Surname_ID, works out the status of the people at position 1
    ''' and 2, and writes it back to Marital. Any error ends the routine silently, and if it comes
    ''' before SaveSE nothing is saved.
    ''' </summary>
    Public Sub Rework_Out_Marital_Status(sur As Integer)

        'This module calls a module in "editor_control" and passes it information
        'this is for recalculation the marital status of the two main people In A family
        'The Module called takes all the information on the adults And checks for marrage To re-work
        'which is main husband, wife Or single, also who is partner 1 And 2 so we get the correct show
        'of sexes for each main couple

        Dim p_status As Integer, p1_spouse, p2_spouse As Integer

        Try

            Dim main, secondary As New ListBox

            DB_Family_Edit_Single.OpenSE("SELECT * FROM [tbl_people] WHERE [Surname_ID]=" & sur & ";")

            For x = 0 To MaxRowSE

                p_status = DB_Family_Edit_Single.ViewSE("position1", x)

                ' Both branches add the name to main, so main has one entry per row in row order
                ' and secondary stays empty.
                If p_status < 3 Then

                    ' If no row has position 1 or 2, that spouse value stays 0.
                    If p_status = 1 Then p1_spouse = DB_Family_Edit_Single.ViewSE("Marital_Fixed", x)
                    If p_status = 2 Then p2_spouse = DB_Family_Edit_Single.ViewSE("Marital_Fixed", x)

                    main.Items.Add(DB_Family_Edit_Single.ViewSE("Name", x))
                Else
                    main.Items.Add(DB_Family_Edit_Single.ViewSE("Name", x))

                End If

            Next

            ' The second dimension equals the row count, so column x lines up with row x and with
            ' main item x; only row 5 (Decease) is filled.
            Dim x1(5, main.Items.Count + secondary.Items.Count - 1) As Integer

            'collects data into arrays to pass to the module Work out Marital

            For x = 0 To MaxRowSE
                x1(5, x) = DB_Family_Edit_Single.ViewSE("Decease", x)
            Next

            Dim a1, b1 As Integer

            Work_Out_Marital_status(main, secondary, a1, b1, x1, p1_spouse, p2_spouse)

            'Returns data

            For x = 0 To MaxRowSE

                p_status = DB_Family_Edit_Single.ViewSE("position1", x)

                If p_status = 1 Then DB_Family_Edit_Single.EditSE("Marital", x, a1)
                If p_status = 2 Then DB_Family_Edit_Single.EditSE("Marital", x, b1)
                ' Every person beyond the two main positions is set to 1.
                If p_status > 2 Then DB_Family_Edit_Single.EditSE("Marital", x, 1) ' removes non adult childern

            Next

            DB_Family_Edit_Single.SaveSE()

        Catch ex As Exception

        End Try

    End Sub

End Module
