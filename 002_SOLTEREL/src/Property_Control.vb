''' <summary>
''' Opens the properties dialog that matches the label currently highlighted in the designer. The
''' selected label is the first one in the array whose BackColor is Aqua. Its index goes into the
''' shared pass1, and its Tag chooses the dialog, either by a keyword (VLINE, HLINE, FRAME, LABEL)
''' or by a numeric type code. pass2 and pass3 are set before a dialog opens, and pass2 is read
''' again once it closes. When pass2 is 0, the remembered background colour for that index is copied
''' from Objects, and for some kinds the text properties are reset. Focus then returns to the
''' highlighted label.
''' </summary>
Module Property_Control

    Public Sub Activate_Properties(ByVal frm2 As Form, ByVal ObjectArray() As Label)

        Try

            ' Index -1 means no label is highlighted; Current_object scans from index 0, so if
            ' several labels are Aqua the lowest index is used.
            Dim Index As Integer = Current_object(ObjectArray)
            Dim VB6_type As Integer

            If Index = -1 Then

                MsgBox("Please select an object first", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                Return_Focus_To_object(ObjectArray)

                Exit Sub

            End If

            CursorBusy()

            ' The dialogs are created without arguments, so the selected index reaches them
            ' through the shared pass1.
            pass1 = Index

            If ObjectArray(Index).Tag.ToString = "VLINE" Then

                ' pass2 tells the shared line dialog which orientation it is editing: 1 for VLINE
                ' and 2 for HLINE.
                pass2 = 1
                Dim FRM_LINE As New Custom_Properties_Line

                FRM_LINE.ShowDialog()

                ' For lines the remembered colour comes from ForColor, whereas the other kinds use
                ' FillColor.
                If pass2 = 0 Then Object_background_colour_memory(Index) = Objects(Index).ForColor

            ElseIf ObjectArray(Index).Tag.ToString = "HLINE" Then

                pass2 = 2
                Dim FRM_LINE As New Custom_Properties_Line

                FRM_LINE.ShowDialog()

                If pass2 = 0 Then Object_background_colour_memory(Index) = Objects(Index).ForColor

            ElseIf ObjectArray(Index).Tag.ToString = "FRAME" Then

                Dim frm As New Custom_Properties_Frame

                frm.ShowDialog()

                ' pass2 is not set before this dialog, so the check sees whatever value pass2
                ' holds after the frame dialog closes.
                If pass2 = 0 Then Object_background_colour_memory(Index) = Objects(Index).FillColor

            ElseIf ObjectArray(Index).Tag.ToString = "LABEL" Then

                ' pass3 is cleared only in this branch, just before the label dialog opens.
                pass3 = 0

                Dim FRM_LABEL As New Custom_Properties_Label

                FRM_LABEL.ShowDialog()

                ' The visible text is copied back from Objects whatever pass2 holds, so the
                ' designer shows the text the dialog stored.
                ObjectArray(Index).Text = Objects(Index).Label_text

                If pass2 = 0 Then

                    Reset_Text_Properties(Index, Objects, ObjectArray)

                    Object_background_colour_memory(Index) = Objects(Index).FillColor

                End If

            Else
            
                '-----------------------------------------------------
                '   gets details of object and passes them to the form
                '   This allows a generalised form to set parameters 
                '-----------------------------------------------------
                VB6_type = CInt(Val(ObjectArray(Index).Tag.ToString))

                ' Val reads only the leading digits of the Tag, so "7" or "7x" both give 7. A
                ' non-numeric Tag gives 0, which matches no Case, so no dialog opens.
                Select Case VB6_type

                    Case 1, 2, 3, 4, 5, 82 To 100, 106 To 108

                        ' Type 5 uses the same generic dialog as the rest of this group but is
                        ' flagged with pass2 = -1 instead of 0.
                        If VB6_type = 5 Then

                            pass2 = -1

                        Else

                            pass2 = 0

                        End If

                        Dim FRM_OBJECT As New Custom_Properties_Object

                        FRM_OBJECT.ShowDialog()

                        If pass2 = 0 Then

                            Object_background_colour_memory(Index) = Objects(Index).FillColor

                            Reset_Text_Properties(Index,
                                              Objects,
                                              ObjectArray)

                        End If

                    Case 6, 7, 8

                        ' The flexible dialog receives the exact type, 6, 7 or 8, through pass2.
                        pass2 = VB6_type

                        Dim FRM_OBJECT As New Custom_Properties_Object_Flexi

                        FRM_OBJECT.ShowDialog()

                        If pass2 = 0 Then

                            Object_background_colour_memory(Index) = Objects(Index).FillColor

                            Reset_Text_Properties(Index,
                                              Objects,
                                              ObjectArray)

                        End If

                    Case 9

                        pass2 = VB6_type

                        Dim FRM_OBJECT As New Custom_Properties_Portrait

                        ' No colour or text refresh follows the portrait dialog.
                        FRM_OBJECT.ShowDialog()

                    Case 101 To 103

                        ' Each header type selects its own range of header objects, with starts 50
                        ' apart: 101 gives 0 to 28, 102 gives 50 to 78, and 103 gives 100 to 128.
                        If VB6_type = 101 Then

                            Current_Header_Objects_lowerbound = 0
                            Current_Header_Objects_Upperbound = 28

                        End If

                        If VB6_type = 102 Then

                            Current_Header_Objects_lowerbound = 50
                            Current_Header_Objects_Upperbound = 78

                        End If

                        If VB6_type = 103 Then

                            Current_Header_Objects_lowerbound = 100
                            Current_Header_Objects_Upperbound = 128

                        End If

                        pass2 = VB6_type

                        Dim FRM_OBJECT As New Report_Header_Footer

                        ' These report dialogs are shown modally with frm2 as owner, unlike the
                        ' property dialogs above, which are shown without one.
                        FRM_OBJECT.ShowDialog(frm2)

                    Case 104

                        pass2 = VB6_type
                        Dim FRM_OBJECT As New Report_Section_Sub_Reports

                        FRM_OBJECT.ShowDialog(frm2)

                    Case 105

                        ' pass2 is left untouched for this dialog and keeps its earlier value.
                        Dim FRM_Sub_Reports As New Report_Sub_Reports

                        FRM_Sub_Reports.ShowDialog(frm2)

                End Select

            End If

100:        Return_Focus_To_object(ObjectArray)

        Catch ex As Exception

            ' Any exception, including one raised inside a dialog, is reported here, and focus is
            ' then not returned to the label.
            Error_Control.err("Custom Report Properties", ex, "", 0)

        End Try

    End Sub

    Private Function Current_object(ByVal ObjectArray() As Label) As Integer

        ' UBound gives the last index, so the loop covers every label. An empty array gives -1,
        ' the loop never runs, and -1 is returned.
        Dim number_of_lines As Integer = UBound(ObjectArray, 1)

        For X As Integer = 0 To number_of_lines

            If ObjectArray(X).BackColor = Color.Aqua Then

                Return X

            End If

        Next

        Return -1

    End Function
    ''' <summary>
    ''' Uses the same Aqua test as Current_object, so focus goes to the first label that is
    ''' highlighted once the dialog has closed.
    ''' </summary>
    Private Sub Return_Focus_To_object(ByVal ObjectArray() As Label)

        Dim number_of_lines As Integer = UBound(ObjectArray, 1)

        For X As Integer = 0 To number_of_lines

            If ObjectArray(X).BackColor = Color.Aqua Then

                ObjectArray(X).Focus()

                Exit For

            End If

        Next

    End Sub

End Module
