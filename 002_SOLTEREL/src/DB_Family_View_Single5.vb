''' <summary>
''' Loads one query or table into the shared Dtset_S_V5 and serves single cell values from it for
''' display. OpenSV5 manages the connection around Get_Family_DB_Single_View_Table5, which fills a
''' DataTable named "QRY_1" and records the last row index in MaxRowSV5. ViewSV5 and ViewSVL5 read
''' only from that table, so OpenSV5 must have run successfully before either is called.
''' </summary>
Module DB_Family_View_Single5
    Public Sub OpenSV5(ByVal Table_Name As String)
        'Open data adapter
        'dataAdapterV allows the use of edit, find etc whereas DataReaders are read only
        If Wifi_Active = True Then
            Dim Is_Network_Available = network_available()
            ' With no network the sub exits before Dtset_S_V5 is replaced, so the previous dataset
            ' and MaxRowSV5 stay as they were.
            If Is_Network_Available = False Then
                Exit Sub
            End If
            Open_Family_Database()
        End If
        ' The connection test runs after the open step and before the fill.
        If Connection_test = True Then Run_Connection_test()
        ' The table name "QRY_1" must match the name that ViewSV5 and ViewSVL5 read.
        Dtset_S_V5 = Get_Family_DB_Single_View_Table5(Table_Name, "QRY_1")
        ' The database is closed only in Wifi mode, the only mode in which this sub opened it.
        If Wifi_Active = True Then Close_Family_Database()
    End Sub
    Public Function Get_Family_DB_Single_View_Table5(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        Dim dst As New DataSet
        Dim mstring As String
        Try
            ' The check is case-sensitive and looks only at the first six characters, so
            ' "Families" becomes "SELECT * FROM Families;" while "SELECT Name FROM Families"
            ' passes through unchanged.
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If
            dataAdapterV5 = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterV5.Fill(dst, Ds_name)
            ' Last valid row index, so an empty result gives -1. It is also set to -1 when Fill
            ' fails.
            MaxRowSV5 = dst.Tables(Ds_name).Rows.Count - 1
            ' The adapter is disposed only on success and is replaced by a new one on every call.
            dataAdapterV5.Dispose()
            Return dst
        Catch ex As Exception
            MaxRowSV5 = -1
            Call Save_SQL_Error(Sql1, "OpenSV5")
            ' The exact English message text is compared, and any other message goes to the
            ' general error branch.
            If ex.Message = "Query is too complex." Then
                If complex_filtering = False Then
                    'Then prompt user to update their options to support this request.
                    MsgBox("A complex filter combination has been entered in which the program is unable to retrieve the data while it is in 'Standard Search Mode'." _
                       & Carriage_R_D & "Please enter the filters window and choose the 'More' option, on the 'More Filters' window select 'Complex Search' before attempting to load in the data with the complex filter arrangement that has been selected.", MsgBoxStyle.Information, Pc)
                    ' This flag is set here but never cleared in this module.
                    Sql_Too_Complex = True
                Else
                    mstring = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
                    Call err("OpenSV5 ", ex, mstring, 0)
                End If
                ' The returned DataSet may hold no "QRY_1" table, so callers should treat a
                ' MaxRowSV5 of -1 as meaning there is nothing to view.
                Return dst
            Else
                mstring = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
                Call err("OpenSV5 ", ex, mstring, 0)
            End If
        End Try
        Return dst
    End Function
    ''' <summary>
    ''' Row_position must lie between 0 and MaxRowSV5. A column name of "NAME", in any case, is
    ''' handled by Given_Name and not read directly.
    ''' </summary>
    Public Function ViewSV5(ByVal Column_Name As String, ByVal Row_position As Integer)
        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_V5)
        Else
            ' A value that MNS turns into an empty string yields Nothing instead of the raw field.
            If Len(MNS(Dtset_S_V5.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
                If Year_Date_Format_In_Two_Digits Then
                    Try
                        ' IsDate also accepts strings that parse as dates, so those are
                        ' reformatted with Forced_Date_Format too.
                        If IsDate(Dtset_S_V5.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) = True Then
                            Return CDate(Dtset_S_V5.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                        End If
                    Catch ex As Exception
                        'All ready displayed as standard by system do nothing more here
                    End Try
                End If
                ' This returns the raw field object, not a string, whenever the two-digit setting
                ' is off, the value is not a date, or conversion failed.
                Return Dtset_S_V5.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
            Else
                Return Nothing
            End If
        End If

    End Function
    ''' <summary>
    ''' This returns only the first character of the value, so "Smith" becomes "S", and an empty
    ''' value gives Nothing.
    ''' </summary>
    Public Function ViewSVL5(ByVal Column_Name As String, ByVal Row_position As Integer)

        If UCase(Column_Name) = "NAME" Then
            Return Microsoft.VisualBasic.Left(Given_Name("QRY_1", Row_position, Dtset_S_V5), 1)
        Else
            If Len(MNS(Dtset_S_V5.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) = 0 Then
                Return Nothing
            Else
                Return Microsoft.VisualBasic.Left(Dtset_S_V5.Tables("QRY_1").Rows(Row_position).Item(Column_Name), 1)
            End If
        End If
    End Function
End Module
