' Loads query results into the shared Data_View and reads field text from its rows, using a
' preferred name in place of the Name column when the hiding settings allow it. Load_DV opens and
' closes the database around the query only when Wifi_Active is -1, and Get_Single_data_View fills
' a DataSet through the shared adoconnection, wraps its first table in a DataView and stores the
' last row index in MaxRowDVSV. Data_View must be loaded before DV_Given_Name or DVE1 index it.
Imports System.data
Imports System.data.oledb
Imports VB = Microsoft.VisualBasic

Module DataView_S_E

    Public Function DV_Given_Name(ByVal pos As Integer) As String
        Dim hide_prefer As Integer
        ' The stored flag is converted from text to Integer; Hidden_Prefer_Given = -1 forces it to
        ' show, and Suppress_data_check(21) = -1 then overrides both to hide.
        hide_prefer = Data_View(pos).Item("Preferred_Name_hidden").ToString
        If Hidden_Prefer_Given = -1 Then hide_prefer = 0
        If Suppress_data_check(21) = -1 Then
            hide_prefer = -1
        End If

        ' A non-empty preferred name is used only when not hidden; with
        ' Add_preferred_Name_To_Given_Name = -1, Name "Robert" and preferred "Bob" give "Robert
        ' (Bob)", otherwise just "Bob".
        If Len(MNS(Data_View(pos).Item("preferred_name").ToString)) > 0 And hide_prefer = 0 Then
            If Add_preferred_Name_To_Given_Name = -1 Then
                DV_Given_Name = Data_View(pos).Item("Name").ToString & " (" & Data_View(pos).Item("preferred_name").ToString & ")"
            Else
                DV_Given_Name = Data_View(pos).Item("preferred_name").ToString
            End If

        Else
            DV_Given_Name = Data_View(pos).Item("Name").ToString
        End If
    End Function

    ''' <summary>
    ''' Blank values come back as Nothing, not an empty string, and a NAME column in any letter case
    ''' goes through the preferred-name rule.
    ''' </summary>
    Public Function DVE1(ByVal column_name As String, ByVal Row_position As Integer)
        If UCase(column_name) = "NAME" Then
            DVE1 = DV_Given_Name(Row_position)
            Exit Function
        End If
        If Len(MNS(Data_View(Row_position).Item(column_name).ToString)) > 0 Then
            DVE1 = Data_View(Row_position).Item(column_name).ToString
        Else
            DVE1 = Nothing
        End If
    End Function
    Public Sub Load_DV(ByVal sql As String)
        If Wifi_Active = -1 Then
            ' With Wifi_Active = -1 and no network, Data_View keeps its previous contents.
            If network_available() = 0 Then
                Exit Sub
            End If
            Open_Family_Database()
        End If

        If Connection_test = -1 Then Run_Connection_test()
        Data_View = Get_Single_data_View(sql, "QRY_1")
        If Wifi_Active = -1 Then
            Close_Family_Database()
        End If
    End Sub
    Public Sub Sort_DV(ByVal Sort As String)
        Data_View.Sort = Sort
    End Sub
    Public Function Get_Single_data_View(ByVal Sql1 As String, ByVal Ds_name As String) As DataView
        Dim Sql As String
        Dim Data_Set As New DataSet
        Dim dv As DataView = Nothing
        Try
            ' Text not starting with uppercase SELECT is treated as a table name, so "Members"
            ' becomes "SELECT * FROM Members;".
            If Left(Sql1, 6) <> "SELECT" Then
                Sql = "SELECT * FROM " & Sql1 & ";"
            Else
                Sql = Sql1
            End If
            dataAdapterV = New OleDbDataAdapter(Sql, adoconnection)
            dataAdapterV.Fill(Data_Set, Ds_name)
            dv = New DataView(Data_Set.Tables(0), "", "", DataViewRowState.CurrentRows)
            ' An empty result gives MaxRowDVSV = -1.
            MaxRowDVSV = Data_Set.Tables(Ds_name).Rows.Count - 1
            Data_Set.Dispose()
            dataAdapterV.Dispose()
            Get_Single_data_View = dv
        Catch ex As Exception
            Dim A As String
            A = "An error occurred while trying to access your database. It is suggested that you reboot this computer and if your database is stored on a server it is suggested that you reboot your server. The access point where the error occurred was -"
            err("Set Single Data View", ex, A, 0)
            Get_Single_data_View = dv
        End Try
    End Function
End Module
