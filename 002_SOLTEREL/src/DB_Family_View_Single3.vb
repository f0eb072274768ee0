''' <summary>
''' Loads a read-only family-database query into Dtset_S_V3 under the table name "QRY_1" and serves
''' single values from it. OpenSV3 opens the connection when Wifi_Active is set, calls
''' Get_Family_DB_Single_View_Table3, and closes the connection again. The loader sets MaxRowSV3 and
''' discards its adapter, and ViewSV3 and ViewSVL3 then read only from the in-memory table. ViewSVL3
''' returns just the first character of a value.
''' </summary>
Module DB_Family_View_Single3

    Public Sub OpenSV3(ByVal Table_Name As String)

        If Wifi_Active = True Then
            ' With no network, the method exits before loading, so Dtset_S_V3 and MaxRowSV3 keep
            ' whatever the last successful load left.
            If network_available() = False Then Exit Sub
            Open_Family_Database()
        End If
        If Connection_test = True Then Run_Connection_test()
        Dtset_S_V3 = Get_Family_DB_Single_View_Table3(Table_Name, "QRY_1")
        If Wifi_Active = True Then Close_Family_Database()
    End Sub

    Public Function Get_Family_DB_Single_View_Table3(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim Msg As String = ""
        Dim X As Integer
        Dim dsEditbox_Table As New DataSet

        Try
            ' A bare table name such as "People" is wrapped as "SELECT * FROM People;". Text
            ' already starting with upper-case "SELECT" is used unchanged.
            If Not Microsoft.VisualBasic.Left(Sql1, 6) = "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If
            dataAdapterV3 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterV3.Fill(dsEditbox_Table, Ds_name)
            X = dsEditbox_Table.Tables(Ds_name).Rows.Count
            MaxRowSV3 = X - 1
            ' The adapter is disposed right after Fill because nothing in this module writes rows
            ' back.
            dataAdapterV3.Dispose()

            Return dsEditbox_Table
        Catch myerror As Exception
            '/// Global Error Handler
            MaxRowSV3 = -1
            ' On any failure MaxRowSV3 is -1, so a caller looping from 0 to MaxRowSV3 does
            ' nothing, and the DataSet returned has no "QRY_1" table.
            Save_SQL_Error(Sql1, "OpenSV3")
            ' The provider's exact "Query is too complex." message is handled on its own. In
            ' standard search mode the user is shown guidance and Sql_Too_Complex is set, while in
            ' complex mode the error is reported normally.
            If myerror.Message = "Query is too complex." Then
                If complex_filtering = False Then
                    MsgBox("A complex filter combination has been entered in which the program is unable to retrieve the data while it is in 'Standard Search Mode'." & Carriage_R_D & "Please enter the filters window and choose the 'More' option, on the 'More Filters' window select 'Complex Search' before attempting to load in the data with the complex filter arrangement that has been selected.", MsgBoxStyle.Information, Pc)
                    Sql_Too_Complex = True
                Else
                    Msg = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
                    Call err("OpenSV ", myerror, Msg, 0)
                End If
                Return dsEditbox_Table
            End If
            Msg = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            Call err("OpenSV3 ", myerror, Msg, 0)
            Return dsEditbox_Table
        End Try
    End Function
    Public Function ViewSV3(ByVal Column_Name As String, ByVal Row_position As Integer)

        If UCase(Column_Name) = "NAME" Then
            ' A "NAME" column, compared case-insensitively, is composed by Given_Name.
            Return Given_Name("QRY_1", Row_position, Dtset_S_V3)
        End If

        ' An empty value yields Nothing. A date is formatted with Forced_Date_Format when
        ' two-digit years are on, and a failed conversion falls back to the raw value.
        If Len(MNS(Dtset_S_V3.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_S_V3.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) Then
                        Return CDate(Dtset_S_V3.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                    End If
                Catch ex As Exception

                End Try
            End If
            Return Dtset_S_V3.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Return Nothing
        End If

    End Function

    Public Function ViewSVL3(ByVal Column_Name As String, ByVal Row_position As Integer) 'The "L" is for lookup values

        If UCase(Column_Name) = "NAME" Then
            ' Only the first character is returned, so a stored "Yes" gives "Y".
            Return Microsoft.VisualBasic.Left(Given_Name("QRY_1", Row_position, Dtset_S_V3), 1)
        End If

        ' An empty value returns Nothing instead of an empty string.
        If Len(MNS(Dtset_S_V3.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            Return Microsoft.VisualBasic.Left(Dtset_S_V3.Tables("QRY_1").Rows(Row_position).Item(Column_Name), 1)
        Else
            Return Nothing
        End If
    End Function

End Module
