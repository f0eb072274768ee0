''' <summary>
''' Rebuilds the column layout of the shared master tables according to the global
''' Format_Progress_Run mode. Create_Table first clears Master_Table and Master_Table2 through
''' Reset_table, then adds one of three column sets. Modes 1 and 2 fill Master_Table, and mode 3
''' fills Dash_Master_Table, which Reset_table does not clear. When Format_mapping is True, each
''' builder first opens "Tbl_Address" through OpenSV3.
''' </summary>
Module Create_Master_Table
    Public Sub Create_Table()
        Reset_table()
        ' Any value other than 1, 2 or 3 leaves Master_Table with no columns after the reset.
        Select Case Format_Progress_Run
            Case 1
                Create_Table1()
            Case 2
                Create_Table2()
            Case 3
                Create_Table3()
        End Select
    End Sub
    Public Sub Reset_table()
        ' A failing Clear or Reset skips to the next statement, so one failure does not stop the
        ' other table from being cleared.
        On Error Resume Next
        Master_Table.Columns.Clear()
        Master_Table.Reset()
        Master_Table2.Columns.Clear()
        Master_Table2.Reset()

    End Sub
    Public Sub Create_Table1()
        If Format_mapping = True Then OpenSV3("Tbl_Address")
        Master_Table.Columns.Add("Surname", GetType(String))
        Master_Table.Columns.Add("Name", GetType(String))
        Master_Table.Columns.Add("surname_id", GetType(Integer))
        Master_Table.Columns.Add("Person_id", GetType(Integer))
        Master_Table.Columns.Add("Position", GetType(Integer))
    End Sub
    Public Sub Create_Table2()
        ' Only mode 2 opens "Tbl_personal_details", and it does so whether or not Format_mapping
        ' is set.
        OpenSV2("Tbl_personal_details")
        If Format_mapping = True Then OpenSV3("Tbl_Address")
        Master_Table.Columns.Add("Surname", GetType(String))
        Master_Table.Columns.Add("Name", GetType(String))
        Master_Table.Columns.Add("School Year", GetType(String))
        Master_Table.Columns.Add("Person_id", GetType(Integer))
        Master_Table.Columns.Add("surname_id", GetType(Integer))

    End Sub
    Public Sub Create_Table3()
        If Format_mapping = True Then OpenSV3("Tbl_Address")
        ' A DataTable rejects a duplicate column name, so Dash_Master_Table must not already hold
        ' these columns.
        Dash_Master_Table.Columns.Add("Surname", GetType(String))
        Dash_Master_Table.Columns.Add("Name", GetType(String))
        Dash_Master_Table.Columns.Add("surname_id", GetType(Integer))
        Dash_Master_Table.Columns.Add("Person_id", GetType(Integer))
        Dash_Master_Table.Columns.Add("Position", GetType(Integer))

    End Sub


End Module
