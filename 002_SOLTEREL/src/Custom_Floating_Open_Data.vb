''' <summary>
''' Fills the module-level Table_Switch flag array to pick which report data tables to open, then
''' calls Setup_Report_Data_Tables. A slot set to -1 marks a table as wanted, and a slot left at 0
''' stays off. The flags come from entry statuses in Objects and from the section settings in
''' Custom. Each check only raises flags and none clears them, so the checks add up. The final call
''' runs after every flag is settled, so it sees the whole set.
''' </summary>
Module Custom_Floating_Open_Data
    Public Sub custom_Open_Data_files()
        ' ReDim without Preserve drops the flags from the previous pass and gives 51 zeroed slots
        ' (0 to 50), so each call starts from nothing. Only slot 20 is raised unconditionally.
        ReDim Table_Switch(50)
        Table_Switch(20) = -1

        ' Slots 0 and 1 stay off only when Objects(5) and Objects(6) both have status 0 and none
        ' of Objects(81) through Objects(99) has status -1. Every other combination raises both.
        If Objects(5).status = 0 And Objects(6).status = 0 Then
            ' One match in the range is enough, so the loop exits at the first object with status
            ' -1.
            For i = 81 To 99
                If Objects(i).status = -1 Then
                    Table_Switch(0) = -1
                    Table_Switch(1) = -1
                    Exit For
                End If
            Next
        Else
            'customer and supplier open at all times
            Table_Switch(0) = -1
            Table_Switch(1) = -1
        End If

        'check if supplier invoice is active 
        If Objects(99).status = -1 Then
            Table_Switch(20) = -1
        End If


        'check if sales is active
        If Objects(7).status = -1 Then
            ' Slots 21, 4 and 2 are raised together here and in both section blocks below, so
            ' sales and the first section choice open the same three tables.
            Table_Switch(21) = -1
            Table_Switch(4) = -1
            Table_Switch(2) = -1
        End If

        'check if section code is active 
        If Objects(103).status = -1 Then
            ' Subs_Section_Active holds a single choice, so at most one of these branches runs,
            ' and values outside 0 to 15 raise nothing. For example, a value of 5 raises slots 9
            ' and 10.
            If Custom.Subs_Section_Active = 0 Then '                               ' Subs_Section
                Table_Switch(21) = -1
                Table_Switch(4) = -1
                Table_Switch(2) = -1
            End If
            If Custom.Subs_Section_Active = 1 Then '                               ' Components
                Table_Switch(5) = -1
            End If
            If Custom.Subs_Section_Active = 2 Then '                               ' Serials
                Table_Switch(6) = -1
            End If
            If Custom.Subs_Section_Active = 3 Then '                               ' Parts
                Table_Switch(7) = -1
            End If
            If Custom.Subs_Section_Active = 4 Then '                               ' Word
                Table_Switch(8) = -1
            End If
            If Custom.Subs_Section_Active = 5 Then '                               ' Equipment & Corrective_Actions
                Table_Switch(9) = -1
                Table_Switch(10) = -1
            End If
            If Custom.Subs_Section_Active = 6 Then '                               ' IQC
                Table_Switch(11) = -1
            End If
            If Custom.Subs_Section_Active = 7 Then '                               ' Response_Matrix
                Table_Switch(12) = -1
            End If
            If Custom.Subs_Section_Active = 8 Then
                Table_Switch(13) = -1
            End If
            If Custom.Subs_Section_Active = 9 Then '                               'VISATEST
                Table_Switch(14) = -1
            End If
            If Custom.Subs_Section_Active = 10 Then '                               ' DCOC
                ' Section numbers and slots do not line up one to one: 10 maps to slot 16 and 11
                ' maps to slot 15, while 14 raises two slots.
                Table_Switch(16) = -1
            End If
            If Custom.Subs_Section_Active = 11 Then '                               ' ESD
                Table_Switch(15) = -1
            End If
            If Custom.Subs_Section_Active = 12 Then '                               ' ESD_workstations
                Table_Switch(17) = -1
            End If
            If Custom.Subs_Section_Active = 13 Then '                               ' Custom_Data
                Table_Switch(18) = -1
            End If
            If Custom.Subs_Section_Active = 14 Then '                               ' Words
                Table_Switch(19) = -1
                Table_Switch(23) = -1
            End If
            If Custom.Subs_Section_Active = 15 Then '                               ' FIFO
                Table_Switch(22) = -1
            End If

        Else

        End If

        'check if subsection is active 
        If Objects(104).status = -1 Then
            ' Each Subs_Active entry is tested on its own, unlike the single section choice above,
            ' so several tables can open at once. For example, entries 1 and 11 at -1 raise slots
            ' 5 and 15. A slot the section block already raised simply stays at -1.
            If Custom.Subs_Active(0) = -1 Then '                               ' Subs
                Table_Switch(21) = -1
                Table_Switch(4) = -1
                Table_Switch(2) = -1
            End If
            If Custom.Subs_Active(1) = -1 Then '                               ' Components
                Table_Switch(5) = -1
            End If
            If Custom.Subs_Active(2) = -1 Then '                               ' Serials
                Table_Switch(6) = -1
            End If
            If Custom.Subs_Active(3) = -1 Then '                               ' Parts
                Table_Switch(7) = -1
            End If
            If Custom.Subs_Active(4) = -1 Then '                               ' Word
                Table_Switch(8) = -1
            End If
            If Custom.Subs_Active(5) = -1 Then '                               ' Equipment & Corrective_Actions
                Table_Switch(9) = -1
                Table_Switch(10) = -1
            End If
            If Custom.Subs_Active(6) = -1 Then '                               ' IQC
                Table_Switch(11) = -1
            End If
            If Custom.Subs_Active(7) = -1 Then '                               ' Response_Matrix
                Table_Switch(12) = -1
            End If
            If Custom.Subs_Active(8) = -1 Then
                Table_Switch(13) = -1
            End If
            If Custom.Subs_Active(9) = -1 Then '                               'VISATEST
                Table_Switch(14) = -1
            End If
            If Custom.Subs_Active(10) = -1 Then '                               ' DCOC
                Table_Switch(16) = -1
            End If
            If Custom.Subs_Active(11) = -1 Then '                               ' ESD
                Table_Switch(15) = -1
            End If
            If Custom.Subs_Active(12) = -1 Then '                               ' ESD_workstations
                Table_Switch(17) = -1
            End If
            If Custom.Subs_Active(13) = -1 Then '                               ' Custom_Data
                Table_Switch(18) = -1
            End If
            If Custom.Subs_Active(14) = -1 Then '                               ' Words
                Table_Switch(19) = -1
                Table_Switch(23) = -1
            End If
            If Custom.Subs_Active(15) = -1 Then '                               ' FIFO
                Table_Switch(22) = -1
            End If
            ' Entry 16 is tested but raises no slot.
            If Custom.Subs_Active(16) = -1 Then '                               ' Temp
            End If
        Else

        End If

        ' Slot 3 and slots 24 to 50 are never raised in this routine.
        Call Setup_Report_Data_Tables()
    End Sub

End Module
