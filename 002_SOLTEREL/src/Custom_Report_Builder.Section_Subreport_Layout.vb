' Places the report's optional subreports inside the detail section, stacked below the designed
' content in the order the Custom settings give. Create_Section_Sub walks positions 0 to 16 and
' finds the settings slot that holds each one. For each active slot it builds the matching
' subreport and puts it 1 mm below the one before. The running offset starts from the detail
' height saved in Designed_Detail_Height, and the detail section is then resized to end just past
' the last control. Nothing happens unless entry 104 of Objects has status -1.
Imports GrapeCity.ActiveReports

Partial Public Class Custom_Report_Builder
    Inherits SectionReport

    ''' <summary>
    ''' Detail height as designed, saved on the first layout run. The method later enlarges
    ''' Detail1.Height, so reading Detail1.Height again on a second run would start the stack below
    ''' the previous run's growth. Saving it once means every run starts from the same base.
    ''' </summary>
    Private Designed_Detail_Height As Single?

    ''' <summary>
    ''' Can be called more than once, because the base height comes from the saved designed height.
    ''' Each call gives every control it places a new report instance.
    ''' </summary>
    Public Overloads Sub Create_Section_Sub()

        ' Running vertical offset, in the same units as Detail1.Height. It ends as the top of the
        ' last placed subreport.
        Dim SV As Single

        ' All of the layout depends on this status. For any other value the subreports, the detail
        ' height and Custom_Section_Print_Width are all left untouched.
        If Objects(104).status = -1 Then

            'Initialise to control layout header and groups
            'Every option will increase the header layout by the required amount
            If Not Designed_Detail_Height.HasValue Then Designed_Detail_Height = Detail1.Height
            ' Stacking starts from the designed height. Example: a detail designed at 2 in starts
            ' SV at 2 in.
            SV = Designed_Detail_Height.Value
            ' Records the print width used for this layout. Every subreport placed below also
            ' takes this width and sits at Left 0.
            Custom_Section_Print_Width = PrintWidth

            ' i is the next position to place. The Do loop ends only when i reaches 17, so
            ' Subs_Position must hold each value from 0 to 16. Each pass of the inner For scans
            ' all 17 slots and uses up any positions it meets in ascending order.
            Dim i As Integer = 0
            Do While i <> 17

                ' Example: slot 0 holds position 2, slot 1 holds position 0 and slot 2 holds
                ' position 1. The first pass skips slot 0, handles slot 1 (i becomes 1), then slot
                ' 2 (i becomes 2). The next pass handles slot 0. Placement therefore follows
                ' position, not slot index.
                For u As Integer = 0 To 16
                    If Custom.Subs_Position(u) = i Then

                        ' An inactive slot still uses up its position, because i advances further
                        ' down, but it adds no height and its control is not changed here.
                        If Custom.Subs_Active(u) = True Then
                            ' Subs_Number chooses which subreport fills this position. A value
                            ' outside 0 to 16 matches no Case, so the position is used up with
                            ' nothing placed.
                            Select Case Custom.Subs_Number(u)

                                ' Every case follows the same steps. A new report instance is
                                ' attached to its control, which is set to full print width at the
                                ' left edge and 1 mm high. Its top is set after SV moves down 1
                                ' mm, so consecutive controls touch exactly.
                                Case 0
                                    Section_Sub_Personal = New Section_Personal_Details
                                    SubSection_Personal.Report = Section_Sub_Personal
                                    SubSection_Personal.Left = 0
                                    SubSection_Personal.Height = CommonFunction.MMToInches(1)
                                    SubSection_Personal.Width = PrintWidth
                                    ' SV moves before Top is set, so the first control sits 1 mm
                                    ' below the designed height. Example: with a 2 in base and
                                    ' three active subreports, the tops are at 2 in plus 1 mm, 2
                                    ' mm and 3 mm.
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Personal.Top = SV
                                    SubSection_Personal.Visible = True

                                Case 1

                                    ' Same steps as Case 0. Only the report class and the control
                                    ' differ.
                                    Section_Sub_Status = New Section_Status
                                    SubSection_Status.Report = Section_Sub_Status
                                    SubSection_Status.Left = 0
                                    SubSection_Status.Height = CommonFunction.MMToInches(1)
                                    SubSection_Status.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Status.Top = SV
                                    SubSection_Status.Visible = True

                                Case 2
                                    Section_Sub_In_Group = New Section_In_Group
                                    SubSection_In_Group.Report = Section_Sub_In_Group
                                    SubSection_In_Group.Left = 0
                                    SubSection_In_Group.Height = CommonFunction.MMToInches(1)
                                    SubSection_In_Group.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_In_Group.Top = SV
                                    SubSection_In_Group.Visible = True

                                Case 3
                                    Section_Sub_Ministry = New Section_Ministry
                                    SubSection_Ministry.Report = Section_Sub_Ministry
                                    SubSection_Ministry.Left = 0
                                    SubSection_Ministry.Height = CommonFunction.MMToInches(1)
                                    SubSection_Ministry.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Ministry.Top = SV
                                    SubSection_Ministry.Visible = True

                                Case 4
                                    Section_Sub_Medical = New Section_Medical
                                    SubSection_Medical.Report = Section_Sub_Medical
                                    SubSection_Medical.Left = 0
                                    SubSection_Medical.Height = CommonFunction.MMToInches(1)
                                    SubSection_Medical.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Medical.Top = SV
                                    SubSection_Medical.Visible = True

                                Case 5
                                    Section_Sub_Relationship = New Section_Relationship
                                    SubSection_Relationship.Report = Section_Sub_Relationship
                                    SubSection_Relationship.Left = 0
                                    SubSection_Relationship.Height = CommonFunction.MMToInches(1)
                                    SubSection_Relationship.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Relationship.Top = SV
                                    SubSection_Relationship.Visible = True
                                Case 6
                                    ' Each Case replaces the field's earlier report instance, so a
                                    ' repeated call drops whatever report the control held before.
                                    Section_Sub_In_Date = New Section_In_Date
                                    SubSection_In_Date.Report = Section_Sub_In_Date
                                    SubSection_In_Date.Left = 0
                                    SubSection_In_Date.Height = CommonFunction.MMToInches(1)
                                    SubSection_In_Date.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_In_Date.Top = SV
                                    SubSection_In_Date.Visible = True
                                Case 7
                                    Section_Sub_Flexi = New Section_Flexi
                                    SubSection_Flexi.Report = Section_Sub_Flexi
                                    SubSection_Flexi.Left = 0
                                    SubSection_Flexi.Height = CommonFunction.MMToInches(1)
                                    SubSection_Flexi.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Flexi.Top = SV
                                    SubSection_Flexi.Visible = True
                                Case 8
                                    Section_Sub_Sms = New Section_Sms
                                    SubSection_Sms.Report = Section_Sub_Sms
                                    SubSection_Sms.Left = 0
                                    SubSection_Sms.Height = CommonFunction.MMToInches(1)
                                    SubSection_Sms.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Sms.Top = SV
                                    SubSection_Sms.Visible = True
                                Case 9
                                    Section_Sub_Email = New Section_Email
                                    SubSection_Email.Report = Section_Sub_Email
                                    SubSection_Email.Left = 0
                                    SubSection_Email.Height = CommonFunction.MMToInches(1)
                                    SubSection_Email.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Email.Top = SV
                                    SubSection_Email.Visible = True

                                Case 10
                                    Section_Sub_Family_Contacts = New Section_Family_Contacts
                                    SubSection_Family_Contacts.Report = Section_Sub_Family_Contacts
                                    SubSection_Family_Contacts.Left = 0
                                    SubSection_Family_Contacts.Height = CommonFunction.MMToInches(1)
                                    SubSection_Family_Contacts.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Family_Contacts.Top = SV
                                    SubSection_Family_Contacts.Visible = True

                                Case 11
                                    Section_Sub_Family_Groups = New Section_Family_Groups
                                    SubSection_Family_Groups.Report = Section_Sub_Family_Groups
                                    SubSection_Family_Groups.Left = 0
                                    SubSection_Family_Groups.Height = CommonFunction.MMToInches(1)
                                    SubSection_Family_Groups.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Family_Groups.Top = SV
                                    SubSection_Family_Groups.Visible = True

                                ' The cases are spaced identically. Adding a subreport means a new
                                ' Case here and a larger range in both the outer and inner loops.
                                Case 12
                                    Section_Sub_Family_Events = New Section_Family_Events
                                    SubSection_Family_Events.Report = Section_Sub_Family_Events
                                    SubSection_Family_Events.Left = 0
                                    SubSection_Family_Events.Height = CommonFunction.MMToInches(1)
                                    SubSection_Family_Events.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Family_Events.Top = SV
                                    SubSection_Family_Events.Visible = True

                                Case 13
                                    Section_Sub_Family_Dates = New Section_Family_Dates
                                    SubSection_Family_Dates.Report = Section_Sub_Family_Dates
                                    SubSection_Family_Dates.Left = 0
                                    SubSection_Family_Dates.Height = CommonFunction.MMToInches(1)
                                    SubSection_Family_Dates.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Family_Dates.Top = SV
                                    SubSection_Family_Dates.Visible = True

                                Case 14
                                    Section_Sub_Family_Visitation = New Section_Family_Visitation
                                    SubSection_Family_Visitation.Report = Section_Sub_Family_Visitation
                                    SubSection_Family_Visitation.Left = 0
                                    SubSection_Family_Visitation.Height = CommonFunction.MMToInches(1)
                                    SubSection_Family_Visitation.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Family_Visitation.Top = SV
                                    SubSection_Family_Visitation.Visible = True

                                Case 15
                                    Section_Sub_Family_Memo = New Section_Family_Memo
                                    SubSection_Family_Memo.Report = Section_Sub_Family_Memo
                                    SubSection_Family_Memo.Left = 0
                                    SubSection_Family_Memo.Height = CommonFunction.MMToInches(1)
                                    SubSection_Family_Memo.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Family_Memo.Top = SV
                                    SubSection_Family_Memo.Visible = True

                                ' Highest Subs_Number handled. Each number maps to one fixed
                                ' control, so two slots with the same number would both set up
                                ' that same control, and the later position's Top would win.
                                Case 16
                                    ' The field and control keep the Family_Notes name, while the
                                    ' report class assigned to them is Section_Family_Notebook.
                                    Section_Sub_Family_Notes = New Section_Family_Notebook
                                    SubSection_Family_Notes.Report = Section_Sub_Family_Notes
                                    SubSection_Family_Notes.Left = 0
                                    SubSection_Family_Notes.Height = CommonFunction.MMToInches(1)
                                    SubSection_Family_Notes.Width = PrintWidth
                                    SV = SV + CommonFunction.MMToInches(1)
                                    SubSection_Family_Notes.Top = SV
                                    SubSection_Family_Notes.Visible = True

                            End Select
                        End If
                        ' i advances inside the position match but outside the active test, so
                        ' inactive positions are still passed over. If this moved inside the
                        ' active test, i would stay stuck at an inactive position and the Do loop
                        ' would never end.
                        i += 1
                    End If
                Next
            Loop
            ' Leaves 1 mm below the last control's top, which covers its 1 mm height. Example: a 2
            ' in base with three active subreports gives SV of 2 in plus 3 mm and a detail of 2 in
            ' plus 4 mm. With none active, the detail becomes the designed height plus 1 mm.
            Detail1.Height = SV + CommonFunction.MMToInches(1)
        End If
    End Sub

End Class
