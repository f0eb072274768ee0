' OpenSV2 fills the shared DataSet Dtset_S_V2 from a table name or a full SELECT statement, always
' under the table name "QRY_1", and records the last row index in MaxRowSV2. ViewSV2 and ViewSVL2
' then read single values from that DataSet by column name and row number, so OpenSV2 must run
' first and row numbers must stay within 0 to MaxRowSV2. When Wifi_Active is set, the family
' database is opened just before the fetch and closed just after it. Failed fetches set MaxRowSV2
' to -1 and either log the error through err or report a too-complex filter.
Imports System.Data.OleDb
Module DB_Family_View_Single2
    '------------------------------------------------------
    '       USED BY THE VIEW FORM TO GET THE CONTROL DATABASE DATA, CAN MORE THONE VIEW BE OPEN AT A TIME
    '       SV2
    '       Dtset_S_V2
    '     "QRY_1"
    '-------------------------------------------------------
    Public Sub OpenSV2(ByVal Table_Name As String)
        '  SV2
        '  Dtset_S_V2
        '  QRY_1
        '------------------
        If Wifi_Active = True Then
            ' With no network the routine exits early, so Dtset_S_V2 and MaxRowSV2 keep whatever
            ' the previous call left in them.
            If network_available() = False Then Exit Sub
            Call Open_Family_Database()
        End If
        If Connection_test = True Then Call Run_Connection_test()
        Dtset_S_V2 = Get_Family_DB_Single_View_Table2(Table_Name, "QRY_1")
        If Wifi_Active = True Then Call Close_Family_Database()
    End Sub
    Public Function Get_Family_DB_Single_View_Table2(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim Dt_set As New DataSet
        Dim Add_data As String
        Try
            ' A bare table name is wrapped in a select-all, so "Family" becomes "SELECT * FROM
            ' Family;", while text beginning with "SELECT" is passed through unchanged.
            If Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If
            dataAdapterV2 = New OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterV2.Fill(Dt_set, Ds_name)
            ' MaxRowSV2 is the last valid row index: 10 rows give 9, and an empty result gives -1,
            ' the same value the catch block sets on failure.
            MaxRowSV2 = Dt_set.Tables(Ds_name).Rows.Count - 1
            dataAdapterV2.Dispose()
            Get_Family_DB_Single_View_Table2 = Dt_set
        Catch ex As Exception
            MaxRowSV2 = -1
            Save_SQL_Error(Sql1, "OpenSV2")
            ' A too-complex query with complex_filtering off shows guidance and sets
            ' Sql_Too_Complex instead of logging through err, and every error path returns the
            ' DataSet built so far, which may not contain a QRY_1 table.
            If ex.Message = "Query is too complex." Then
                If complex_filtering = False Then
                    MsgBox("A complex filter combination has been entered in which the program is unable to retrieve the data while it is in 'Standard Search Mode'." & Carriage_R_D & "Please enter the filters window and choose the 'More' option, on the 'More Filters' window select 'Complex Search' before attempting to load in the data with the complex filter arrangement that has been selected.", MsgBoxStyle.Information, Pc)
                    Sql_Too_Complex = True
                Else
                    Add_data = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
                    err("OpenSV ", ex, Add_data, 0)
                End If
                Get_Family_DB_Single_View_Table2 = Dt_set
                Exit Function
            End If
            Add_data = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("OpenSV2 ", ex, Add_data, 0)
            Get_Family_DB_Single_View_Table2 = Dt_set
            Exit Function
        End Try
    End Function
    Public Function ViewSV2(ByVal Column_Name As String, ByVal Row_position As Integer) As Object
        ' A column named NAME, in any letter case, is built by Given_Name from the row instead of
        ' being read directly.
        If UCase(Column_Name) = "NAME" Then
            ViewSV2 = Given_Name("QRY_1", Row_position, Dtset_S_V2)
        Else
            ' An empty value, judged by the length of its MNS result, returns Nothing; otherwise,
            ' when two-digit years are on, values that parse as dates are reformatted with
            ' Forced_Date_Format, and any conversion failure falls through to the raw value.
            If Len(MNS(Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
                If Year_Date_Format_In_Two_Digits Then
                    Try
                        If IsDate(Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) Then
                            ViewSV2 = CDate(Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                            Exit Function
                        End If
                    Catch ex As Exception
                    End Try
                End If
                ViewSV2 = Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
            Else
                ViewSV2 = Nothing
            End If
        End If

    End Function
    Public Function ViewSVL2(ByVal Column_Name As String, ByVal Row_position As Integer) As Object
        If UCase(Column_Name) = "NAME" Then
            ' Only the first character is returned, for example the initial of the name.
            ViewSVL2 = Left(Given_Name("QRY_1", Row_position, Dtset_S_V2), 1)
        Else
            If Len(MNS(Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
                ViewSVL2 = Left(Dtset_S_V2.Tables("QRY_1").Rows(Row_position).Item(Column_Name), 1)
            Else
                ViewSVL2 = Nothing
            End If
        End If
    End Function
End Module
