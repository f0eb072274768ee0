' Fills a sub-report section with one detail row per family event for the current surname, showing
' the event's date text and its event text. ReportStart collects the Dummy_Key of each family row
' for Report_surname_id into F_key and lays out the section once. FetchData then walks F_key with
' the shared position pos and looks each key up in DtsetMV0 table T. It skips keys that have no
' row or that fail the month or age filter. Header controls are placed from the Sub_Objects
' entries of Active_Sub by fixed slot index. When there are no keys and
' Custom.Subs_Activate_only_if_data(12) is 0, one blank row is printed instead of none.
Partial Public Class Section_Family_Events
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Header2 to Header25 are the header labels, frames and lines that Setup_Header binds to
    ''' Sub_Objects slots by index.
    ''' </summary>
    Private WithEvents Header2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Header11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Header16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Header23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Objects30 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects60 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects59 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects58 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects57 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Objects56 As GrapeCity.ActiveReports.SectionReportModel.TextBox

#Region "Variables and setups"
#End Region

#Region "Sub Detail Area"

    Private Sub Detail1_Format(ByVal sender As Object,
        ByVal e As System.EventArgs) Handles Detail1.Format
    End Sub

    ''' <summary>
    ''' Each call moves pos forward to the next key that passes the filters and fills Objects2 and
    ''' Objects3 from it. Returning with EOF False prints a row, and EOF True ends the section. The
    ''' Do loop lets rejected keys be passed over within a single call.
    ''' </summary>
    Private Sub Floating_Status_Sub_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim tmp As Object
        Try
            eArgs.EOF = False
            Dim person As String

            Do
10:
                ' With no keys and the flag at 0, a one-element F_key and a pos of 2 make this
                ' call print a blank row. On the next call UBound is 0 and pos becomes 3, which is
                ' past it, so EOF follows.
                If UBound(F_key) = -1 AndAlso Custom.Subs_Activate_only_if_data(12) = 0 Then
                    ReDim F_key(0)
                    pos = 2
                    Objects2.Text = ""
                    Objects3.Text = ""
                    Exit Sub
                End If

                pos += 1
                ' pos is reset to -1 so the first increment of the next run lands on index 0. A
                ' Custom_Section_Deactive_Family_Events of -1 ends the section at once, even when
                ' keys are left.
                If pos > UBound(F_key) Or Custom_Section_Deactive_Family_Events = -1 Then
                    eArgs.EOF = True
                    pos = -1
                    Exit Sub
                End If


                ' These are the rows of T whose dummy_key equals the current key, and only the
                ' first match is shown.
                tmp = DtsetMV0.Tables("T").Select("dummy_key =" & F_key(pos))

                Dim EID As Date
                If tmp.length > 0 Then
                    EID = Vrow(tmp(0)("event_date"))
                    ' A year of 1 or less, as in an unset Date, gives empty date text, which the
                    ' age filter below rejects.
                    If EID.Year > 1 Then
                        person = Date_Short_Time(EID)
                    Else
                        person = ""
                    End If
                Else
                    ' When no row matches, this key is skipped and the next key is tried.
                    Continue Do
                End If

                ' The month filter keeps only keys with a real date whose month equals Sort_month,
                ' so with Sort_month 3 only March events pass.
                If Post_Sort_Filtering_type = 1 Then
                    If EID.Year <= 1 OrElse EID.Month <> Sort_month Then Continue Do
                End If

                ' The age worked out from the date text as of now must lie between Sort_Age_From
                ' and Sort_Age_To inclusive. With 20 to 30, an age of 30 passes and 31 is skipped.
                ' Any other filter type accepts the key.
                If Post_Sort_Filtering_type = 4 Then
                    Dim test As String = person
                    If Len(test) > 0 Then
                        Dim ag As Integer = Workout_Age(test, Now)
                        If ag <= Sort_Age_To And ag >= Sort_Age_From Then
                            Exit Do
                        Else
                            Continue Do
                        End If
                    Else
                        Continue Do
                    End If
                Else
                    Exit Do
                End If
            Loop

            ' Date text that contains 1800 anywhere has its last four characters replaced with
            ' XXXX.
            If InStr(1, person, "1800") > 0 Then person = Left1(person, Len(person) - 4) + "XXXX"

            Objects2.Text = person
            Objects3.Text = Vrow(tmp(0)("event"))
        Catch ex As Exception
            ' Errors go to Error_Control.err instead of being raised to the report engine.
            Error_Control.err("Custom Report - Section Sub Fetch Data", ex, "", 0)
        End Try

    End Sub


    Private Sub Floating_Status_Sub_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

    End Sub

    Private Sub Floating_Status_Sub_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        Try
            ' An empty array with UBound -1 is what FetchData tests for the no-data case. Each
            ' family row of the surname then adds its Dummy_Key at the end, growing the array by
            ' one.
            ReDim F_key(-1)
            For Each element In Family_Table_Data("T", "surname_id=" & Report_surname_id)
                ReDim Preserve F_key(UBound(F_key) + 1)
                F_key(UBound(F_key)) = Mrow(element, "Dummy_Key")
            Next
            ' Layout runs after F_key is built, and Setup_Custom_Sub returns early on later runs.
            Setup_Custom_Sub()
        Catch ex As Exception
            Error_Control.err("Custom Report - Setup Section Sub", ex, "", 0)
        End Try
    End Sub

    Private Sub Setup_Custom_Sub()
        ' A Dont_Activate_build of -1 marks the layout as already built, so the setup below runs
        ' once while the flag stays set.
        If Dont_Activate_build = -1 Then Exit Sub
        Dont_Activate_build = -1

        Try
            Work_Sub_Report_Compensation()

            ' Setup Report Size
            Me.PrintWidth = Custom_Section_Print_Width
            Me.Detail1.CanGrow = True
            Me.Detail1.CanShrink = True

            Setup_Objects()
            Setup_Header()
            ' The height passes run last, after all controls have been set up.
            Custom_Find_Height_Of_Detail_Area(Me, Detail1)
            Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)

        Catch ex As Exception
            Error_Control.err("Custom Report - Setup Section Sub", ex, "", 0)
        End Try
    End Sub

    Sub Work_Sub_Report_Compensation()
        Custom_Report_Compansation = 0
        ' Slot 0 of Active_Sub describes the group header. When its status is -1, the compensation
        ' is its bottom edge, Top plus Height, so a Top of 10 and a Height of 40 give 50.
        If Sub_Objects(Active_Sub, 0).status = -1 Then
            Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height
        End If
    End Sub

    Sub Setup_Header()
        Try
            If Sub_Objects(Active_Sub, 0).status = -1 Then
                ' The slot 0 height is in pixels and is converted to inches for the section, and
                ' CanGrow and CanShrink come from the same slot.
                Me.GroupHeader1.Height = PixelToInches(Sub_Objects(Active_Sub, 0).Height)

                Me.GroupHeader1.CanGrow = Sub_Objects(Active_Sub, 0).Can_Grow
                Me.GroupHeader1.CanShrink = Sub_Objects(Active_Sub, 0).Can_Shrink
            End If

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


            ' Stacking order is set only after every header control has been placed.
            Setup_SectionSub_Header_Detail_Z_Order()

        Catch ex As Exception
            Error_Control.err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try

    End Sub
#End Region

End Class
