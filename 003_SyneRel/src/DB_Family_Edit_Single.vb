' Loads one table or query from the family database into the shared Dtset_S_E data set under the
' name QRY_1. Callers then read, edit, add and delete its rows by position before writing them
' back. OpenSE fills the set through DataadapterE and attaches a command builder so SaveSE can
' generate the insert, update and delete statements. The View, Edit and Row helpers all work on
' that same table, so OpenSE must run first. New rows pass through the module-level SE_dsNewRow,
' which the global edit module also uses.
Imports System.Data.OleDb

Module DB_Family_Edit_Single
    Public Sub OpenSE(ByVal Table_Name As String)
        Dtset_S_E = Get_Family_DB_Single_Edit_Table(Table_Name, "QRY_1")
        ' The builder lives on only through its link to DataadapterE, which it supplies with
        ' generated commands when Update needs them.
        Dim MyF As New OleDbCommandBuilder(DataadapterE)


    End Sub
    Public Function Get_Family_DB_Single_Edit_Table(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet

        Dim dsx As New DataSet
        Try
            ' A bare table name is wrapped as a full query, so Members becomes SELECT * FROM
            ' Members;.
            If Left(Sql1, 6) <> "SELECT" Then
                Sql1 = "SELECT * FROM " & Sql1 & ";"
            End If
            ' Table name and sort order must be provided or the result set is read only
            DataadapterE = New OleDbDataAdapter(Sql1, adoconnection)
            DataadapterE.Fill(dsx, Ds_name)
            ' Highest row index, so an empty result gives -1.
            MaxRowSE = dsx.Tables(Ds_name).Rows.Count - 1
            Return dsx

        Catch ex As Exception
            ' Failures go back to the caller with the original stack, unlike the global version,
            ' which reports them and returns the data set.
            Throw

        End Try
    End Function
    Public Function ViewSE(ByVal Column_Name As String, ByVal Row_position As Integer)
        ' The name column is matched in any case and is resolved through Given_Name.
        If UCase(Column_Name) = "NAME" Then
            Return Given_Name("QRY_1", Row_position, Dtset_S_E)
        End If

        If Len(MNS(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            If Year_Date_Format_In_Two_Digits = True Then
                Try
                    ' When the two-digit year option is on, date values come back as text in
                    ' Forced_Date_Format; a failed conversion falls through to the raw value.
                    If IsDate(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name)) = True Then
                        Return CDate(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name)).ToString(Forced_Date_Format)
                    End If
                Catch ex As Exception

                End Try
            End If
            Return Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
        Else
            ' Both DBNull and empty text return Nothing.
            Return Nothing
        End If
    End Function
    Public Function ViewSEL(ByVal Column_Name As String, ByVal Row_position As Integer)
        If UCase(Column_Name) = "NAME" Then
            Return Left(Given_Name("QRY_1", Row_position, Dtset_S_E), 1)
        End If

        If Len(MNS(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) = 0 Then
            Return Nothing
        Else

            Return Left(Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name), 1)
        End If
    End Function

    Public Function Given_Name(Table_Name As String, pos As Integer, dts As DataSet) As String
        Dim hide_num As Integer = dts.Tables(Table_Name).Rows(pos).Item("Preferred_Name_hidden")
        Static Only_Once_Hide As Integer
        ' When Only_Once_Hide is -1, the hidden flag is ignored and a non-empty preferred name is
        ' used.
        Select Case Only_Once_Hide
            Case -1
                hide_num = 0
            Case Else
        End Select
        ' For example, preferred_name Bob with Preferred_Name_hidden 0 returns Bob. A non-zero
        ' flag or an empty preferred name returns Name instead.
        If Len(MNS(dts.Tables(Table_Name).Rows(pos).Item("preferred_name"))) > 0 And hide_num = 0 Then
            Return dts.Tables(Table_Name).Rows(pos).Item("preferred_name")
        Else
            Return dts.Tables(Table_Name).Rows(pos).Item("Name")
        End If
    End Function

    Public Sub Test_String_For_Being_Empty_SE(ByRef NewData As Object)
        If Developer_Edition = False Then On Error Resume Next
        ' Nothing and empty strings become DBNull.Value, so the column is saved as null. Outside
        ' the developer edition any error here is ignored, and NewData is left as given.
        If Len(NewData) = 0 Then NewData = DBNull.Value
        If TypeOf (NewData) Is String Then
            If String.IsNullOrEmpty(NewData) Then NewData = Nothing

        End If


    End Sub
#Region "Editing"
    Public Sub EditSE(ByVal Column_Name As String, ByVal Row_position As Integer, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE(NewData)
        ' Table names in a DataSet match without regard to case, so Qry_1 finds QRY_1.
        Dtset_S_E.Tables("Qry_1").Rows(Row_position).Item(Column_Name) = NewData

    End Sub

    Public Sub SaveSE()
        Static save_error_once_only As Integer
        ' When save_error_once_only is -1, update errors are swallowed; in any other state they
        ' reach the caller.
        Select Case save_error_once_only
            Case -1
                Try
                    DataadapterE.Update(Dtset_S_E, "QRY_1")
                Catch ex As Exception
                    If Developer_Edition = True Then MsgBox("An error occurred in the data save area SaveSe while  in developer edition mode.", MsgBoxStyle.Information, PC)
                End Try
            Case Else
                DataadapterE.Update(Dtset_S_E, "QRY_1")
        End Select
    End Sub

#End Region
#Region "Rows"
    Public Sub AddRowSE()
        ' Adding a row takes three calls in order: AddRowSE makes a detached row, RowDataSE fills
        ' its columns and UpdateRowSE adds it to the table. SaveSE then writes it.
        SE_dsNewRow = Dtset_S_E.Tables("QRY_1").NewRow
    End Sub
    Public Sub RowDataSE(ByVal Column_Name As String, ByVal NewData As Object)
        Test_String_For_Being_Empty_SE(NewData)
        SE_dsNewRow.Item(Column_Name) = NewData
    End Sub
    Public Sub UpdateRowSE()
        Dtset_S_E.Tables("QRY_1").Rows.Add(SE_dsNewRow)
    End Sub
    Public Sub DeleteRowSE(ByVal Row_Position As Integer)
        ' Delete only marks a loaded row, so later positions keep their indexes until the next
        ' save. A row added since the fill is removed at once.
        Dtset_S_E.Tables("Qry_1").Rows(Row_Position).Delete()
    End Sub
    Public Sub DeleteAllRowsSE()
        Dim i As Integer
        For i = Dtset_S_E.Tables("Qry_1").Rows.Count - 1 To 0 Step -1
            Dtset_S_E.Tables("Qry_1").Rows(i).Delete()
        Next i
    End Sub

    Public Function RowStateSE(ByVal Row As Integer) As Integer
        Try : Return Dtset_S_E.Tables("Qry_1").Rows(Row).RowState
        Catch ex As Exception
            ' A position that cannot be read, such as one past the last row, is reported as
            ' Deleted.
            Return DataRowState.Deleted
        End Try
    End Function
#End Region
    Public Function SE_LRow(ByVal sql As String)
        ' The argument is a DataTable filter expression, not SQL, and the result is an array of
        ' matching rows from the first table.
        SE_LRow = Dtset_S_E.Tables(0).Select(sql)
    End Function
    Public Function SE2_LRow(ByVal sql As String)
        SE2_LRow = Dtset_S_E2.Tables(0).Select(sql)
    End Function
    Public Function Vrow(ByVal dt As Object)
        ' Returns the value unchanged, or Nothing when it is DBNull or empty.
        If Len(MNS(dt)) > 0 Then
            Return dt
        Else
            Return Nothing
        End If

    End Function
End Module
