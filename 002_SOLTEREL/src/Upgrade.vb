Imports System.Data.OleDb
Imports System.IO

Module Upgrade
    '***********************************************************************
    'OLDSV1 - Load column data fromm Data set for the Old DB
    Public Function OLDSV1(ByVal column_name As String, ByVal Row_position As Integer) As Object
        Upgrade_Null_Field = 0
        'Load column data from Data set
        If Len(DB_Common.MNS(Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(column_name))) > 0 Then
            OLDSV1 = Dtset_S_V.Tables("QRY_1").Rows(Row_position).Item(column_name)
            Exit Function
        End If


        Upgrade_Null_Field = -1 'Found a Null record that needs to be reversed.
        OLDSV1 = Nothing
    End Function

    'NEW-VIEW DB---------------------------------------
    'New_ViewSE - Load column data fromm Data set for the NEW_DB
    Public Function New_ViewSE(ByVal Column_Name As String, ByVal Row_position As Integer) As Object
        'Load column data from Data set
        If Len(DB_Common.MNS(NEW_Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            New_ViewSE = NEW_Dtset_S_E.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
            Exit Function
        End If
        New_ViewSE = Nothing
    End Function
    'NEW-VIEW DB---------------------------------------
    'New_ViewSE2 - Load column data fromm Data set for the NEW_DB
    Public Function New_ViewSE2(ByVal Column_Name As String, ByVal Row_position As Integer) As Object
        'Load column data from Data set
        If Len(DB_Common.MNS(NEW_Dtset_S_E2.Tables("QRY_1").Rows(Row_position).Item(Column_Name))) > 0 Then
            New_ViewSE2 = NEW_Dtset_S_E2.Tables("QRY_1").Rows(Row_position).Item(Column_Name)
            Exit Function
        End If
        New_ViewSE2 = Nothing
    End Function
    'SAVE DB 
    Public Sub New_SaveSE()
        'Save new address edit to main table using a data set
        NEWdataAdapterE.Update(NEW_Dtset_S_E, "QRY_1")
    End Sub
    'SAVE DB 
    Public Sub New_SaveSE2()
        'Save new address edit to main table using a data set
        NEWdataAdapterE2.Update(NEW_Dtset_S_E2, "QRY_1")
    End Sub
    'Add row
    Public Sub New_UpdateRowSE()
        NEW_Dtset_S_E.Tables("QRY_1").Rows.Add(New_dsNewRow)
    End Sub
    'Add row
    Public Sub New_UpdateRowSE2()
        NEW_Dtset_S_E2.Tables("QRY_1").Rows.Add(New_dsNewRow2)
    End Sub

    Public Sub New_AddRowSE()
        New_dsNewRow = NEW_Dtset_S_E.Tables("QRY_1").NewRow
    End Sub
    Public Sub New_AddRowSE2()
        New_dsNewRow2 = NEW_Dtset_S_E2.Tables("QRY_1").NewRow
    End Sub

    Public Sub New_RowDataSE(ByVal Column_Name As String, ByVal NewData As Object)
        Call Test_String_For_Being_Empty_SE(NewData)
        New_dsNewRow(Column_Name) = NewData
    End Sub
    Public Sub New_RowDataSE2(ByVal Column_Name As String, ByVal NewData As Object)
        Call Test_String_For_Being_Empty_SE(NewData)
        New_dsNewRow2(Column_Name) = NewData
    End Sub
    'Load up for normal edit
    Public Sub NEWSE_load(ByVal sql As String)
        NEW_Dtset_S_E = NEWGet_Single_Edit(sql, "QRY_1")
        Dim NEWcustCB As New OleDbCommandBuilder(NEWdataAdapterE)
    End Sub
    Public Function NEWGet_Single_Edit(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        'Replacement of tableadapters to assist scripting 
        'Handles generating datasets from SQL statements by converting them to dataset statements
        'Handles adding new records using dataset structure
        'Handles updating tables from dataset due to new record addition - Only used in single edit screens.
        'Must be used with CAUTION.
        Dim ds As New DataSet 'New Dataset.
        'Now to build SQL statement
        If Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " + Sql1 + ";"
        'Grab data
        NEWdataAdapterE = New OleDbDataAdapter(Sql1, New_DB)
        NEWdataAdapterE.Fill(ds, Ds_name)
        New_MaxRowSE = ds.Tables(Ds_name).Rows.Count - 1
        Return ds
    End Function
    Public Sub NEWSE_load2(ByVal sql As String)
        NEW_Dtset_S_E2 = NEWGet_Single_Edit2(sql, "QRY_1")
        Dim NEWcustCB As New OleDbCommandBuilder(NEWdataAdapterE2)
    End Sub
    Public Function NEWGet_Single_Edit2(ByVal Sql1 As String, ByVal Ds_name As String) As DataSet
        'Replacement of tableadapters to assist scripting 
        'Handles generating datasets from SQL statements by converting them to dataset statements
        'Handles adding new records using dataset structure
        'Handles updating tables from dataset due to new record addition - Only used in single edit screens.
        'Must be used with CAUTION.
        Dim ds As New DataSet 'New Dataset.
        'Now to build SQL statement
        If Left(Sql1, 6) <> "SELECT" Then Sql1 = "SELECT * FROM " + Sql1 + ";"
        'Grab data
        NEWdataAdapterE2 = New OleDbDataAdapter(Sql1, New_DB)
        NEWdataAdapterE2.Fill(ds, Ds_name)
        New_MaxRowSE2 = ds.Tables(Ds_name).Rows.Count - 1
        Return ds
    End Function

    Public Sub Decrypt_Old_Database(ByVal pth As String)
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If

        Application.DoEvents()

        Dim tfn = FreeFile() 'Gets the next available Handle for file.

        FileOpen(tfn, pth, OpenMode.Binary, OpenAccess.Write)

        Dim fignore As String
        'data conversion without changing file lenght. Able to convert by just changing 12 bytes
        fignore = "N" 'Change Jet version to unprotected
        FilePut(tfn, fignore, 66) 'Search for N in file and insert the fillchar
        fignore = "`" 'Remove password to blank.
        FilePut(tfn, fignore, 82) 'Search for fillchar and put a empty space



        FileClose(tfn)
    End Sub

    Public Sub Decrypt_New_Database(ByVal pth As String)
        If Developer_Edition = 0 Then
            On Error Resume Next
        End If

        Application.DoEvents()

        Dim tfn = FreeFile() 'Gets the next available Handle for file.

        FileOpen(tfn, pth, OpenMode.Binary, OpenAccess.Write)

        Dim fignore As String
        'data conversion without changing file lenght. Able to convert by just changing 12 bytes
        fignore = "N" 'Change Jet version to unprotected
        FilePut(tfn, fignore, 66) 'Search for N in file and insert the fillchar
        fignore = "`" 'Remove password to blank.
        FilePut(tfn, fignore, 82) 'Search for fillchar and put a empty space


        FileClose(tfn)
    End Sub

    Public Sub Crypt_OLD_Database(ByVal pth As String)
        On Error Resume Next

        Application.DoEvents()
        Dim tfn = FreeFile() 'Gets the next available Handle for file.

        FileOpen(tfn, pth, OpenMode.Binary, OpenAccess.Write)

        Dim fignore As String

        fignore = "M" 'Change Jet version to protected
        FilePut(tfn, fignore, 66) 'Search for N in file and insert the fillchar
        fignore = "'" 'Set new password.
        FilePut(tfn, fignore, 82) 'Search for fillchar and put a empty space

        FileClose(tfn)
    End Sub

End Module
