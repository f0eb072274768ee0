' Applies per-report layout settings held in the Header_Objects and Objects tables to controls on
' this section report: stacking order of the page-footer headers, visibility of labels whose field
' is empty, and placement of the personal-details and floating subreports. Entries take part only
' when their status flag is -1, the integer value of True in Visual Basic. Each method reads those
' tables and sets properties on existing controls or subreport slots. Save_Memory and Load_Memory
' snapshot and restore five format flags so callers can change them and later put them back. The
' footer Format event renumbers pages as each footer is laid out.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Partial Public Class Custom_Report_Builder
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Stacks the active page-footer headers so that a smaller Zorder value ends up in front. It
    ''' finds the largest Zorder among active entries 100 to 150, then walks the levels from that
    ''' value down to 0 and calls BringToFront on each match. The control brought forward last is
    ''' topmost.
    ''' </summary>
    Public Sub Setup_Page_Footer_Z_Order()
        Try
            ' Starts at -1 so that, with no active entry, the level loop below runs from -1 down
            ' to 0 with Step -1 and does nothing.
            Dim highest_z_order As Integer = -1
            ' Only entries whose status is -1 count towards the maximum. Inactive entries are
            ' ignored even if they hold a larger Zorder.
            For y = 100 To 150
                If Header_Objects(y).status = -1 Then
                    If highest_z_order < Header_Objects(y).Zorder Then
                        highest_z_order = Header_Objects(y).Zorder
                    End If
                End If
            Next
            ' The levels run from high to low. With active Zorders 2, 1 and 0, level 2 is brought
            ' forward first, then 1, then 0, so the Zorder 0 control sits on top. Negative Zorders
            ' are never reached. When two entries share a level, the higher index is brought
            ' forward later and lands above the other.
            For h = highest_z_order To 0 Step -1
                For b = 100 To 150
                    If Header_Objects(b).status = -1 Then
                        If Header_Objects(b).Zorder = h Then
                            ' Only indexes 100 to 128 map to a control, Footer_Header1 to
                            ' Footer_Header29, which is the index minus 99. Active entries 129 to
                            ' 150 match no case and are left where they are.
                            Select Case b
                                Case 100
                                    Footer_Header1.BringToFront()
                                Case 101
                                    Footer_Header2.BringToFront()
                                Case 102
                                    Footer_Header3.BringToFront()
                                Case 103
                                    Footer_Header4.BringToFront()
                                Case 104
                                    Footer_Header5.BringToFront()
                                Case 105
                                    Footer_Header6.BringToFront()
                                Case 106
                                    Footer_Header7.BringToFront()
                                Case 107
                                    Footer_Header8.BringToFront()
                                Case 108
                                    Footer_Header9.BringToFront()
                                Case 109
                                    Footer_Header10.BringToFront()
                                Case 110
                                    Footer_Header11.BringToFront()
                                Case 111
                                    Footer_Header12.BringToFront()
                                Case 112
                                    Footer_Header13.BringToFront()
                                Case 113
                                    Footer_Header14.BringToFront()
                                Case 114
                                    Footer_Header15.BringToFront()
                                Case 115
                                    Footer_Header16.BringToFront()
                                Case 116
                                    Footer_Header17.BringToFront()
                                Case 117
                                    Footer_Header18.BringToFront()
                                Case 118
                                    Footer_Header19.BringToFront()
                                Case 119
                                    Footer_Header20.BringToFront()
                                Case 120
                                    Footer_Header21.BringToFront()
                                Case 121
                                    Footer_Header22.BringToFront()
                                Case 122
                                    Footer_Header23.BringToFront()
                                Case 123
                                    Footer_Header24.BringToFront()
                                Case 124
                                    Footer_Header25.BringToFront()
                                Case 125
                                    Footer_Header26.BringToFront()
                                Case 126
                                    Footer_Header27.BringToFront()
                                Case 127
                                    Footer_Header28.BringToFront()
                                Case 128
                                    Footer_Header29.BringToFront()

                            End Select
                        End If
                    End If
                Next
            Next
        Catch ex As Exception
            ' Any exception from a control call ends the whole pass and is handed to err with this
            ' context text. Controls already brought forward stay in their new order.
            err("Custom Report - Main Report Page Header Z Order", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the five current format flags into their matching memory fields. A caller can then
    ''' change the Format_ values for a pass and bring them back with Load_Memory.
    ''' </summary>
    Sub Save_Memory()
        alpha_Memory = format_add_alphabetical
        Title_memory = Format_include_Title
        Break_After_Record_memory = Format_forced_page_break_record
        Break_After_Alpha_memory = Format_forced_page_break_alpha
        format_Family_mode_Memory = Format_Family_Mode
    End Sub
    ''' <summary>
    ''' Restores the five format flags from the memory fields, reversing Save_Memory field for
    ''' field. If Save_Memory has not been called, the flags receive whatever the memory fields
    ''' already hold.
    ''' </summary>
    Sub Load_Memory()
        format_add_alphabetical = alpha_Memory
        Format_include_Title = Title_memory
        Format_forced_page_break_record = Break_After_Record_memory
        Format_forced_page_break_alpha = Break_After_Alpha_memory
        Format_Family_Mode = format_Family_mode_Memory
    End Sub
    ''' <summary>
    ''' Runs three steps on this report in a fixed order: set up the page line, work out the height
    ''' of the PageFooter1 area, then set up page numbering in that footer.
    ''' </summary>
    Sub Custom_Page_footer_Setup()
        Custom_Setup_Page_Line(Me, Page_Line)
        Custom_Find_Height_Of_Page_Footer_Area(Me, PageFooter1)
        Custom_Setup_Page_Numbering(Me, PageFooter1, Page_Numbering)
    End Sub
    ''' <summary>
    ''' ActiveReports raises Format each time PageFooter1 is laid out, once per rendered page. The
    ''' page number text is therefore refreshed on every page rather than set once.
    ''' </summary>
    Private Sub PageFooter1_Format(sender As Object, e As EventArgs) Handles PageFooter1.Format
        Custom_Report_Page_Number(Page_Numbering, Me)
    End Sub
    ''' <summary>
    ''' Hides a label when the field it is tied to has no text and shows it otherwise. This applies
    ''' only to object entries 21 to 40 that are active and have Label_Cancel set to -1. Entries
    ''' without those flags are left alone.
    ''' </summary>
    Sub Test_For_Blank_Labels()
        Try
            ' Each entry i controls the control named Objects followed by i + 1. For example,
            ' entry 21 toggles Objects22 and entry 40 toggles Objects41.
            For i = 21 To 40
                If Objects(i).status = -1 Then
                    If Objects(i).Label_Cancel = -1 Then
                        ' Resets for each entry, so one label's blank state never carries over to
                        ' the next. A value of 0 means the field has text and -1 means it is
                        ' blank.
                        Dim Blank_Label As Integer = 0
                        ' Label_Cancel_position picks which field text to test, from 1 (Objects3)
                        ' to 19 (Objects99). A position outside 1 to 19 tests nothing, so
                        ' Blank_Label stays 0 and the label is shown.
                        Select Case Objects(i).Label_Cancel_position
                            Case 1
                                ' Len of an empty string is 0, so only an empty text counts as
                                ' blank. Text made only of spaces has a nonzero length and keeps
                                ' the label visible.
                                If Len(Objects3.Text) = 0 Then Blank_Label = -1
                            Case 2
                                If Len(Objects4.Text) = 0 Then Blank_Label = -1
                            Case 3
                                If Len(Objects5.Text) = 0 Then Blank_Label = -1
                            Case 4
                                If Len(Objects82.Text) = 0 Then Blank_Label = -1
                            Case 5
                                If Len(Objects83.Text) = 0 Then Blank_Label = -1
                            Case 6
                                If Len(Objects84.Text) = 0 Then Blank_Label = -1
                            Case 7
                                If Len(Objects85.Text) = 0 Then Blank_Label = -1
                            Case 8
                                If Len(Objects86.Text) = 0 Then Blank_Label = -1
                            Case 9
                                If Len(Objects87.Text) = 0 Then Blank_Label = -1
                            Case 10
                                If Len(Objects88.Text) = 0 Then Blank_Label = -1
                            Case 11
                                If Len(Objects90.Text) = 0 Then Blank_Label = -1
                            Case 12
                                If Len(Objects91.Text) = 0 Then Blank_Label = -1
                            Case 13
                                If Len(Objects92.Text) = 0 Then Blank_Label = -1
                            Case 14
                                If Len(Objects93.Text) = 0 Then Blank_Label = -1
                            Case 15
                                If Len(Objects94.Text) = 0 Then Blank_Label = -1
                            Case 16
                                If Len(Objects95.Text) = 0 Then Blank_Label = -1
                            Case 17
                                If Len(Objects96.Text) = 0 Then Blank_Label = -1
                            Case 18
                                If Len(Objects98.Text) = 0 Then Blank_Label = -1
                            Case 19
                                If Len(Objects99.Text) = 0 Then Blank_Label = -1
                        End Select
                        ' Sets visibility both ways, so a label hidden for one record becomes
                        ' visible again when the next record's field has text.
                        Select Case i
                            Case 21
                                If Blank_Label = 0 Then
                                    Objects22.Visible = True
                                Else
                                    Objects22.Visible = False
                                End If
                            Case 22
                                If Blank_Label = 0 Then
                                    Objects23.Visible = True
                                Else
                                    Objects23.Visible = False
                                End If
                            Case 23
                                If Blank_Label = 0 Then
                                    Objects24.Visible = True
                                Else
                                    Objects24.Visible = False
                                End If

                            Case 24
                                If Blank_Label = 0 Then
                                    Objects25.Visible = True
                                Else
                                    Objects25.Visible = False
                                End If


                            Case 25
                                If Blank_Label = 0 Then
                                    Objects26.Visible = True
                                Else
                                    Objects26.Visible = False
                                End If


                            Case 26
                                If Blank_Label = 0 Then
                                    Objects27.Visible = True
                                Else
                                    Objects27.Visible = False
                                End If


                            Case 27
                                If Blank_Label = 0 Then
                                    Objects28.Visible = True
                                Else
                                    Objects28.Visible = False
                                End If


                            Case 28
                                If Blank_Label = 0 Then
                                    Objects29.Visible = True
                                Else
                                    Objects29.Visible = False
                                End If


                            Case 29
                                If Blank_Label = 0 Then
                                    Objects30.Visible = True
                                Else
                                    Objects30.Visible = False
                                End If


                            Case 30
                                If Blank_Label = 0 Then
                                    Objects31.Visible = True
                                Else
                                    Objects31.Visible = False
                                End If


                            Case 31
                                If Blank_Label = 0 Then
                                    Objects32.Visible = True
                                Else
                                    Objects32.Visible = False
                                End If


                            Case 32
                                If Blank_Label = 0 Then
                                    Objects33.Visible = True
                                Else
                                    Objects33.Visible = False
                                End If


                            Case 33
                                If Blank_Label = 0 Then
                                    Objects34.Visible = True
                                Else
                                    Objects34.Visible = False
                                End If


                            Case 34
                                If Blank_Label = 0 Then
                                    Objects35.Visible = True
                                Else
                                    Objects35.Visible = False
                                End If


                            Case 35
                                If Blank_Label = 0 Then
                                    Objects36.Visible = True
                                Else
                                    Objects36.Visible = False
                                End If


                            Case 36
                                If Blank_Label = 0 Then
                                    Objects37.Visible = True
                                Else
                                    Objects37.Visible = False
                                End If


                            Case 37
                                If Blank_Label = 0 Then
                                    Objects38.Visible = True
                                Else
                                    Objects38.Visible = False
                                End If


                            Case 38
                                If Blank_Label = 0 Then
                                    Objects39.Visible = True
                                Else
                                    Objects39.Visible = False
                                End If


                            Case 39
                                If Blank_Label = 0 Then
                                    Objects40.Visible = True
                                Else
                                    Objects40.Visible = False
                                End If


                            Case 40
                                If Blank_Label = 0 Then
                                    Objects41.Visible = True
                                Else
                                    Objects41.Visible = False
                                End If

                        End Select
                    End If
                End If
            Next
        Catch ex As Exception
            ' An exception stops the remaining entries. Labels already set keep the visibility
            ' given before the failure.
            err("Custom Report - Test for Blank Records", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Sets up the personal-details subreport only when anchor entry 7 is active. When it is
    ''' inactive, the subreport slot is left as it was.
    ''' </summary>
    Sub Create_Personal_info_sub()
        If Objects(7).status = -1 Then ' anchor point for Personal details
            ' A fresh Custom_Personal_Details1 report is created on each call and stored in
            ' Personal_Address_in_one_object before being attached as the subreport's Report.
            Personal_Address_in_one_object = New Custom_Personal_Details1
            Personal_Details_in_one_object.Report = Personal_Address_in_one_object
            ' Grow and shrink behaviour of the subreport control follows the flags stored on entry
            ' 7, so the section height can adjust to the content.
            Personal_Details_in_one_object.CanGrow = Objects(7).Can_Grow
            Personal_Details_in_one_object.CanShrink = Objects(7).Can_Shrink
        End If
    End Sub
    ''' <summary>
    ''' Places the floating subreport control from entry 103 and attaches a report chosen by
    ''' Custom.Subs_Section_Active. Nothing happens unless entry 103 is active.
    ''' </summary>
    Sub Create_floating_Sub()
        If Objects(103).status = -1 Then
            ' The stored geometry is in pixels while ActiveReports section controls use inches, so
            ' each value goes through PixelToInches.
            Me.SubFloating.Left = PixelToInches(Objects(103).Left)
            ' Top is moved up by the converted Custom_Report_Compansation value. For example, a
            ' stored top equal to the compensation value places the control at 0.
            Me.SubFloating.Top = PixelToInches(Objects(103).Top) - PixelToInches(Custom_Report_Compansation)
            Me.SubFloating.Height = PixelToInches(Objects(103).Height)
            Me.SubFloating.Width = PixelToInches(Objects(103).width)

            ' The checks below map the active section number to a report type and copy the number
            ' into Custom_Report_sub. Values 6 and 7 use Floating_Sub_Sub. Values 10 and 12 to 14
            ' use Floating_Fixed_Data_Sub. Value 16 uses Floating_Family_Notes. Values 0 to 5, 8,
            ' 9, 11 and 15 use Floating_General_Sub.
            If Custom.Subs_Section_Active = 0 Then
                Custom_Report_sub = 0
                FloatingSubReport = New Floating_General_Sub
            End If
            If Custom.Subs_Section_Active = 1 Then
                Custom_Report_sub = 1
                FloatingSubReport = New Floating_General_Sub
            End If
            If Custom.Subs_Section_Active = 2 Then
                Custom_Report_sub = 2
                FloatingSubReport = New Floating_General_Sub
            End If
            If Custom.Subs_Section_Active = 3 Then
                Custom_Report_sub = 3
                FloatingSubReport = New Floating_General_Sub
            End If
            If Custom.Subs_Section_Active = 4 Then
                Custom_Report_sub = 4
                FloatingSubReport = New Floating_General_Sub
            End If
            If Custom.Subs_Section_Active = 5 Then
                Custom_Report_sub = 5
                FloatingSubReport = New Floating_General_Sub
            End If
            ' The number is written to Custom_Report_sub before the report is created, so the new
            ' instance can read which section it serves.
            If Custom.Subs_Section_Active = 6 Then
                Custom_Report_sub = 6
                FloatingSubReport = New Floating_Sub_Sub
            End If
            If Custom.Subs_Section_Active = 7 Then
                Custom_Report_sub = 7
                FloatingSubReport = New Floating_Sub_Sub
            End If
            If Custom.Subs_Section_Active = 8 Then
                Custom_Report_sub = 8
                FloatingSubReport = New Floating_General_Sub
            End If
            If Custom.Subs_Section_Active = 9 Then
                Custom_Report_sub = 9
                FloatingSubReport = New Floating_General_Sub
            End If
            If Custom.Subs_Section_Active = 10 Then
                Custom_Report_sub = 10
                FloatingSubReport = New Floating_Fixed_Data_Sub
            End If
            If Custom.Subs_Section_Active = 11 Then
                Custom_Report_sub = 11
                FloatingSubReport = New Floating_General_Sub
            End If
            If Custom.Subs_Section_Active = 12 Then
                Custom_Report_sub = 12
                FloatingSubReport = New Floating_Fixed_Data_Sub
            End If
            If Custom.Subs_Section_Active = 13 Then
                Custom_Report_sub = 13
                FloatingSubReport = New Floating_Fixed_Data_Sub
            End If
            If Custom.Subs_Section_Active = 14 Then
                Custom_Report_sub = 14
                FloatingSubReport = New Floating_Fixed_Data_Sub
            End If
            If Custom.Subs_Section_Active = 15 Then
                Custom_Report_sub = 15
                FloatingSubReport = New Floating_General_Sub
            End If
            ' For a Subs_Section_Active value outside 0 to 16, no branch runs. FloatingSubReport
            ' and Custom_Report_sub then keep whatever they held before.
            If Custom.Subs_Section_Active = 16 Then
                Custom_Report_sub = 16
                FloatingSubReport = New Floating_Family_Notes
            End If

            ' Attaching happens after the type is chosen, so SubFloating always receives the
            ' instance created on this call when the value is in range.
            SubFloating.Report = FloatingSubReport
        End If
    End Sub
End Class
