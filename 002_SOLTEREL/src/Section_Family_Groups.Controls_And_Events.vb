' Builds and feeds a section subreport that prints family-group text. On ReportStart,
' Setup_Custom_Sub lays the section out once, guarded by Dont_Activate_build: it applies the
' compensation and print width, sets up the detail objects and the header controls from the
' Sub_Objects slots of Active_Sub, then sizes the detail and group header. FetchData then supplies
' records using the shared counter pos, which it puts back to -1 at end of data, so a run starting
' at -1 yields at most one record. Each stage passes its errors to err with a stage label instead
' of rethrowing.
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section

Partial Public Class Section_Family_Groups
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Header2 to Header25 are the group header's labels, frames and lines; Setup_Header binds each
    ''' one to the Sub_Objects slot numbered one below its own number.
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


#Disable Warning BC42105
#Disable Warning BC42106
#Disable Warning BC42353
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.Format


    End Sub
#Enable Warning BC42353
#Enable Warning BC42106
#Enable Warning BC42105


    ''' <summary>
    ''' Runs once per record the engine asks for; the section ends when eArgs.EOF is set True.
    ''' </summary>
    Private Sub Floating_Status_Sub_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        Dim myString As String
        Try


            myString = ""
            ' A record is returned unless the guard inside the loop ends the data first.
            eArgs.EOF = False

            ' loop through to find your next record         
            Do
10:             pos = pos + 1
                ' Starting from pos = -1, the first pass makes pos 0 and goes on to fetch; the
                ' next pass, on this call or the next, makes pos 1 and ends the data. The
                ' deactivate flag ends it at once with no record.
                If pos > 0 Or Custom_Section_Deactive_Family_Groups = True Then
                    eArgs.EOF = True
                    ' Resetting to -1 lets a later run of the report fetch its record again.
                    pos = -1
                    Exit Sub
                End If
                ' The loop tests the length of myString right after this call. When the text is
                ' empty and Subs_Activate_only_if_data for the family group is True, the loop goes
                ' round again, pos reaches 1 and the section ends with no record.
                Retrieve_Family_Group(myString)

                'add if this record is null 
            Loop Until (Len(myString) <> 0 OrElse Custom.Subs_Activate_only_if_data(SubReports.Family_Group) <> True)
            ' Reached only with non-empty text, or with empty text when the section is not limited
            ' to data.
            Me.Objects2.Text = myString

        Catch ex As Exception
            ' The exception is reported and swallowed, so the engine carries on.
            err("Custom Report - Section Sub Fetch Data", ex, "", 0)

        End Try


    End Sub
    Private Sub Floating_Status_Sub_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd


    End Sub

    ''' <summary>
    ''' ReportStart is where the section layout gets built, before any data is fetched.
    ''' </summary>
    Private Sub Floating_Status_Sub_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Call Setup_Custom_Sub()

    End Sub

    Private Sub Setup_Custom_Sub()

        ' see if section has been built
        If Dont_Activate_build <> True Then

            ' Set before the Try, so a build that throws is not attempted again on a later start.
            Dont_Activate_build = True

            Try

                ' Set  print height  width  can grow  can shrink  build objects
                ' can use custom code to set sections if you want

                Call Work_Sub_Report_Compensation()
                ' Width comes from the shared Custom_Section_Print_Width rather than from the
                ' designer.
                Me.PrintWidth = Custom_Section_Print_Width
                Detail1.CanGrow = True
                Detail1.CanShrink = True
                Call Setup_Objects()
                Call Setup_Header()

                ' These sizing calls come last, after the objects and header have been set up.
                Call Custom_Find_Height_Of_Detail_Area(Me, Detail1)
                Call Custom_Find_Height_Of_SectionSub_Group_Header_Area(Active_Sub, Me, GroupHeader1)

            Catch ex As Exception
                err("Custom Report - Setup Section Sub", ex, "", 0)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Gives Sub_Report_Compensation the bottom edge of slot 0 when that slot is active; for
    ''' example, Top 10 plus Height 40 gives 50. When slot 0 is inactive it keeps whatever value it
    ''' had.
    ''' </summary>
    Public Sub Work_Sub_Report_Compensation()

        Custom_Report_Compansation = 0
        If Sub_Objects(Active_Sub, 0).status = True Then
            Sub_Report_Compensation = Sub_Objects(Active_Sub, 0).Top + Sub_Objects(Active_Sub, 0).Height
        End If

    End Sub

    Public Sub Setup_Header()

        Try

            If Sub_Objects(Active_Sub, 0).status = True Then
                ' Slot sizes are stored in pixels, while section heights are set in inches, hence
                ' the conversion.
                GroupHeader1.Height = CSng(PixelToInches(Sub_Objects(Active_Sub, 0).Height))
                GroupHeader1.CanGrow = CBool(Sub_Objects(Active_Sub, 0).Can_Grow)
                GroupHeader1.CanShrink = CBool(Sub_Objects(Active_Sub, 0).Can_Shrink)
            End If

            ' Each control is bound to a fixed slot: labels Header1–5 to slots 0–4, frames
            ' Header6–10 to 5–9, horizontal lines Header11–15 to 10–14 and vertical lines
            ' Header16–25 to 15–24. Renumbering a control means changing its slot here too.
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header1, 0)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header2, 1)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header3, 2)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header4, 3)
            Call Setup_SectionSub_Header_Label_Objects(Active_Sub, Header5, 4)

            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header6, 5)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header7, 6)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header8, 7)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header9, 8)
            Call Setup_SectionSub_Header_Frame_Objects(Active_Sub, Header10, 9)

            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header11, 10)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header12, 11)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header13, 12)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header14, 13)
            Call Setup_SectionSub_Header_Horizontal_Line_Objects(Active_Sub, Header15, 14)

            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header16, 15)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header17, 16)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header18, 17)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header19, 18)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header20, 19)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header21, 20)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header22, 21)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header23, 22)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header24, 23)
            Call Setup_SectionSub_Header_Vertical_Line_Objects(Active_Sub, Header25, 24)

            ' Stacking order is set once every header control has been configured.
            Call Setup_SectionSub_Header_Detail_Z_Order()

        Catch ex As Exception
            err("Custom Report - Section Sub Build Header", ex, "", 0)
        End Try

    End Sub

#Disable Warning BC42105
#Disable Warning BC42106
#Disable Warning BC42353
#Disable Warning BC42353
#Enable Warning BC42353
#Enable Warning BC42106
#Enable Warning BC42105


End Class

#Enable Warning BC42105
#Enable Warning BC42106
#Enable Warning BC42353
#Enable Warning BC42353
#Enable Warning BC42353
#Enable Warning BC42106
#Enable Warning BC42105
