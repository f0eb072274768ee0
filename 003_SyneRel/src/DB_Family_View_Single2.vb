Module DB_Family_View_Single2
    ''' <summary>
    ''' Always stores the table as "QRY_1", the name ViewSV2 and ViewSVL2 read from.
    ''' </summary>
    Public Sub OpenSV2(ByVal Table_Name As String)
        '===================================================================================================
        ' PURPOSE:      To load the single view table2 DataSet
        ' INPUTS:       The name of the table to be opened
        '===================================================================================================

        Dtset_S_V2 = Get_Family_DB_Single_View_Table2(Table_Name, "QRY_1")
    End Sub

    Public Function Get_Family_DB_Single_View_Table2(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        '===================================================================================================
        ' PURPOSE:      To return single view table2DataSet
        ' INPUTS:       sql1 - The name of the table (is there is no 'Left(SQL1, 6) = "SELECT" from the
        '               table and columns in the table are selected and returned. If the LEFT(SQL1, 6) = SELECT
        '               then SQL1 contains the sql string that is to be used to return the data.
        '               Ds_name - holds the name that should be used to hold the table in the DATASET
        ' RETURNS:      table2DataSet
        '===================================================================================================
        Dim Try_Again As Integer
        Dim Dtset As New DataSet
        Dim Da As Object

        Try
            ' Text that does not start with "SELECT" is taken as a table name, so "People" becomes
            ' "SELECT * FROM People;".
            If Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"

            Da = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            Da.Fill(Dtset, Ds_name)

            ' Holds the last row index, not the count: 3 rows give 2, and an empty table gives -1.
            ' If Fill fails, it is set to -1 below.
            MaxRowSV2 = Dtset.Tables(Ds_name).Rows.Count - 1


            Da.Dispose()

            Return Dtset

        Catch EX As Exception
            MaxRowSV2 = -1

            ' Every failure is logged before any message is shown.
            Save_SQL_Error(Sql1, "OpenSV2")
            '==============================================
            ' Selected query is too complex.Alter the filter selection
            If EX.Message = "Query is too complex." Then

                If Try_Again = 0 Then
                    MsgBox("A complex filter combination has been entered in which the program is unable to retrieve the data while it is in 'Standard Search Mode'." _
                    & Carriage_R_D & "Please enter the filters window and choose the 'More' option, on the 'More Filters' window select 'Complex Search' before attempting to load in the" _
                    & " data with the complex filter arrangement that has been selected.", MsgBoxStyle.Information, Pc)

                Else
                    Dim Err_Str As String

                    Err_Str = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested" _
                    & " that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"

                    err("OpenSV ", EX, Err_Str, 0)
                End If
                ' On failure the DataSet is still returned, empty or partly filled, never Nothing.
                Return Dtset
            End If
            ' any other error

            Dim Err_Str3 As String

            Err_Str3 = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested" _
            & " that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"

            err("OpenSV2 ", EX, Err_Str3, 0)

            Return Dtset

        End Try

    End Function
    Public Function ViewSV2(ByVal Column_Name As String, ByVal Row_position As Integer) As Object
        '===============================================================================================================================
        ' This routine returns a value from the DATASET table2, it contains the column name that is to be returned plus the row position.
        ' NOTE: if 'Name" is asked for the full name is constructed in the format selected by the user

        If UCase(Column_Name) = "NAME" Then
            ' "NAME" is matched in any case and returns the built full name rather than a column.
            ViewSV2 = Given_Name("QRY_1", Row_position, Dtset_S_V2)
            Exit Function
        End If

        ' Row_position must be between 0 and MaxRowSV2. This line is outside any Try, so a bad row
        ' or column name raises to the caller.
        If Len(MNS(Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            ' Only dates are reformatted. A value that fails to convert falls through to the raw
            ' value below.
            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) = True Then
                        ViewSV2 = CDate(Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                        Exit Function
                    End If
                Catch ex As Exception

                End Try
            End If
            ' Returns the stored object as is, not a string.
            ViewSV2 = Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            ViewSV2 = Nothing
        End If

    End Function
    Public Function ViewSVL2(ByVal Column_Name As String, ByVal Row_position As Integer) As Object
        '================================================================================================================================
        ' This routine returns the first character of a value from the DATASET table2, it contains the column name that
        ' is to be returned plus the row position.
        If UCase(Column_Name) = "NAME" Then
            ViewSVL2 = Microsoft.VisualBasic.Left(Given_Name("QRY_1", Row_position, Dtset_S_V2), 1)
            Exit Function
        End If

        If Len(MNS(Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            ' Left converts the value to text before taking its first character.
            ViewSVL2 = Microsoft.VisualBasic.Left(Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name), 1)
        Else
            ViewSVL2 = Nothing
        End If

    End Function

End Module
