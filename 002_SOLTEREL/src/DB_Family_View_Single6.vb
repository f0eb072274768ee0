''' <summary>
''' Loads one query or table into Dtset_S_V6 and returns single formatted values or first characters
''' from it. It keeps its own Dtset_S_V6, dataAdapterV6 and MaxRowSV6, so loading here does not
''' overwrite the V5 state. OpenSV6 opens and closes the connection in Wifi mode, and the fill
''' stores the rows under "QRY_1". MaxRowSV6 holds the last valid row index, or -1 after an empty
''' result or a failure, and it bounds the Row_position passed to ViewSV6 and ViewSVL6.
''' </summary>
Module DB_Family_View_Single6
    Public Sub OpenSV6(ByVal Table_Name As String)
        'Open data adapter
        'dataAdapterV allows the use of edit, find etc whereas DataReaders are read only
        If Wifi_Active = True Then
            Dim Is_Network_Available = network_available()
            ' With no network the sub exits early and leaves Dtset_S_V6 holding whatever was
            ' loaded before.
            If Is_Network_Available = False Then
                Exit Sub
            End If
            Open_Family_Database()
        End If
        If Connection_test = True Then Run_Connection_test()
        ' ViewSV6 and ViewSVL6 look up the table by this "QRY_1" name.
        Dtset_S_V6 = Get_Family_DB_Single_View_Table6(Table_Name, "QRY_1")
        If Wifi_Active = True Then Close_Family_Database()
    End Sub
    Public Function Get_Family_DB_Single_View_Table6(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim dst As New DataSet
        Dim mstring As String
        Try
            ' Bare table names are wrapped, so "People" becomes "SELECT * FROM People;", but only
            ' an uppercase "SELECT" prefix is recognised.
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If
            dataAdapterV6 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterV6.Fill(dst, Ds_name)
            ' A result with three rows gives 2, and an empty result gives -1.
            MaxRowSV6 = dst.Tables(Ds_name).Rows.Count - 1
            dataAdapterV6.Dispose()
            Return dst
        Catch ex As Exception
            ' Setting -1 here makes a failed fill look the same as an empty result to callers.
            MaxRowSV6 = -1
            Call Save_SQL_Error(Sql1, "OpenSV6")
            ' Only this exact message text gets the complex-filter prompt.
            If ex.Message = "Query is too complex." Then
                If complex_filtering = False Then
                    'Then prompt user to update their options to support this request.
                    MsgBox("A complex filter combination has been entered in which the program is unable to retrieve the data while it is in 'Standard Search Mode'." _
                       & Carriage_R_D & "Please enter the filters window and choose the 'More' option, on the 'More Filters' window select 'Complex Search' before attempting to load in the data with the complex filter arrangement that has been selected.", MsgBoxStyle.Information, Pc)
                    Sql_Too_Complex = True
                Else
                    mstring = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
                    Call err("OpenSV6 ", ex, mstring, 0)
                End If
                ' This dataset may lack a "QRY_1" table, so ViewSV6 must not be called while
                ' MaxRowSV6 is -1.
                Return dst
            Else
                mstring = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
                Call err("OpenSV6 ", ex, mstring, 0)
            End If
        End Try
        Return dst
    End Function
    Public Function ViewSV6(ByVal Column_Name As String, ByVal Row_position As Integer)
        ' "name", "Name" and "NAME" are all sent to Given_Name.
        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_V6)
        Else
            If Len(MNS(Dtset_S_V6.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
                ' Reformatting happens only when the two-digit year option is on; otherwise the
                ' stored value is returned as it is.
                If Year_Date_Format_In_Two_Digits Then
                    Try
                        If IsDate(Dtset_S_V6.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) = True Then
                            Return CDate(Dtset_S_V6.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                        End If
                    Catch ex As Exception
                        'All ready displayed as standard by system do nothing more here
                    End Try
                End If
                Return Dtset_S_V6.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
            Else
                Return Nothing
            End If
        End If

    End Function
    Public Function ViewSVL6(ByVal Column_Name As String, ByVal Row_position As Integer)

        ' This returns the first character of the name or field, for example "J" for "John", and
        ' an empty field gives Nothing.
        If UCase(Column_Name) = "NAME" Then
            Return Microsoft.VisualBasic.Left(Given_Name("QRY_1", Row_position, Dtset_S_V6), 1)
        Else
            If Len(MNS(Dtset_S_V6.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) = 0 Then
                Return Nothing
            Else
                Return Microsoft.VisualBasic.Left(Dtset_S_V6.Tables("QRY_1").Rows(Row_position).Item(Column_Name), 1)
            End If
        End If

    End Function
End Module
