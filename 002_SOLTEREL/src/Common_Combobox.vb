''' <summary>
''' Each reader casts items to one ItemData class, so a combo must be filled by the matching
''' builder, or the cast throws.
''' </summary>
Module Common_Combobox
    '------------------------------------------
    '       COMMON COMBOBOX PROGRAMS
    '------------------------------------------
    '
    '
    Sub comboBuild12(combo_box As ComboBox, dt As Object, vl1 As Object, vl2 As Object, vl3 As Object)
        ' dt and vl3 are stored as strings; vl1 and vl2 keep their passed types.
        combo_box.Items.Add(New ItemData12(CStr(dt), vl1, vl2, CStr(vl3)))
    End Sub
    ''' <summary>
    ''' Out_position must be 1 to 3, and any other value returns Nothing. pos = -1 reads the
    ''' selected item and gives Nothing when none is selected. An explicit pos is not range-checked.
    ''' </summary>
    Function ComboItemD12(combo_box As ComboBox, Out_position As Integer, Optional pos As Integer = -1) As Object
        If pos = -1 Then
            If combo_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ComboItemD12 = CType(combo_box.Items(CInt(combo_box.SelectedIndex)), ItemData12).Value1
                    Case 2
                        ComboItemD12 = CType(combo_box.Items(CInt(combo_box.SelectedIndex)), ItemData12).Value2
                    Case 3
                        ComboItemD12 = CType(combo_box.Items(CInt(combo_box.SelectedIndex)), ItemData12).Value3
                End Select
            Else
                ComboItemD12 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ComboItemD12 = CType(combo_box.Items(pos), ItemData12).Value1
                Case 2
                    ComboItemD12 = CType(combo_box.Items(pos), ItemData12).Value2
                Case 3
                    ComboItemD12 = CType(combo_box.Items(pos), ItemData12).Value3
            End Select
        End If
    End Function
    Sub Tool_ComboBuild(Combo_box As ToolStripComboBox, dt As Object, Optional vl As Object = -1)
        ' THIS MODULE DISPLAYS THE COMBO BOX AS REQUESTED BY EITHER LOOKUP OR ASSOCIATED FUNCTIONS
        '    'DATA SET TO SHOW IS PASSED TO COMBO BOX. VL CONTAINS UNIQUE IDENTIFIER 
        '-------------------
        ' THIS PROGRAM BUILDS THE COMBO BOXES
        '  STD
        '  VL
        '  DT
        '--------------------
        ' VL PASSED
        '  GIVES A UNIQUE VALUE THAT CAN BE USED IN LOOKUP CROSS REFERENCE TABLES OR IN ASSOCIATED ACTIONS
        ' NO VL PARAMETER TO COMBO BUILD
        '  WILL STILL BUILD   BUT NO REFERENCE VALUE WILL BE AVAILALBE. ALL SITES WITH NO REFERENCE NUMBER
        '  SELECTED WILL BE RETURNED IN A MNS STATEMENT
        If vl = -1 Then
            ' Without vl a plain object is added, and ComboItemD or Tool_ComboItemD will fail to
            ' cast it. A real reference value of -1 cannot be stored because it is treated as
            ' omitted.
            Combo_box.Items.Add(dt)
        Else
            Combo_box.Items.Add(New ItemData(CStr(dt), vl))
        End If
    End Sub
    Sub ComboBuild(Combo_box As ComboBox, dt As Object, Optional vl As Object = -1)
        ' THIS MODULE DISPLAYS THE COMBO BOX AS REQUESTED BY EITHER LOOKUP OR ASSOCIATED FUNCTIONS
        '    'DATA SET TO SHOW IS PASSED TO COMBO BOX. VL CONTAINS UNIQUE IDENTIFIER 
        '-------------------
        ' THIS PROGRAM BUILDS THE COMBO BOXES
        '  STD
        '  VL
        '  DT
        '--------------------
        ' VL PASSED
        '  GIVES A UNIQUE VALUE THAT CAN BE USED IN LOOKUP CROSS REFERENCE TABLES OR IN ASSOCIATED ACTIONS
        ' NO VL PARAMETER TO COMBO BUILD
        '  WILL STILL BUILD   BUT NO REFERENCE VALUE WILL BE AVAILALBE. ALL SITES WITH NO REFERENCE NUMBER
        '  SELECTED WILL BE RETURNED IN A MNS STATEMENT
        If vl = -1 Then
            ' Without vl a plain object is added, and ComboItemD will fail to cast it. A real
            ' reference value of -1 is treated as omitted.
            Combo_box.Items.Add(dt)
        Else
            Combo_box.Items.Add(New ItemData(CStr(dt), vl))
        End If
    End Sub
    Sub comboBuild10(combo_box As ComboBox, dt As Object, vl1 As Object, vl2 As Object)
        ' vl2 is stored as a string and vl1 keeps its type.
        combo_box.Items.Add(New ItemData10(CStr(dt), vl1, CStr(vl2)))
    End Sub
    ''' <summary>
    ''' Out_position must be 1 or 2, and any other value returns Nothing. Other rules are as in
    ''' ComboItemD12.
    ''' </summary>
    Function ComboItemD10(combo_box As ComboBox, Out_position As Integer, Optional pos As Integer = -1) As Object

        If pos = -1 Then
            If combo_box.SelectedIndex > -1 Then
                Select Case Out_position
                    Case 1
                        ComboItemD10 = CType(combo_box.Items(CInt(combo_box.SelectedIndex)), ItemData10).Value1
                    Case 2
                        ComboItemD10 = CType(combo_box.Items(CInt(combo_box.SelectedIndex)), ItemData10).Value2
                End Select
            Else
                ComboItemD10 = Nothing
            End If
        Else
            Select Case Out_position
                Case 1
                    ComboItemD10 = CType(combo_box.Items(pos), ItemData10).Value1
                Case 2
                    ComboItemD10 = CType(combo_box.Items(pos), ItemData10).Value2
            End Select
        End If
    End Function
    ''' <summary>
    ''' Needs items added through ComboBuild with a vl. pos = -1 with no selection gives Nothing.
    ''' </summary>
    Function ComboItemD(Combo_box As ComboBox, Optional pos As Integer = -1) As Object
        If pos = -1 Then
            If Combo_box.SelectedIndex > -1 Then
                ComboItemD = CType(Combo_box.Items(CInt(Combo_box.SelectedIndex)), ItemData).Value1
            Else
                ComboItemD = Nothing
            End If
        Else
            ComboItemD = CType(Combo_box.Items(pos), ItemData).Value1
        End If
    End Function
    Function Tool_ComboItemD(Combo_box As ToolStripComboBox, Optional pos As Integer = -1) As Object
        If pos = -1 Then
            If Combo_box.SelectedIndex > -1 Then
                Tool_ComboItemD = CType(Combo_box.Items(CInt(Combo_box.SelectedIndex)), ItemData).Value1
            Else
                Tool_ComboItemD = Nothing
            End If
        Else
            Tool_ComboItemD = CType(Combo_box.Items(pos), ItemData).Value1
        End If
    End Function
    ''' <summary>
    ''' Only ToString is used, so this works for plain and ItemData items alike.
    ''' </summary>
    Function Tool_ComboDesc(Combo_box As ToolStripComboBox, Optional pos As Integer = -1) As String
        Dim Test As String
        If pos = -1 Then
            If Combo_box.SelectedIndex > -1 Then
                Test = Combo_box.Items(CInt(Combo_box.SelectedIndex)).ToString
                Tool_ComboDesc = Combo_box.Items(CInt(Combo_box.SelectedIndex)).ToString
            Else
                Tool_ComboDesc = Nothing
            End If
        Else
            Tool_ComboDesc = Combo_box.Items(pos).ToString
        End If
    End Function
    ''' <summary>
    ''' Only ToString is used, so this works for any item type. With no selection it returns Nothing
    ''' rather than an empty string.
    ''' </summary>
    Function ComboDesc(Combo_box As ComboBox, Optional pos As Integer = -1) As String
        Dim Test As String
        If pos = -1 Then
            If Combo_box.SelectedIndex > -1 Then
                Test = Combo_box.Items(CInt(Combo_box.SelectedIndex)).ToString
                ComboDesc = Combo_box.Items(CInt(Combo_box.SelectedIndex)).ToString
            Else
                ComboDesc = Nothing
            End If
        Else
            ComboDesc = Combo_box.Items(pos).ToString
        End If
    End Function
    Sub comboRemove(Combo_box As ComboBox, Optional pos As Integer = -1)
        ' With no selection nothing is removed. An explicit pos must be a valid index.
        If pos = -1 Then
            pos = Combo_box.SelectedIndex
            If pos > -1 Then
                Combo_box.Items.RemoveAt(pos)
            End If
        Else
            Combo_box.Items.RemoveAt(pos)
        End If
    End Sub
    Sub ComboBuild3(Combo_box As ComboBox, dt As Object, Optional vl As Object = -1)
        ' THIS MODULE DISPLAYS THE COMBO BOX AS REQUESTED BY EITHER LOOKUP OR ASSOCIATED FUNCTIONS
        '    'DATA SET TO SHOW IS PASSED TO COMBO BOX. VL CONTAINS UNIQUE IDENTIFIER 
        '-------------------
        ' THIS PROGRAM BUILDS THE COMBO BOXES
        '  STD
        '  VL
        '  DT
        '--------------------
        ' VL PASSED
        '  GIVES A UNIQUE VALUE THAT CAN BE USED IN LOOKUP CROSS REFERENCE TABLES OR IN ASSOCIATED ACTIONS
        ' NO VL PARAMETER TO COMBO BUILD
        '  WILL STILL BUILD   BUT NO REFERENCE VALUE WILL BE AVAILALBE. ALL SITES WITH NO REFERENCE NUMBER
        '  SELECTED WILL BE RETURNED IN A MNS STATEMENT

        Combo_box.Items.Add(New ItemData3(CStr(dt), vl))
    End Sub
    ''' <summary>
    ''' Items must come from ComboBuild3. An explicit pos is not range-checked.
    ''' </summary>
    Function ComboItemD3(Combo_box As ComboBox, Optional pos As Integer = -1) As Object
        If pos = -1 Then
            If Combo_box.SelectedIndex > -1 Then
                ComboItemD3 = CType(Combo_box.Items(Combo_box.SelectedIndex), ItemData3).Value1
            Else
                ComboItemD3 = Nothing
            End If
        Else
            ComboItemD3 = CType(Combo_box.Items(pos), ItemData3).Value1
        End If
    End Function
End Module
