' Stores chart settings chosen on a form, saves them to local_settings\Graph.dat, reads them back
' into the form or into the shared Graph_* globals, and applies them to an ActiveReports chart
' control. Find_Graph_Values copies the controls into the globals and writes seven lines.
' Setup_Create_Graph and Load_weekly_Graph_Values read those lines back in the same order, so
' writer and readers must change together. Chart_manage reads only the globals, so one of the
' other methods must run first to fill them. Flags follow the VB convention of -1 for on and 0 for
' off.
Imports System.IO
Imports gd = GrapeCity.ActiveReports.Chart.Graphics
Imports GrapeCity.ActiveReports.Chart

Module Common_Graph
    ''' <summary>
    ''' The filtered values and their labels, kept at module level so the pie legend step in
    ''' Chart_manage can pair each bound point with its label and value by index.
    ''' </summary>
    Dim Graph_data_value() As Integer
    Dim graph_legend_Value() As String


    ''' <summary>
    ''' Returns -1 when the user declines a single colour for a pie chart, leaving the globals and
    ''' file untouched; otherwise returns 0. Failures while reading the controls or writing the file
    ''' are swallowed and still return 0.
    ''' </summary>
    Public Function Find_Graph_Values(ByVal Enable_Graph As CheckBox, ByVal Graph_Ignore_Zero As CheckBox, ByVal Graph_Type As ComboBox, ByVal Graph_Colour As ComboBox, ByVal Graph_Colour_Theme As ComboBox, ByVal Graph_backdrop_Colour As ComboBox, ByVal Chart_Backwall_Colour As CheckBox) As Integer
        Dim Filename_Path As String
        Try
            ' The -1 argument is used for the selected entry, giving the id attached by ComboBuild
            ' in Setup_Create_Graph rather than the list position.
            Dim Grp_dt As Integer = CInt(ComboItemD(Graph_Type, -1))


            ' Ids 7 and 8 are the two pie entries. Theme id 1 is "Single Colour", which would
            ' paint every slice the same.
            If Grp_dt = 7 Or Grp_dt = 8 Then
                If ComboItemD(Graph_Colour_Theme, -1) = 1 Then
                    If MsgBox("You have chosen a single colour for a pie chart, it is recommended that you choose a 'Colour Theme' so that you can distinguish each element of the pie chart" & Carriage_R_D & "Do you wish to continue with this single color?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc) = MsgBoxResult.No Then
                        Return -1
                    End If
                End If
            End If
            If Enable_Graph.Checked = True Then
                Graph_Active = -1

            Else

                Graph_Active = 0

            End If
            If Graph_Ignore_Zero.Checked = True Then
                Graph_Ignore_Zero_Value = -1

            Else

                Graph_Ignore_Zero_Value = 0

            End If

            ' Colours are kept by name, so Color.FromName in Chart_manage can rebuild them from
            ' the saved text.
            Graph_Bar_Colour = Get_Color_Name(Graph_Colour)
            Graph_Style = CInt(ComboItemD(Graph_Type, -1))
            Graph_Theme = CInt(ComboItemD(Graph_Colour_Theme, -1))
            Graph_Back_Drop = Get_Color_Name(Graph_backdrop_Colour)
            If Chart_Backwall_Colour.Checked = True Then
                Graph_Chart_Backwall = -1
            Else
                Graph_Chart_Backwall = 0
            End If

        Catch ex As Exception
        End Try
        'calculate output data file path
        Try
            ' Line order is the file format: enable flag, ignore-zero flag, style id, theme id,
            ' bar colour name, backdrop colour name, backwall flag. The two checkbox lines are
            ' written as "True" or "False", the backwall line as -1 or 0.
            Filename_Path = Local_Path & "local_settings\Graph.dat"
            ' StreamWriter overwrites any existing file, so each save replaces the previous
            ' settings.
            Dim outputfile As New StreamWriter(Filename_Path)
            outputfile.WriteLine(Enable_Graph.Checked)
            outputfile.WriteLine(Graph_Ignore_Zero.Checked)

            outputfile.WriteLine(Graph_Style)
            outputfile.WriteLine(Graph_Theme)
            outputfile.WriteLine(Graph_Bar_Colour)
            outputfile.WriteLine(Graph_Back_Drop)
            outputfile.WriteLine(Graph_Chart_Backwall)

            outputfile.Close() : outputfile.Dispose()
        Catch ex As Exception
        End Try

        Return 0
    End Function

    ''' <summary>
    ''' Fills the type and theme combos, then selects the saved settings or the defaults when no
    ''' file exists. Entries keep ids matching the style and theme cases in Chart_manage.
    ''' </summary>
    Public Sub Setup_Create_Graph(ByVal Graph_Colour As ComboBox, ByVal Graph_Type As ComboBox, ByVal Graph_Colour_Theme As ComboBox, ByVal Enable_Graph As CheckBox, ByVal Graph_Ignore_Zero As CheckBox, ByVal Graph_backdrop_Colour As ComboBox, ByVal Chart_Backwall_Colour As CheckBox, Optional setup_type As Integer = 0) 'setup_type 1 =graph removed from first reports area and moved to final report options graph part only first 6 graphs items must be available.
        ' Any failing statement is skipped, so a short or malformed Graph.dat leaves later
        ' controls at whatever they held.
        On Error Resume Next
        ComboBuild(Graph_Colour_Theme, "Single Colour", 1)
        ComboBuild(Graph_Colour_Theme, "Autumn", 2) 'json colours
        ComboBuild(Graph_Colour_Theme, "Berries", 3) 'json colours
        ComboBuild(Graph_Colour_Theme, "Cascade", 4)
        ComboBuild(Graph_Colour_Theme, "Confetti", 5) 'colours
        ComboBuild(Graph_Colour_Theme, "Greens", 6)
        ComboBuild(Graph_Colour_Theme, "Iceberg", 7)
        ComboBuild(Graph_Colour_Theme, "Murphy", 8)
        ComboBuild(Graph_Colour_Theme, "Springtime", 9)

        ComboBuild(Graph_Type, "Bar 2D", 1)
        ComboBuild(Graph_Type, "Bar 3D", 2)
        ComboBuild(Graph_Type, "Line 2D", 3)
        ComboBuild(Graph_Type, "Line 3D", 4)
        ComboBuild(Graph_Type, "Area 2D", 5)
        ComboBuild(Graph_Type, "Area 3D", 6)
        ' With setup_type 1 the pie ids are absent, so a saved style of 7 or 8 matches no entry
        ' and the fallback below selects index 0, Bar 2D.
        If setup_type = 0 Then  'type 0 = graph data entered on first report fornat area. 1= setup final report format graph
            ComboBuild(Graph_Type, "Pie 2D", 7)
            ComboBuild(Graph_Type, "Pie 3D", 8)
        End If

        Dim Filename_Path = Local_Path & "local_settings\Graph.dat"
        If File.Exists(Filename_Path) Then
            Dim inputfile As New StreamReader(Filename_Path)
            Dim v1, v3 As Integer
            ' The "True"/"False" text is converted to Boolean on assignment.
            Enable_Graph.Checked = inputfile.ReadLine() : Graph_Ignore_Zero.Checked = inputfile.ReadLine()
            v1 = Val(inputfile.ReadLine())
            ' The match is by id, not position, so a saved id that is not in the list leaves
            ' SelectedIndex at -1 for the fallback below.
            For i As Integer = 0 To Graph_Type.Items.Count - 1
                If ComboItemD(Graph_Type, i) = v1 Then
                    Graph_Type.SelectedIndex = i
                End If
            Next
            If Graph_Type.SelectedIndex = -1 Then
                Graph_Type.SelectedIndex = 0
            End If

            v3 = Val(inputfile.ReadLine())
            For i As Integer = 0 To Graph_Colour_Theme.Items.Count - 1

                If ComboItemD(Graph_Colour_Theme, i) = v3 Then
                    Graph_Colour_Theme.SelectedIndex = i
                End If
            Next
            If Graph_Colour_Theme.SelectedIndex = -1 Then
                Graph_Colour_Theme.SelectedIndex = 0
            End If
            ' The backwall line holds -1 or 0; VB's string-to-Boolean conversion turns -1 into
            ' True and 0 into False.
            Setup_Colour_Combo(Graph_Colour, inputfile.ReadLine, 0) : Setup_Colour_Combo(Graph_backdrop_Colour, inputfile.ReadLine, 0) : Chart_Backwall_Colour.Checked = inputfile.ReadLine
            inputfile.Close() : inputfile.Dispose()
        Else
            ' Defaults used before any settings have been saved: graph on, zeros kept, first theme
            ' and type, blue bars on a white backdrop, no backwall.
            Enable_Graph.Checked = True : Graph_Ignore_Zero.Checked = False : Graph_Colour_Theme.SelectedIndex = 0 : Graph_Type.SelectedIndex = 0 : Setup_Colour_Combo(Graph_Colour, "Blue", 0) : Setup_Colour_Combo(Graph_backdrop_Colour, "White", 0) : Chart_Backwall_Colour.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' Applies the shared style and theme globals to the first chart area and series, binds the
    ''' values with optional zero filtering, and builds a legend only for pie styles. Graph_Values
    ''' and X_Legend are read by the same index, so X_Legend needs at least as many entries.
    ''' </summary>
    Public Sub Chart_manage(Chartcontrol1 As GrapeCity.ActiveReports.SectionReportModel.ChartControl, Y_Title As String, X_Title As String, Graph_Values() As Integer, X_Legend() As String, Legend_Rows As Integer, Legend_Column As Integer, ByVal X_Axis_Label_pos As Integer)
        ' Errors are skipped statement by statement, so a missing chart area, series or axis
        ' leaves the chart partly configured rather than stopping the report.
        On Error Resume Next

        If Graph_Active = 0 Then Chartcontrol1.Visible = False : Exit Sub
        Chartcontrol1.Visible = True


        ' 2D styles reset the projection type and 3D styles set a vertical rotation; a style id
        ' outside 1 to 8 leaves the chart type unchanged.
        Select Case Graph_Style
            Case 1 '            2D Bar
                Chartcontrol1.ChartAreas(0).Projection.ProjectionType = 0 : Chartcontrol1.Series(0).Type = 2 ' Column '2D Bar
            Case 2 '            Bar 3D
                Chartcontrol1.ChartAreas(0).Projection.VerticalRotation = -2 : Chartcontrol1.Series(0).Type = 3 ' Column' 3D Bar

            Case 3 '            Line 2D
                Chartcontrol1.ChartAreas(0).Projection.ProjectionType = 0 : Chartcontrol1.Series(0).Type = 24  ''Line 2D
            Case 4 '            'Line 3D
                Chartcontrol1.ChartAreas(0).Projection.VerticalRotation = -2 : Chartcontrol1.Series(0).Type = ChartType.Line3D ' Line 3D
            Case 5
                Chartcontrol1.ChartAreas(0).Projection.ProjectionType = 0 : Chartcontrol1.Series(0).Type = 0
            Case 6 ' Area 3D
                Chartcontrol1.ChartAreas(0).Projection.VerticalRotation = -2 : Chartcontrol1.Series(0).Type = 1
            Case 7 '            '2d Pie 
                Chartcontrol1.ChartAreas(0).Projection.ProjectionType = 0 : Chartcontrol1.Series(0).Type = 12 ' Column '2D Pie
            Case 8 '            Pie 3D
                Chartcontrol1.ChartAreas(0).Projection.VerticalRotation = -2 : Chartcontrol1.Series(0).Type = 13 ' Column' 3D 
        End Select
        Select Case Graph_Theme
            Case 1 '            'Chart Colour Palettes
                ' Line styles take the single colour on the line pen; other styles take it as a
                ' fill.
                If Graph_Style = 3 Or Graph_Style = 4 Then
                    Dim bc_color As Color = Color.FromName(Graph_Bar_Colour)
                    Chartcontrol1.Series(0).Properties = New CustomProperties(New KeyValuePair() {New KeyValuePair("Line", New gd.Line(bc_color))})
                Else
                    Dim bc_color As Color = Color.FromName(Graph_Bar_Colour)
                    Chartcontrol1.Series(0).Properties = New CustomProperties(New KeyValuePair() {New KeyValuePair("Backdrop", New gd.Backdrop(bc_color))})
                End If
            ' Themes 2 to 9 map the combo ids to the chart's built-in palettes.
            Case 2 '           'Auntumn 
                Chartcontrol1.Series(0).ColorPalette = 9 'Auntumn json
            Case 3 '            'Berries
                Chartcontrol1.Series(0).ColorPalette = 8 'Berries json
            Case 4 '            'Cascade
                Chartcontrol1.Series(0).ColorPalette = 2 'Cascade
            Case 5 '            'Confetti
                Chartcontrol1.Series(0).ColorPalette = 6 'Confetti colours
            Case 6 '            'Greens
                Chartcontrol1.Series(0).ColorPalette = 7 'Greens
            Case 7 '            'Iceberg
                Chartcontrol1.Series(0).ColorPalette = 5 'Iceberg
            Case 8 '           'Murphy
                Chartcontrol1.Series(0).ColorPalette = 10 'Murphy
            Case 9 '            'Springtime
                Chartcontrol1.Series(0).ColorPalette = 3 'Springtime
        End Select

        Chartcontrol1.Series(0).AxisX.Title = X_Title
        Chartcontrol1.Series(0).AxisY.Title = Y_Title
        Chartcontrol1.Series(0).AxisX.TitleFont = New FontInfo(Color.Black, New Font("Arial", 10, FontStyle.Regular))
        Chartcontrol1.Series(0).AxisY.TitleFont = New FontInfo(Color.Black, New Font("Arial", 10, FontStyle.Regular))
        ' Rotates the Y axis title to read vertically.
        Chartcontrol1.Series(0).AxisY.TitleFont.Angle = 270
        Chartcontrol1.Series(0).AxisX.LabelFont = New FontInfo(Color.Black, New Font("Arial", 10, FontStyle.Regular))
        Chartcontrol1.Series(0).AxisY.LabelFont = New FontInfo(Color.Black, New Font("Arial", 10, FontStyle.Regular))

        ' The backdrop fades diagonally from the chosen colour to white.
        Dim bc As Color = Color.FromName(Graph_Back_Drop)
        Dim backdropItem As New BackdropItem(gd.GradientType.LeftRightDiagonal, bc, Color.White)
        Chartcontrol1.Backdrop = backdropItem
        If Graph_Chart_Backwall = -1 Then
            Chartcontrol1.ChartAreas(0).WallXY.Backdrop.Color = Color.White
        Else
            Chartcontrol1.ChartAreas(0).WallXY.Backdrop.Color = Color.Transparent
        End If
        ' 0 keeps X labels horizontal; any other value turns them upright, which helps long labels
        ' fit.
        If X_Axis_Label_pos = 0 Then
            Chartcontrol1.ChartAreas(0).Axes("AxisX").LabelFont.Angle = 0
        Else
            Chartcontrol1.ChartAreas(0).Axes("AxisX").LabelFont.Angle = 90
        End If
        '---------------------------------------
        ReDim Graph_data_value(-1)
        ' Both arrays start empty and grow by one slot per kept value, so they always stay the
        ' same length and in the same order.
        ReDim graph_legend_Value(-1)
        ' Example: values {5, 0, 3} with labels {Mon, Tue, Wed} give points 5, 0, 3 when zeros are
        ' kept and 5, 3 under Mon, Wed when zeros are ignored.
        If Graph_Ignore_Zero_Value = 0 Then
            For i As Integer = 0 To UBound(Graph_Values)
                ReDim Preserve Graph_data_value(Graph_data_value.GetUpperBound(0) + 1)
                ReDim Preserve graph_legend_Value(graph_legend_Value.GetUpperBound(0) + 1)

                Graph_data_value(Graph_data_value.GetUpperBound(0)) = Graph_Values(i)
                graph_legend_Value(graph_legend_Value.GetUpperBound(0)) = X_Legend(i)
                Chartcontrol1.ChartAreas(0).Axes("AxisX").Labels.Add(X_Legend(i))
            Next
        Else
            For i As Integer = 0 To UBound(Graph_Values)
                If Graph_Values(i) <> 0 Then
                    ReDim Preserve Graph_data_value(Graph_data_value.GetUpperBound(0) + 1)
                    ReDim Preserve graph_legend_Value(graph_legend_Value.GetUpperBound(0) + 1)

                    Graph_data_value(Graph_data_value.GetUpperBound(0)) = Graph_Values(i)
                    graph_legend_Value(graph_legend_Value.GetUpperBound(0)) = X_Legend(i)
                    Chartcontrol1.ChartAreas(0).Axes("AxisX").Labels.Add(X_Legend(i))
                End If
            Next
        End If
        ' Only Y values are bound; X labels were added in the same order above, so label n sits
        ' under point n.
        Chartcontrol1.Series(0).Points.DataBindY(Graph_data_value) 'working
        '----------------------------------------


        Chartcontrol1.ChartAreas(0).Axes("AxisY").MajorTick = New Tick(New gd.Line(Color.Red, 1), New gd.Line(Color.Black, 1), 1, 2.0F, True)
        ' The Y axis gets dashed grid lines, visible labels and a tick step of 1.
        Chartcontrol1.ChartAreas(0).Axes("AxisY").MajorTick.GridLine.Style = gd.LineStyle.Dash_DashDot
        Chartcontrol1.ChartAreas(0).Axes("AxisY").DisplayScale = True
        Chartcontrol1.ChartAreas(0).Axes("AxisY").LabelsVisible = True
        Chartcontrol1.ChartAreas(0).Axes("AxisY").MajorTick.Step = 1
        Chartcontrol1.ChartAreas(0).Axes("AxisY").MajorTick.Visible = True

        Chartcontrol1.Series(0).AxisY.LabelsVisible = True

        If Graph_Style = 7 Or Graph_Style = 8 Then  'pie chart
            Dim legend_counter As Integer = 0
            ' Points come from Graph_data_value, so the counter stays in step with both filtered
            ' arrays; each legend entry reads like "Mon (5)".
            For Each dp As DataPoint In Chartcontrol1.Series(0).Points
                dp.DisplayInLegend = New NullableBoolean(True)
                dp.LegendText = graph_legend_Value(legend_counter) & " (" & Graph_data_value(legend_counter) & ")"
                legend_counter += 1
            Next
            ' The caller's row and column counts set the legend grid.
            Chartcontrol1.Series(0).Legend.GridLayout.Rows = Legend_Rows
            Chartcontrol1.Series(0).Legend.GridLayout.Columns = Legend_Column
            Chartcontrol1.Series(0).Legend.Visible = True
        Else
            Chartcontrol1.Series(0).Legend.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the saved settings straight into the globals without a form, for the weekly report.
    ''' </summary>
    Public Sub Load_weekly_Graph_Values()

        Dim Filename_Path = Local_Path & "local_settings\Graph.dat"
        If File.Exists(Filename_Path) Then
            Dim inputfile As New StreamReader(Filename_Path)
            ' Each flag is only set to -1 when its line reads "True"; it is not set to 0 here.
            If inputfile.ReadLine() = "True" Then Graph_Active = -1
            If inputfile.ReadLine() = "True" Then Graph_Ignore_Zero_Value = -1
            ' Val gives 0 for text that does not start with a number, which matches no style case
            ' in Chart_manage.
            Graph_Style = Val(inputfile.ReadLine())
            Graph_Theme = Val(inputfile.ReadLine())
            Graph_Bar_Colour = inputfile.ReadLine()
            Graph_Back_Drop = inputfile.ReadLine()
            'Graph related
            Graph_Chart_Backwall = Val(inputfile.ReadLine())
            inputfile.Close() : inputfile.Dispose()
            If Graph_Style = 7 Or Graph_Style = 8 Then 'if a pie chart then change to vertical bar chart. Pie chart not possible in weekly graph
                Graph_Style = 1
            End If
        Else
            ' Without a settings file, the message appears only when Graph_Active is already -1.
            If Graph_Active = -1 Then
                MsgBox("Unable to display any graphs as they are yet to be configured, please return to the previous report setup area and press the Graph button.", MsgBoxStyle.Information, Pc)
            End If
        End If
    End Sub
End Module
