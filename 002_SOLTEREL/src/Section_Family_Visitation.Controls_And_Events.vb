' Fills and lays out a subreport that prints one row per record of table V for the current
' surname. At report start the Dummy_Key values for that surname are gathered into F_key and the
' layout is built once. Each FetchData call then walks F_key with the shared pos cursor, looks up
' the matching row, applies the optional month or age filter and fills the detail controls. The
' header band and its controls are sized from the Sub_Objects settings for Active_Sub, and the
' target text from table Y is printed only on the first record, which Target_done tracks.
Imports GrapeCity.ActiveReports.Document.Section
Imports System.ServiceProcess
Imports GrapeCity.ActiveReports
Partial Public Class Section_Family_Visitation
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub Detail1_Format(sender As Object, e As EventArgs) Handles Detail1.Format
    End Sub
    Private Sub Floating_Status_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim Temp_Start_time As String
        Try
            eArgs.EOF = False
            ' Each call emits at most one record. The loop repeats only when a filter rejects the
            ' current key, so Continue Do moves pos on to the next key, while Exit Do hands the
            ' filled controls to the report.
            Do
10:
                ' With no keys and setting 14 of Subs_Activate_only_if_data equal to zero, one
                ' blank row is still printed. F_key gets a single slot and pos is set to 2, so on
                ' the next call pos becomes 3, exceeds UBound 0 and ends the data.
                If UBound(F_key) = -1 AndAlso Custom.Subs_Activate_only_if_data(14) = 0 Then 'Family_Visitation
                    ReDim F_key(0)
                    pos = 2 : Objects2.Text = "" : Objects3.Text = "" : Objects4.Text = "" : Objects5.Text = "" : Objects6.Text = "" : Objects7.Text = ""
                    Exit Sub
                End If
                pos = pos + 1
                ' Running past the last key, or the section being turned off, ends the data and
                ' resets pos to -1 and Target_done. The next pass then starts again from index 0
                ' and prints the target once more.
                If pos > UBound(F_key) Or Custom_Section_Deactive_Family_Visitation = True Then
                    eArgs.EOF = True : pos = -1 : Target_done = 0 : Exit Sub
                End If
                Dim drs As Object = DtsetMV0.Tables("V").Select("dummy_key =" & F_key(pos))
                If drs.length > 0 Then
                    Objects5.Text = "" : Objects6.Text = "" 'pre and post note text
                    Dim temp_date1 As Date = Vrow(drs(0).Item("date1"))
                    ' A year of 1 is the default Date value, so such dates print as an empty time.
                    If temp_date1.Year > 1 Then Temp_Start_time = Date_Short_Time(temp_date1) Else Temp_Start_time = ""
                    ' Filter type 1 keeps only rows whose date falls in Sort_month. A rejected row
                    ' produces no output and the loop takes the next key.
                    If Post_Sort_Filtering_type = 1 Then
                        'month filtering
                        If temp_date1.Month <> Sort_month Then Continue Do
                    End If
                    ' Filter type 4 works out an age from the formatted date to now and keeps the
                    ' row only when it lies in the inclusive range Sort_Age_From to Sort_Age_To,
                    ' so 30 passes for a range of 18 to 30. A row with no date is always skipped.
                    If Post_Sort_Filtering_type = 4 Then
                        Dim temp As String = Temp_Start_time
                        If Len(temp) > 0 Then
                            Dim age As Integer
                            'AGE FILTERING
                            age = Workout_Age(temp, Now)

                            If age <= Sort_Age_To And age >= Sort_Age_From Then
                            Else
                                Continue Do 'do the loop again
                            End If
                        Else
                            Continue Do
                        End If
                    End If
                    ' Any text containing 1800 has its last four characters replaced with XXXX.
                    If InStr(1, Temp_Start_time, "1800") > 0 Then Temp_Start_time = Left1(Temp_Start_time, Len(Temp_Start_time) - 4) & "XXXX"
                    Objects2.Text = Temp_Start_time
                    Objects3.Text = Vrow(drs(0).Item("Requested_by"))
                    Objects4.Text = Vrow(drs(0).Item("visitor"))
                    ' Notes are filled only for visible note controls and are wrapped with a
                    ' prefix. An empty trimmed note leaves the text that was cleared above.
                    If Objects5.Visible = True Then
                        Dim Temp_Notes As String
                        Temp_Notes = Trim(Vrow(drs(0).Item("Pre_Comments")))
                        If Len(Temp_Notes) > 0 Then Objects5.Text = "(Pre Visit Note - " & Temp_Notes & ")"
                    End If
                    If Objects6.Visible = True Then
                        Dim Temp_Notes As String
                        Temp_Notes = Trim(Vrow(drs(0).Item("Comments")))
                        If Len(Temp_Notes) > 0 Then Objects6.Text = "(Post Visit Note - " & Temp_Notes & ")"
                    End If
                End If
                ' Target_done keeps the target on the first record only: once it has been printed,
                ' later records hide Objects7.
                If Target_done = True Then Objects7.Visible = False
                If Objects7.Visible = True Then
                    ' The target is looked up in table Y by the report's surname id, not from the
                    ' current row, so it is the same for every record.
                    drs = DtsetMV0.Tables("Y").Select("surname_id=" & Report_surname_id)
                    If drs.length > 0 Then
                        Objects7.Text = Vrow(drs(0).Item("Target"))
                    End If
                    Target_done = True 'used as a flag to prevent the target being printed more than once
                End If
                Exit Do
            Loop
        Catch ex As Exception
            ' Errors are passed to err with a section name and the method ends, leaving EOF as it
            ' was last set in this call.
            err("Custom Report - Section Sub Fetch Data", ex, "", 0)
        End Try
    End Sub
    Private Sub Floating_Status_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
    End Sub

    Private Sub Floating_Status_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Starting from ReDim F_key(-1) gives an empty array with UBound -1, which FetchData tests
        ' for the no-data case. The loop then appends each key in row order.
        ReDim F_key(-1)
        For Each row In Family_Table_Data("V", "surname_id=" & Report_surname_id)
            ReDim Preserve F_key(UBound(F_key) + 1)
            F_key(UBound(F_key)) = Mrow(row, "Dummy_Key")
        Next
        Setup_Custom_Sub()
    End Sub

    Private Sub Setup_Custom_Sub()
        ' Dont_Activate_build lets the layout build run once. The flag is set before the work, so
        ' a failure inside still blocks a second attempt.
        If Dont_Activate_build = True Then Exit Sub
        Dont_Activate_build = True
        Try
            Work_Sub_Report_Compensation()
            Me.PrintWidth = Custom_Section_Print_Width
            Detail1.CanGrow = True : Detail1.CanShrink = True
            Setup_Objects()
            Setup_Header()

            ' Heights are measured last, after Setup_Objects and Setup_Header have placed the
            ' controls.
            Custom_Find_Height_Of_Detail_Area(Me, Detail1)
            Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)
        Catch ex As Exception
            err("Custom Report - Setup Section Sub", ex, "", 0)
        End Try
    End Sub
    ''' <summary>
    ''' Both offsets are zeroed on every call, so a value from an earlier Active_Sub never carries
    ''' over when the header setting is off.
    ''' </summary>
    Public Sub Work_Sub_Report_Compensation()
        Custom_Report_Compansation = 0
        Sub_Report_Compensation = 0
        ' Offset is the header's top plus its height: Top 10 and Height 40 give 50. Zero
        ' when the header setting is off.
        If Sub_Objects(Active_Sub, 0).status = True Then Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height
    End Sub

    Public Sub Setup_Header()
        Try
            If Sub_Objects(Active_Sub, 0).status = True Then
                ' Slot 0 of Sub_Objects describes the group header band itself, and its pixel
                ' height is converted to inches for the band.
                GroupHeader1.Height = PixelToInches(Sub_Objects(Active_Sub, 0).Height)
                GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow
                GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink
            End If
            ' Header controls map to the Sub_Objects slot one below their number. Slots 0 to 4 are
            ' labels, 5 to 9 are frames, 10 to 14 are horizontal lines and 15 to 24 are vertical
            ' lines.
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header1, 0)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header2, 1)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header3, 2)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header4, 3)
            Setup_SectionSub_Header_Label_Objects(Active_Sub, Header5, 4)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header6, 5)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header7, 6)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header8, 7)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header9, 8)
            Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header10, 9)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header11, 10)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header12, 11)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header13, 12)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header14, 13)
            Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header15, 14)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header16, 15)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header17, 16)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header18, 17)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header19, 18)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header20, 19)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header21, 20)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header22, 21)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header23, 22)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header24, 23)
            Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header25, 24)

            ' Z order is set only after every header control has been configured.
            Setup_SectionSub_Header_Detail_Z_Order()
        Catch ex As Exception
            err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try
    End Sub
End Class
