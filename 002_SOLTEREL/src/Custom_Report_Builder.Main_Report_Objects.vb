' Sets up and fills the controls of a custom section report. Create_Main_Report_Objects passes
' each control to a Customs_Detail setup routine picked by the control's kind, with an index one
' below the control's number, and then sets the z-order. Add_Data_To_Objects then writes names,
' addresses, contacts and family condition for the shared Pos into those controls. For the control
' numbered k+1 it reads the entry Objects(k) (status, Child_Names_Direction), the same offset as
' the setup index. Each method sends any exception to Error_Control.err, so a failure ends the
' rest of that method without reaching its caller.
Partial Public Class Custom_Report_Builder
    Inherits GrapeCity.ActiveReports.SectionReport
    ''' <summary>
    ''' All setup calls share a single Try, so an exception in any one of them skips every later
    ''' call, Setup_Z_Order included.
    ''' </summary>
    Public Sub Create_Main_Report_Objects()
        Try
            ' Index groups: 0–6 are general objects, 7 is the floating sub-object, 8 is the
            ' portrait, 9–20 are frames, 21–40 labels, 41–60 horizontal lines and 61–80 vertical
            ' lines, then 81–99 and 105–107 are general objects again. Each index is the control
            ' number minus one; for example, Objects42 gets 41.
            Call Customs_Detail.Setup_Report_Objects(Objects1, 0)
            Call Customs_Detail.Setup_Report_Objects(Objects2, 1)
            Call Customs_Detail.Setup_Report_Objects(Objects3, 2)
            Call Customs_Detail.Setup_Report_Objects(Objects4, 3)
            Call Customs_Detail.Setup_Report_Objects(Objects5, 4)
            Call Customs_Detail.Setup_Report_Objects(Objects6, 5)
            Call Customs_Detail.Setup_Report_Objects(Objects7, 6)

            ' Index 7 goes to Personal_Details_in_one_object rather than a numbered control, so
            ' the number-minus-one rule holds here by position only.
            Call Customs_Detail.Setup_floating_Sub(Personal_Details_in_one_object, 7)
            Call Customs_Detail.Setup_Main_Report_Portrait(Objects9, 8)
            Call Customs_Detail.Setup_Frame_Objects(Objects10, 9)
            Call Customs_Detail.Setup_Frame_Objects(Objects11, 10)
            Call Customs_Detail.Setup_Frame_Objects(Objects12, 11)
            Call Customs_Detail.Setup_Frame_Objects(Objects13, 12)
            Call Customs_Detail.Setup_Frame_Objects(Objects14, 13)
            Call Customs_Detail.Setup_Frame_Objects(Objects15, 14)
            Call Customs_Detail.Setup_Frame_Objects(Objects16, 15)
            Call Customs_Detail.Setup_Frame_Objects(Objects17, 16)
            Call Customs_Detail.Setup_Frame_Objects(Objects18, 17)
            Call Customs_Detail.Setup_Frame_Objects(Objects19, 18)
            Call Customs_Detail.Setup_Frame_Objects(Objects20, 19)
            Call Customs_Detail.Setup_Frame_Objects(Objects21, 20)
            Call Customs_Detail.Setup_Label_Objects(Objects22, 21)
            Call Customs_Detail.Setup_Label_Objects(Objects23, 22)
            Call Customs_Detail.Setup_Label_Objects(Objects24, 23)
            Call Customs_Detail.Setup_Label_Objects(Objects25, 24)
            Call Customs_Detail.Setup_Label_Objects(Objects26, 25)
            Call Customs_Detail.Setup_Label_Objects(Objects27, 26)
            Call Customs_Detail.Setup_Label_Objects(Objects28, 27)
            Call Customs_Detail.Setup_Label_Objects(Objects29, 28)
            Call Customs_Detail.Setup_Label_Objects(Objects30, 29)
            Call Customs_Detail.Setup_Label_Objects(Objects31, 30)
            Call Customs_Detail.Setup_Label_Objects(Objects32, 31)
            Call Customs_Detail.Setup_Label_Objects(Objects33, 32)
            Call Customs_Detail.Setup_Label_Objects(Objects34, 33)
            Call Customs_Detail.Setup_Label_Objects(Objects35, 34)
            Call Customs_Detail.Setup_Label_Objects(Objects36, 35)
            Call Customs_Detail.Setup_Label_Objects(Objects37, 36)
            Call Customs_Detail.Setup_Label_Objects(Objects38, 37)
            Call Customs_Detail.Setup_Label_Objects(Objects39, 38)
            Call Customs_Detail.Setup_Label_Objects(Objects40, 39)
            Call Customs_Detail.Setup_Label_Objects(Objects41, 40)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects42, 41)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects43, 42)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects44, 43)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects45, 44)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects46, 45)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects47, 46)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects48, 47)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects49, 48)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects50, 49)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects51, 50)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects52, 51)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects53, 52)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects54, 53)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects55, 54)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects56, 55)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects57, 56)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects58, 57)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects59, 58)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects60, 59)
            Call Customs_Detail.Setup_Horizontal_Line_Objects(Objects61, 60)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects62, 61)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects63, 62)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects64, 63)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects65, 64)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects66, 65)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects67, 66)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects68, 67)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects69, 68)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects70, 69)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects71, 70)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects72, 71)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects73, 72)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects74, 73)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects75, 74)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects76, 75)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects77, 76)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects78, 77)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects79, 78)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects80, 79)
            Call Customs_Detail.Setup_Vertical_Line_Objects(Objects81, 80)
            ' Indices 81–99 are the controls that Add_Data_To_Objects later fills with contact,
            ' address and family-condition text.
            Call Customs_Detail.Setup_Report_Objects(Objects82, 81)
            Call Customs_Detail.Setup_Report_Objects(Objects83, 82)
            Call Customs_Detail.Setup_Report_Objects(Objects84, 83)
            Call Customs_Detail.Setup_Report_Objects(Objects85, 84)
            Call Customs_Detail.Setup_Report_Objects(Objects86, 85)
            Call Customs_Detail.Setup_Report_Objects(Objects87, 86)
            Call Customs_Detail.Setup_Report_Objects(Objects88, 87)
            Call Customs_Detail.Setup_Report_Objects(Objects89, 88)
            Call Customs_Detail.Setup_Report_Objects(Objects90, 89)
            Call Customs_Detail.Setup_Report_Objects(Objects91, 90)
            Call Customs_Detail.Setup_Report_Objects(Objects92, 91)
            Call Customs_Detail.Setup_Report_Objects(Objects93, 92)
            Call Customs_Detail.Setup_Report_Objects(Objects94, 93)
            Call Customs_Detail.Setup_Report_Objects(Objects95, 94)
            Call Customs_Detail.Setup_Report_Objects(Objects96, 95)
            Call Customs_Detail.Setup_Report_Objects(Objects97, 96)
            Call Customs_Detail.Setup_Report_Objects(Objects98, 97)
            Call Customs_Detail.Setup_Report_Objects(Objects99, 98)
            Call Customs_Detail.Setup_Report_Objects(Objects100, 99)
            ' Indices jump from 99 to 105, so Objects101 through Objects105 get no setup call
            ' here.
            Call Customs_Detail.Setup_Report_Objects(Objects106, 105)
            Call Customs_Detail.Setup_Report_Objects(Objects107, 106)
            Call Customs_Detail.Setup_Report_Objects(Objects108, 107)

            ' Z-order is applied last, after every control has been configured.
            Call Setup_Z_Order()
        Catch ex As Exception
            ' The label names the setup step. Any calls after the one that failed are not run.
            Call Error_Control.err("Custom Report - Report Builder", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Text is written only where the matching Visible flag or Objects(k).status allows. Unselected
    ''' controls keep their previous text, except Objects3 and Objects4, which are always cleared
    ''' first. The blank-label check comes at the very end.
    ''' </summary>
    Public Sub Add_Data_To_Objects()
        Try
            ' Clearing first means a hidden control, or a name at an unexpected position, leaves
            ' an empty field instead of stale text.
            Objects3.Text = ""
            Objects4.Text = ""
            If Objects3.Visible = True Then
                ' The first name is shown only when its position is exactly 1. Objects4 likewise
                ' needs position exactly 2.
                If Report_Given_Position(0) = 1 Then
                    Objects3.Text = Report_Given_Name(0)
                End If
            End If
            If Objects4.Visible = True Then
                ' UBound > 0 ensures a second entry exists in Report_Given_Name.
                ' Report_Given_Position is indexed the same way, so the two arrays are expected to
                ' share bounds.
                If UBound(Report_Given_Name) > 0 Then
                    If Report_Given_Position(1) = 2 Then
                        Objects4.Text = Report_Given_Name(1)
                    End If
                End If
            End If
            If Objects5.Visible = True Then
                ' Names with a position above 2 are joined only when Objects(4) has
                ' Child_Names_Direction 1; otherwise Objects5 is left as it was. Each name is
                ' followed by Carriage_R. For positions {1, 2, 3, 4} and names {A, B, C, D}, the
                ' text becomes C, Carriage_R, D, Carriage_R.
                If Objects(4).Child_Names_Direction = 1 Then
                    Objects5.Text = ""
                    For I As Integer = 0 To UBound(Report_Given_Name)
                        If Report_Given_Position(I) > 2 Then
                            Objects5.Text = Objects5.Text & Report_Given_Name(I) & Carriage_R
                        End If
                    Next
                End If
            End If
            ' The loop scans statuses 85–99. At the first one that is set, it fetches all address
            ' fields for Pos once and fills every selected field; Exit For prevents a second
            ' fetch. Objects(k).status governs control Objects(k+1), so for example Objects(85)
            ' puts Res_address1 into Objects86. The range includes 99, the family-condition entry,
            ' so that status alone also triggers the address fetch.
            For I As Integer = 85 To 99
                If Objects(I).status = True Then
                    Call Report_Address.Retrieve_All_Address_Details(Pos, Res_address1, Res_address2, Res_suburb, Res_postcode, Res_State, Res_Country, Res_Map, Res_Ref, post_address1, post_address2, post_suburb, post_postcode, post_State, post_Country)
                    If Objects(85).status = True Then Objects86.Text = Res_address1
                    If Objects(86).status = True Then Objects87.Text = Res_address2
                    If Objects(87).status = True Then Objects88.Text = Res_suburb
                    If Objects(88).status = True Then Objects89.Text = Res_postcode
                    If Objects(89).status = True Then Objects90.Text = Res_State
                    If Objects(90).status = True Then Objects91.Text = Res_Country
                    If Objects(91).status = True Then Objects92.Text = Res_Map
                    If Objects(92).status = True Then Objects93.Text = Res_Ref
                    If Objects(93).status = True Then Objects94.Text = post_address1
                    If Objects(94).status = True Then Objects95.Text = post_address2
                    If Objects(95).status = True Then Objects96.Text = post_suburb
                    If Objects(96).status = True Then Objects97.Text = post_postcode
                    If Objects(97).status = True Then Objects98.Text = post_State
                    If Objects(98).status = True Then Objects99.Text = post_Country
                    Exit For
                End If
            Next
            ' The family condition comes back through tempstr and is then copied into Objects100.
            If Objects(99).status = True Then
                Dim tempstr As String = ""
                Call Customs_Main_Report.Custom_Retrieve_Family_condition(Pos, tempstr)
                Objects100.Text = tempstr
            End If
            ' This uses the same fetch-once pattern for family contact, with statuses 81–84
            ' filling Objects82–Objects85. The fields are placed in a different order from the
            ' call's arguments: Objects83 gets mobile and Objects84 gets email.
            For I As Integer = 81 To 84
                If Objects(I).status = True Then
                    Call Report_Address.Retrieve_family_contact(Pos, Family_Phone, Family_email, Family_mobile, Family_Fax)
                    If Objects(81).status = True Then Objects82.Text = Family_Phone
                    If Objects(82).status = True Then Objects83.Text = Family_mobile
                    If Objects(83).status = True Then Objects84.Text = Family_email
                    If Objects(84).status = True Then Objects85.Text = Family_Fax
                    Exit For
                End If
            Next
            ' These two calls fill whole controls. Report_Address writes the full address into
            ' Objects6 and the full family contact into Objects7, acting on the control passed in.
            If Objects(5).status = True Then Call Report_Address.Custom_Address_in_one_object(Pos, Objects6)
            If Objects(6).status = True Then Call Report_Address.Custom_Family_Contact_in_one_object(Pos, Objects7)

            ' This runs after every text assignment, so it sees the final contents of each
            ' control.
            Call Test_For_Blank_Labels()
        Catch ex As Exception
            Call Error_Control.err("Custom Report - Adding Data to Main Report", ex, "", 0)
        End Try
    End Sub

End Class
