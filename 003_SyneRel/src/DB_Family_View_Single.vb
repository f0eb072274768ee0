''' <summary>
''' Loads a query result into the shared Dtset_S_V dataset and reads single cells from it for
''' display. OpenSV fills the table QRY_1 through Get_Family_DB_Single_View_Table, which also sets
''' MaxRowSV. ViewSV and ViewSVL then read from that table, so OpenSV must run first and row
''' positions must lie between 0 and MaxRowSV. On a database error the function reports it, sets
''' MaxRowSV to -1 and returns the dataset as it stands.
''' </summary>
Module DB_Family_View_Single
    Friend Sub OpenSV(ByVal Table_Name As String)
        Dtset_S_V = Get_Family_DB_Single_View_Table(Table_Name, "QRY_1")
    End Sub
    Public Function Get_Family_DB_Single_View_Table(ByVal Sql1 As String, Ds_name As String) As DataSet
        Dim co_stat As Integer, adp As Object, Extra_Info As String
        Dim ds As New DataSet
        Try
            ' Text that does not begin with SELECT is treated as a table name, so "Family" becomes
            ' "SELECT * FROM Family;", while a full query passes through unchanged.
            If Microsoft.VisualBasic.Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " & Sql1 & ";"
            adp = New OleDb.OleDbDataAdapter(Sql1, adoconnection)
            adp.Fill(ds, Ds_name)
            ' This holds the last row index, so an empty result gives -1, as does a failure.
            MaxRowSV = ds.Tables(Ds_name).Rows.Count - 1
            adp.Dispose()
            Return ds
        Catch ex As Exception
            MaxRowSV = -1
            Save_SQL_Error(Sql1, "OpenSV")
            ' This message gets its own guidance box pointing the user to the complex search
            ' option, instead of the general database error report.
            If ex.Message = "Query is too complex." Then
                If co_stat = 0 Then
                    MsgBox("A complex filter combination has been entered in which the program is unable to retrieve the data while it is in 'Standard Search Mode'." & Carriage_R_D & "Please enter the filters window and choose the 'More' option, on the 'More Filters' window select 'Complex Search' before attempting to load in the data with the complex filter arrangement that has been selected.", MsgBoxStyle.Information, Pc)
                Else
                    Extra_Info = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
                    err("OpenSV ", ex, Extra_Info, 0)
                End If
                Return ds
            End If
            Extra_Info = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -'" & Sql1 & "'"
            err("OpenSV ", ex, Extra_Info, 0)
            Return ds
        End Try
    End Function
    Public Function ViewSV(ByVal Column_Name As String, Row_position As Integer)
        ' The NAME column is matched in any letter case and built by Given_Name rather than read
        ' directly from the row.
        If UCase(Column_Name) = "NAME" Then Return Given_Name("QRY_1", Row_position, Dtset_S_V)
        If Len(MNS(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            ' When two-digit years are in use, date values are reformatted with
            ' Forced_Date_Format; if the conversion throws, the raw value below is returned
            ' instead.
            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    If IsDate(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) = True Then
                        Return CDate(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                    End If
                Catch ex As Exception
                End Try
            End If
            Return Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            Return Nothing
        End If
    End Function
    Public Function ViewSVL(ByVal Column_Name As String, Row_position As Integer)
        ' Only the first character is returned, whether from the built name or from the stored
        ' value.
        If UCase(Column_Name) = "NAME" Then Return Microsoft.VisualBasic.Left(Given_Name("QRY_1", Row_position, Dtset_S_V), 1)
        If Len(MNS(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) = 0 Then Return Nothing Else Return Microsoft.VisualBasic.Left(CStr(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(Column_Name)), 1)
    End Function

End Module
