' Shows a chart, on top of its owner form, of data chosen by the shared value pass1 (modes 1 to
' 6). Load fills the style, type and subject lists and restores their earlier picks from pass6,
' pass7 and pass10. Shown may first open a modal picker dialog, then draws the chart once and sets
' form_loading. After that, every change in the three lists redraws through Run_Graph. Run_Graph
' rebuilds the title, the series and the axis labels each time, reading rows from the owner form's
' grids or from shared list boxes.
Option Explicit On


Public Class Dashboard_Chart
    ''' <summary>
    ''' Stays 0 through Load and is set to -1 in Shown. The SelectedIndexChanged handlers test it as
    ''' a Boolean, so the index changes made while Load fills the lists do not start a redraw before
    ''' the form is visible.
    ''' </summary>
    Dim form_loading As Integer
    Private title_font As New System.Drawing.Font("Verdana", 12)
    Public Sub New()
        ' The two scaling calls bracket InitializeComponent, so one runs before the designer
        ' controls are built and the other runs after them.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' Disposes the groups picker form and then this form when the window closes, so a later open
    ''' starts from a fresh instance.
    ''' </summary>
    Private Sub Dashboard_Chart_Church_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dashboard_Chart_Groups.Dispose()
        Me.Dispose()
    End Sub
    Private Sub Dashboard_Chart_Church_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Chart_Style.Items.Add("2D")
            Chart_Style.Items.Add("3D")
            ' Restores the last 2D/3D choice, which Chart_Style_SelectedIndexChanged saved in
            ' pass6. While form_loading is 0, this index change does not redraw.
            Chart_Style.SelectedIndex = pass6

            Chart_type.Items.Add("Bar")
            Chart_type.Items.Add("Line")
            Chart_type.Items.Add("Area")
            Chart_type.Items.Add("Bubble")
            Chart_type.Items.Add("Column")
            Chart_type.Items.Add("Pie")
            Chart_type.Items.Add("Point")
            ' Items are added in the same order as the Select Case in Run_Graph, so each index
            ' maps to one SeriesChartType. For example, index 5 gives Pie.
            Chart_type.SelectedIndex = pass7

            ' Modes 1, 2 and 5 offer more than one subject in Chart_To_Do. Modes 3, 4 and 6 have a
            ' single data source, so the subject picker and its label are hidden. Setting pass10
            ' beyond the list, such as 3 in mode 2, throws, and the Catch below reports it.
            Select Case pass1
                Case 1
                    Chart_To_Do.Items.Add("Church")
                    Chart_To_Do.Items.Add("Age")
                    Chart_To_Do.Items.Add("In Condition")
                    Chart_To_Do.Items.Add("Fam Condition")
                    Chart_To_Do.SelectedIndex = pass10

                Case 2
                    Chart_To_Do.Items.Add("Individual")
                    Chart_To_Do.Items.Add("Family")
                    Chart_To_Do.SelectedIndex = pass10

                Case 3
                    Chart_To_Do.Visible = False
                    Charts.Visible = False

                Case 4
                    Chart_To_Do.Visible = False
                    Charts.Visible = False

                Case 5
                    Chart_To_Do.Items.Add("Finance")
                    Chart_To_Do.Items.Add("Attendance")
                    Chart_To_Do.SelectedIndex = pass10


                Case 6
                    Chart_To_Do.Visible = False
                    Charts.Visible = False

            End Select

        Catch ex As Exception
            ' err gets an empty data string here, with the action name and the exception.
            Dim data As String = ""
            Call err("Load Dashboard Chart", ex, data, 0)
        End Try
    End Sub
    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_button.Click
        Me.Close()
    End Sub
    Sub Run_Graph()
        Try
            ' Clearing both collections first makes each call a full rebuild. Without it, a redraw
            ' would stack a second "Data" series and a second title.
            Chart1.Series.Clear()
            Chart1.Titles.Clear()

            Dim heading As String = ""
            Select Case pass1
                Case 1
                    Select Case Chart_To_Do.SelectedIndex
                        Case 0
                            heading = "Church Analysis"
                        Case 1
                            heading = "Birth Date Analysis"
                        Case 2
                            heading = "Individual Condition"
                        Case 3
                            heading = "Family Condition"
                    End Select

                Case 2
                    If Chart_To_Do.SelectedIndex = 0 Then
                        ' If the source is empty, the method returns after the clear but before
                        ' any series is added, so the chart stays blank and the message points the
                        ' user to the other subject.
                        If PassA = "" Then
                            MsgBox("There is no data to display, try selecting the Family Chart to see if data exists for charting", MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If
                        heading = "Individual Group (" + PassA + ")"
                    Else
                        If PassB = "" Then
                            MsgBox("There is no data to display, try selecting the Individual Chart to see if data exists for charting", MsgBoxStyle.Information, Pc)
                            Exit Sub
                        End If
                        heading = "Family Group (" + PassB + ")"
                    End If


                Case 3
                    heading = PassA

                Case 4
                    heading = "Roll Attendance"


                Case 5
                    If Chart_To_Do.SelectedIndex = 0 Then
                        ' PassA and PassB are joined straight after the label with no separator.
                        heading = "Weekly Financial Analysis " + PassA + PassB
                    Else
                        heading = "Weekly Attendance Analysis " + PassA + PassB
                    End If

                Case 6
                    heading = PassA

            End Select

            ' One Font is shared by every redraw, and the title is replaced at the next clear.
            Dim title As New System.Windows.Forms.DataVisualization.Charting.Title(heading, DataVisualization.Charting.Docking.Top, title_font, Color.Black)
            Chart1.Titles.Add(title)
            Chart1.Series.Add("Data")

            ' If nothing is selected (-1), no case matches and the series keeps its default chart
            ' type.
            Select Case Chart_type.SelectedIndex
                Case 0
                    Chart1.Series("Data").ChartType = DataVisualization.Charting.SeriesChartType.Bar
                Case 1
                    Chart1.Series("Data").ChartType = DataVisualization.Charting.SeriesChartType.Line
                Case 2
                    Chart1.Series("Data").ChartType = DataVisualization.Charting.SeriesChartType.Area
                Case 3
                    Chart1.Series("Data").ChartType = DataVisualization.Charting.SeriesChartType.Bubble
                Case 4
                    Chart1.Series("Data").ChartType = DataVisualization.Charting.SeriesChartType.Column
                Case 5
                    Chart1.Series("Data").ChartType = DataVisualization.Charting.SeriesChartType.Pie
                Case 6
                    Chart1.Series("Data").ChartType = DataVisualization.Charting.SeriesChartType.Point

            End Select

            ' Each branch adds one point per source row. The X value is the trimmed text of the
            ' first cell and the Y value is the second cell.
            Dim i As Integer = 0
            Select Case pass1
                Case 1
                    Select Case Chart_To_Do.SelectedIndex
                        Case 0
                            ' DirectCast needs the Owner to be a Dashboard. Any other owner throws
                            ' InvalidCastException, which is reported through err.
                            For j As Integer = 0 To DirectCast(Owner, Dashboard).Church_Info.Rows.Count - 1
                                Dim T_Test As String = Trim(DirectCast(Owner, Dashboard).Church_Info.Rows(j).Cells(0).Value)
                                Dim numeric As String = DirectCast(Owner, Dashboard).Church_Info.Rows(j).Cells(1).Value
                                Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                                i = i + 1
                            Next

                        Case 1
                            For j As Integer = 0 To DirectCast(Owner, Dashboard).Age_info.Rows.Count - 1
                                Dim T_Test As String = Trim(DirectCast(Owner, Dashboard).Age_info.Rows(j).Cells(0).Value)
                                Dim numeric As String = DirectCast(Owner, Dashboard).Age_info.Rows(j).Cells(1).Value
                                Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                                i = i + 1
                            Next

                        Case 2
                            For j As Integer = 0 To DirectCast(Owner, Dashboard).In_Condition.Rows.Count - 1
                                Dim T_Test As String = Trim(DirectCast(Owner, Dashboard).In_Condition.Rows(j).Cells(0).Value)
                                Dim numeric As String = DirectCast(Owner, Dashboard).In_Condition.Rows(j).Cells(1).Value
                                Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                                i = i + 1
                            Next

                        Case 3
                            For j As Integer = 0 To DirectCast(Owner, Dashboard).Family_Condition.Rows.Count - 1
                                Dim T_Test As String = Trim(DirectCast(Owner, Dashboard).Family_Condition.Rows(j).Cells(0).Value)
                                Dim numeric As String = DirectCast(Owner, Dashboard).Family_Condition.Rows(j).Cells(1).Value
                                Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                                i = i + 1
                            Next

                    End Select

                Case 2
                    If Chart_To_Do.SelectedIndex = 0 Then
                        For j As Integer = 0 To DirectCast(Owner, Dashboard).In_date.Rows.Count - 1
                            Dim T_Test As String = Trim(DirectCast(Owner, Dashboard).In_date.Rows(j).Cells(0).Value)
                            Dim numeric As String = DirectCast(Owner, Dashboard).In_date.Rows(j).Cells(1).Value
                            Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                            i = i + 1
                        Next
                    Else
                        For j As Integer = 0 To DirectCast(Owner, Dashboard).fam_date.Rows.Count - 1
                            Dim T_Test As String = Trim(DirectCast(Owner, Dashboard).fam_date.Rows(j).Cells(0).Value)
                            Dim numeric As String = DirectCast(Owner, Dashboard).fam_date.Rows(j).Cells(1).Value
                            Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                            i = i + 1
                        Next
                    End If

                Case 3
                    ' count starts at the Integer default 0 and is set to -1 on each pass of the
                    ' loop. It therefore stays 0 only when the list box has no items. For example,
                    ' 0 items skips the loop and the message shows, while 3 items leave count at
                    ' -1.
                    Dim count As Integer
                    For j As Integer = 0 To Global_listbox.Items.Count - 1
                        ' ListDesc gives the label and ListItemD gives the value for entry j of
                        ' Global_listbox.
                        Dim T_Test As String = ListDesc(Global_listbox, j)
                        Dim numeric As String = ListItemD(Global_listbox, j)
                        Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                        i = i + 1
                        count = -1
                    Next
                    If count = 0 Then
                        MsgBox("No groups are available for charting", MsgBoxStyle.Information, Pc)
                    End If

                Case 4
                    ' Reads the roll analysis grid of the Dashboard owner, using the same
                    ' label-and-value layout as the mode 1 grids.
                    For j As Integer = 0 To DirectCast(Owner, Dashboard).Roll_Analysis.Rows.Count - 1
                        Dim T_Test As String = Trim(DirectCast(Owner, Dashboard).Roll_Analysis.Rows(j).Cells(0).Value)
                        Dim numeric As String = DirectCast(Owner, Dashboard).Roll_Analysis.Rows(j).Cells(1).Value
                        Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                        i = i + 1
                    Next


                Case 5
                    If Chart_To_Do.SelectedIndex = 0 Then
                        Dim count As Integer
                        For j As Integer = 0 To Global_listbox.Items.Count - 1
                            Dim T_Test As String = ListDesc(Global_listbox, j)
                            Dim numeric As String = ListItemD(Global_listbox, j)
                            Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                            i = i + 1
                            count = -1
                        Next
                        If count = 0 Then
                            MsgBox("No Finance Category available for charting", MsgBoxStyle.Information, Pc)
                        End If

                    Else
                        Dim count As Integer
                        ' The attendance subject reads Global2_listbox, while the finance subject
                        ' above reads Global_listbox. Each has its own empty-list message.
                        For j As Integer = 0 To Global2_listbox.Items.Count - 1
                            Dim T_Test As String = ListDesc(Global2_listbox, j)
                            Dim numeric As String = ListItemD(Global2_listbox, j)
                            Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                            i = i + 1
                            count = -1
                        Next
                        If count = 0 Then
                            MsgBox("No Attendance Category available for charting", MsgBoxStyle.Information, Pc)
                        End If
                    End If

                Case 6
                    ' Mode 6 needs the owner to be a DashBoard_Analysing_Weekly form, not a
                    ' Dashboard.
                    For j As Integer = 0 To DirectCast(Owner, DashBoard_Analysing_Weekly).Weekly_Analysis.Rows.Count - 1
                        Dim T_Test As String = Trim(DirectCast(Owner, DashBoard_Analysing_Weekly).Weekly_Analysis.Rows(j).Cells(0).Value)
                        ' CInt converts the cell to a whole number before it is stored as text.
                        ' For example, "3.5" becomes 4 and "2.5" becomes 2, by banker's rounding.
                        ' A non-numeric cell throws InvalidCastException, which goes to the Catch.
                        Dim numeric As String = CInt(DirectCast(Owner, DashBoard_Analysing_Weekly).Weekly_Analysis.Rows(j).Cells(1).Value)
                        Chart1.Series("Data").Points.AddXY(T_Test, numeric)
                        i = i + 1
                    Next

            End Select

            ' Uses the first chart area, so the designer must have created at least one.
            With Chart1.ChartAreas(0)
                .BackColor = Color.Azure
                .ShadowColor = Color.Red

                ' Index 0 is "2D". Any other index, including -1, turns on 3D.
                If Chart_Style.SelectedIndex = 0 Then
                    .Area3DStyle.Enable3D = False
                Else
                    .Area3DStyle.Enable3D = True
                End If
                Select Case pass1
                    Case 1
                        Select Case Chart_To_Do.SelectedIndex
                            Case 0
                                .AxisY.Title = ""
                                .AxisX.Title = ""

                            Case 1
                                .AxisY.Title = "People"
                                .AxisX.Title = "Age"

                            Case 2
                                .AxisY.Title = ""
                                .AxisX.Title = ""

                            Case 3
                                .AxisY.Title = ""
                                .AxisX.Title = ""

                        End Select

                    Case 2
                        If Chart_To_Do.SelectedIndex = 0 Then
                            .AxisY.Title = "People"
                            .AxisX.Title = "Period - Years"
                        Else
                            .AxisY.Title = "People"
                            .AxisX.Title = "Period - Years"
                        End If


                    Case 3
                        .AxisY.Title = ""
                        .AxisX.Title = ""

                    Case 4
                        .AxisY.Title = "People"
                        .AxisX.Title = ""

                    Case 5
                        .AxisY.Title = ""
                        .AxisX.Title = ""


                    Case 6
                        .AxisY.Title = ""
                        .AxisX.Title = ""

                End Select

                ' An interval of 1 labels every category on the X axis, instead of letting the
                ' chart skip labels when space is tight.
                .AxisX.Interval = 1

            End With


        Catch ex As Exception
            ' Any exception from the owner casts, the list helpers or the chart calls ends the
            ' rebuild here. The chart keeps whatever was added before the failure.
            Dim data As String = ""
            Call err("Run Dashboard Chart", ex, data, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Picker dialogs open modally here, before the first draw, because Load runs before the window
    ''' is visible. Run_Graph waits until the dialog closes. form_loading is set only after that
    ''' first draw, so the list handlers then start redrawing.
    ''' </summary>
    Private Sub Dashboard_Chart_Church_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If pass1 = 3 Then
            Dashboard_Chart_Groups.ShowDialog(Me)
        End If
        If pass1 = 5 Then
            Dashboard_Chart_weekly.ShowDialog(Me)
        End If

        Run_Graph()
        form_loading = -1
    End Sub
    Private Sub Chart_Style_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart_Style.SelectedIndexChanged
        ' pass6 is saved, so the next opening of this form restores the style in Load. The redraw
        ' applies the new 3D setting.
        If form_loading Then
            pass8 = -1
            pass6 = Chart_Style.SelectedIndex
            Run_Graph()
        End If
    End Sub
    Private Sub Chart_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart_type.SelectedIndexChanged
        If form_loading Then
            ' Saving pass7 lets Load restore the chart type the next time the form opens.
            pass7 = Chart_type.SelectedIndex
            pass8 = -1
            Run_Graph()
        End If
    End Sub
    ''' <summary>
    ''' The notice is shown before the preview and does not stop the print.
    ''' </summary>
    Private Sub Btn_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Print.Click
        MsgBox("Please Note. Many analysis reports with charts are available to print in the Reports Analysis Tree within the Create Reports Area. Pastoral Care is now going to print just this Chart.", MsgBoxStyle.Information, Pc)
        Try
            ' Opens the chart control's own print preview, from which the user can print.
            Chart1.Printing.PrintPreview()
        Catch ex As Exception
            Dim data As String = ""
            Call err("Print Dashboard Chart", ex, data, 0)
        End Try
    End Sub
    Private Sub Chart_To_Do_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart_To_Do.SelectedIndexChanged
        ' The subject choice is not saved here, unlike style and type. Only the chart is redrawn.
        If form_loading Then
            Run_Graph()
        End If
    End Sub
    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        ' The form's Tag is what identifies the help topic to LoadHelpButton.
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    Private Sub Chart1_Click(sender As Object, e As EventArgs) Handles Chart1.Click

    End Sub

    Private Sub To_File_Click(sender As Object, e As EventArgs) Handles To_File.Click
        Dim s As New SaveFileDialog()
        s.Filter = "Bitmap (*.bmp)|*.bmp|JPEG (*.jpg)|*.jpg|EMF (*.emf)|*.emf|PNG (*.png)|*.png|GIF (*.gif)|*.gif|TIFF (*.tif)|*.tif"
        ' FilterIndex is 1-based, so 2 preselects the JPEG entry of the filter.
        s.FilterIndex = 2
        s.RestoreDirectory = True
        If s.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Bmp is the fallback. A file name that does not end in one of the lower-case
            ' extensions below, such as "chart.PNG" (EndsWith is case-sensitive), is saved as
            ' bitmap data.
            Dim chartFormat As System.Windows.Forms.DataVisualization.Charting.ChartImageFormat = Windows.Forms.DataVisualization.Charting.ChartImageFormat.Bmp
            If s.FileName.EndsWith("bmp") Then
                chartFormat = Windows.Forms.DataVisualization.Charting.ChartImageFormat.Bmp
            ElseIf s.FileName.EndsWith("jpg") Then
                chartFormat = Windows.Forms.DataVisualization.Charting.ChartImageFormat.Jpeg
            ElseIf s.FileName.EndsWith("emf") Then
                chartFormat = Windows.Forms.DataVisualization.Charting.ChartImageFormat.Emf
            ElseIf s.FileName.EndsWith("gif") Then
                chartFormat = Windows.Forms.DataVisualization.Charting.ChartImageFormat.Gif
            ElseIf s.FileName.EndsWith("png") Then
                chartFormat = Windows.Forms.DataVisualization.Charting.ChartImageFormat.Png
            ElseIf s.FileName.EndsWith("tif") Then
                chartFormat = Windows.Forms.DataVisualization.Charting.ChartImageFormat.Tiff
            End If
            ' SaveImage writes the chart as it is currently drawn, in the format chosen above and
            ' not only by the extension.
            Me.Chart1.SaveImage(s.FileName, chartFormat)
        End If
    End Sub
End Class
