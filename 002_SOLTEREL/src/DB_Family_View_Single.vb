''' <summary>
''' Reads a table or query from the family database into Dtset_S_V for display and returns single
''' values from its "QRY_1" table. OpenSV opens the database when Wifi_Active is -1, runs the
''' connection test if it is switched on, loads through Get_Family_DB_Single_View_Table and closes
''' the database again; ViewSV and ViewSVL then read from the stored DataSet. Unlike the edit
''' routines, these dispose the adapter after filling, so nothing loaded here is written back.
''' </summary>
Module DB_Family_View_Single

    Sub OpenSV(Table_Name As String)


        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' open the correct connection according to the value of "Wifi_active"
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""

        If Wifi_Active = -1 Then
            ' With no network available, the previous Dtset_S_V stays in place.
            If Common_Networking.network_available() = 0 Then Exit Sub
            Open_Family_Database()
        End If

        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' if the database connection steelse test for the family database is switched on we 
        ' test it here.
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""

        If Connection_test = -1 Then
            DB_Central_Control_Family.Run_Connection_test()
        End If
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' Start accessing the database table
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""

        Dtset_S_V = Get_Family_DB_Single_View_Table(Table_Name, "QRY_1")

        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""
        ' close the correct connection according to the value of "Wifi_active"
        '""""""""""""""""""""""""""""""""""""""""""""""""""""""""

        If Wifi_Active = -1 Then
            Close_Family_Database()
        End If

    End Sub
    Function Get_Family_DB_Single_View_Table(Sql1 As String, Ds_name As String) As DataSet
        '"""" Table read routines
        Dim ds As New DataSet
        Try
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If

            ' dataAdapterV is disposed right after the fill because this data is never updated
            ' through it.
            dataAdapterV = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            dataAdapterV.Fill(ds, Ds_name)
            ' Holds the index of the last row, so 3 rows give 2.
            MaxRowSV = ds.Tables(Ds_name).Rows.Count - 1
            dataAdapterV.Dispose()
            Return (ds)
        Catch ex As Exception
            ' Any failure sets this to -1, so a loop from 0 to MaxRowSV runs zero times.
            MaxRowSV = -1
            Save_SQL_Error(Sql1, "OpenSV")
            ' Only this exact message text selects this branch. Any other wording falls through to
            ' the general report below.
            If ex.Message = "Query is too complex." Then
                ' In standard search mode the user is told to switch to complex search and
                ' Sql_Too_Complex is set to -1, with no call to err. In complex mode the error is
                ' reported through err.
                If complex_filtering = 0 Then
                    MsgBox("A complex filter combination has been entered in which the program is unable to retrieve the data while it is in 'Standard Search Mode'." &
                   Carriage_R_D & "Please enter the filters window and choose the 'More' option, on the 'More Filters' window select 'Complex Search' before attempting to load in the data with the complex filter arrangement that has been selected.", MsgBoxStyle.Information, Pc)
                    Sql_Too_Complex = -1
                Else
                    Dim st1 As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
                    err("OpenSV ", ex, st1, 0)
                End If
                ' Every failure returns a DataSet with no "QRY_1" table, and OpenSV stores it as
                ' Dtset_S_V.
                Return ds
            End If
            Dim st As String = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("OpenSV ", ex, st, 0)
            Return ds
        End Try

    End Function
    ''' <summary>
    ''' Row_position defaults to 0, the first row. Names come from Given_Name, dates can be forced
    ''' into Forced_Date_Format, and empty values give Nothing.
    ''' </summary>
    Function ViewSV(Column_Name As String, Optional Row_position As Integer = 0) 'As string
        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_V)
        End If
        If Len(MNS$(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then

            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) Then
                        Return (CDate(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name))).ToString(Forced_Date_Format)

                    End If
                Catch ex As Exception
                End Try
            End If

            Return Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Return Nothing
        End If
    End Function
    Function ViewSVL(Column_Name As String, Row_position As Integer) 'As string ' returns the first letter of the surname when the name column is looked at
        If UCase(Column_Name) = "NAME" Then
            ' Only the first character is returned, so "Smith" gives "S". An empty result gives an
            ' empty string, not Nothing.
            Return Microsoft.VisualBasic.Left(Given_Name("QRY_1", Row_position, Dtset_S_V), 1)
        Else
            ' Unlike the name branch, other columns return Nothing when empty.
            If Len(MNS$(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) = 0 Then
                Return Nothing
            Else
                Return Microsoft.VisualBasic.Left(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name), 1)
            End If
        End If
    End Function

End Module
