''' <summary>
''' Reads display values from data rows and runs filter queries on several shared datasets. Mrow
''' takes a DataRow, and Srow takes the first element of a row array such as the ones the LRow
''' functions return. Both turn the column "Name" into the given or preferred name according to
''' global options, and format dates when the two-digit year option is on. The LRow family,
''' LMultipleRows and M_Table_Row run DataTable.Select filter expressions on the first table, or a
''' chosen table, of fixed global datasets.
''' </summary>
Module DataRow_Retrieve_Data

    'Fenletec tablerow data function
    Public Function Mrow(Byval Row As System.Data.DataRow, Byval Column_Name As String)

        If UCase(Column_Name) = "NAME" Then

            Dim Hidden_preffered_name As Integer = Row("Preferred_Name_hidden").ToString
            ' Hidden_Prefer_Given forces the preferred name to show, but the suppress check that
            ' follows runs later and hides it again when it is set.
            If Hidden_Prefer_Given = -1 Then Hidden_preffered_name = 0

            'Suppress preferred name if required
            If Suppress_data_check(21) = -1 Then Hidden_preffered_name = -1


            ' E.g. Name "Ann", preferred "Nan": with Add_preferred_Name_To_Given_Name at -1 this
            ' gives "Ann (Nan)", otherwise "Nan"; with an empty or hidden preferred name it gives
            ' "Ann".
            If Len(MNS(Row("preferred_name"))) > 0 And Hidden_preffered_name = 0 Then
                If Add_preferred_Name_To_Given_Name = -1 Then
                    Mrow = Row("Name") & " (" & Row("preferred_name") & ")"
                Else
                    Mrow = Row("preferred_name")
                End If
            Else
                Mrow = Row("Name")
            End If
        Else

            If Len(MNS(Row(Column_Name))) > 0 Then


                ' A date column is reformatted with Forced_Date_Format only when this option is
                ' on; a conversion error falls through to the raw value.
                If Year_Date_Format_In_Two_Digits Then

                    Try
                        If IsDate(Row(Column_Name)) Then
                            Mrow = CDate(Row(Column_Name)).ToString(Forced_Date_Format)
                            Exit Function
                        End If
                    Catch ex As Exception

                    End Try

                End If

                Mrow = Row(Column_Name)
            Else
                ' An empty column, as judged by MNS, yields Nothing rather than an empty string.
                Mrow = Nothing
            End If

        End If

    End Function
    'Fenletec tablerow data function
    Public Function Srow(Row2 As Object, Column_Name As String)

        If UCase(Column_Name) = "NAME" Then
            ' Only element 0 of Row2 is read, so the caller must pass at least one row; an empty
            ' array fails here.
            Dim Hidden_preffered_name As Integer = Row2(0)("Preferred_Name_hidden")
            If Hidden_Prefer_Given = -1 Then Hidden_preffered_name = 0

            'Suppress preferred name if required
            If Suppress_data_check(21) = -1 Then Hidden_preffered_name = -1

            If Len(MNS(Row2(0)("preferred_name"))) > 0 And Hidden_preffered_name = 0 Then
                If Add_preferred_Name_To_Given_Name = -1 Then
                    Srow = Row2(0)("Name") & " (" & Row2(0)("preferred_name") & ")"
                Else
                    Srow = Row2(0)("preferred_name")
                End If
            Else
                Srow = Row2(0)("Name")
            End If
        Else

            If Len(MNS(Row2(0)(Column_Name))) > 0 Then
                If Year_Date_Format_In_Two_Digits Then
                    Try
                        If IsDate(Row2(0)(Column_Name)) Then
                            Srow = CDate(Row2(0)(Column_Name)).ToString(Forced_Date_Format)
                            Exit Function
                        End If
                    Catch ex As Exception

                    End Try
                End If

                Srow = Row2(0)(Column_Name)
            Else
                Srow = Nothing
            End If
        End If

    End Function

    Public Function LRow(sql As String)
        ' Returns the rows of the first table that match the filter expression, or an empty array
        ' when none match.
        LRow = Dtset_S_V.Tables(0).Select(sql)
    End Function

    Public Function LRow2(sql As String)
        LRow2 = Dtset_S_V2.Tables(0).Select(sql)
    End Function

    Public Function LRow3(sql As String)
        LRow3 = Dtset_S_V3.Tables(0).Select(sql)
    End Function

    Public Function LRow4(sql As String)
        LRow4 = Dtset_S_V4.Tables(0).Select(sql)
    End Function

    Public Function LRow5(sql As String)
        LRow5 = Dtset_S_V5.Tables(0).Select(sql)
    End Function

    Public Function LRow6(sql As String)
        LRow6 = Dtset_S_V6.Tables(0).Select(sql)
    End Function

    Public Function SE_LRow(sql As String)
        SE_LRow = Dtset_S_E.Tables(0).Select(sql)
    End Function


    Public Function SE2_LRow(sql As String)
        SE2_LRow = Dtset_S_E2.Tables(0).Select(sql)
    End Function


    Public Function LMultipleRows(sql As String)
        ' Also stores the matched rows and their count in the globals foundRows and foundRows_rows
        ' for later use.
        foundRows = Dtset_S_V2.Tables(0).Select(sql)
        foundRows_rows = foundRows.Count
        LMultipleRows = foundRows
    End Function

    Public Function M_Table_Row(tbl_id As Integer, sql As String)
        ' tbl_id picks the table by index within DtsetMV0.
        M_Table_Row = DtsetMV0.Tables(tbl_id).Select(sql)
    End Function


    ''' <summary>A column as the row holds it: for "Name" the person's own given name, where Mrow gives the
    ''' preferred name in its place.</summary>
    Public Function View_True_Given_Name(ByVal Row As System.Data.DataRow, ByVal Column_Name As String) As String
        ' A missing row or an unknown column gives "" instead of an error.
        If Row Is Nothing OrElse Not Row.Table.Columns.Contains(Column_Name) Then Return ""
        ' Concatenating with "" turns a DBNull value into an empty string before CStr.
        Return CStr(Row(Column_Name) & "")
    End Function
End Module
