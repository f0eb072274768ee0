Imports SOLTEREL

''' <summary>A filter saved and retrieved in the Filters window (Format_Filters), opened from the Rosters area's Reports.</summary>
Module Filter_Steps
    Private name As String

    ''' <summary>Rosters: Reports chosen in the area's list, then its Filters button; the Filters window is worked by Filters.</summary>
    Public Sub Open(filter_name As String)
        name = filter_name
        Dim form = Opened(Of Rosters)()
        Choose(CType(form.Controls.Find("Item_list", True)(0), ListBox), 1)
        Roster_Steps.Press(form.ToolStripButton_Filters) ' as Process beside it: the area's tabs reach over the foot of the tool bar
    End Sub

    ''' <summary>
    ''' Advanced, Prospect ticked, More: Enable Mapping with map 12 at A1 / B12, Close; Save under the name (its dialog
    ''' answered by Answer); Reset (Yes); Retrieve of the first saved filter; prints what is ticked and the map loaded
    ''' back, then Close.
    ''' </summary>
    Private Sub Filters(window As Format_Filters)
        Dim more = Global.SOLTEREL.My.MyProject.Forms.Format_Filters_More
        Click_On(window.Advance_Mode)
        Click_On(window.In_Prospect)
        Click_On(window.Button6)
        Click_On(window.ToolStripButton1_Save)
        Reply = "Yes"
        Click_On(window.ToolStripButton1_Clear)
        Reply = "No"
        Say("RESET PROSPECT " & window.In_Prospect.Checked & " MAPPING " & more.enable_mapping.Checked)
        Click_On(window.ToolStripButton_Retrieve)
        Say("FILTER PROSPECT " & window.In_Prospect.Checked & " MAPPING " & more.enable_mapping.Checked & " " & more.find_map.Text & " " & more.find_map_co1.Text & " " & more.Find_map_co2.Text)
        Click_On(window.ToolStripButton_Close)
    End Sub

    Public Function Answer(window As Form) As Boolean
        If name Is Nothing Then Return False
        If TypeOf window Is Format_Filters Then When_Active(window, Sub() Filters(CType(window, Format_Filters))) : Return True
        Dim more = TryCast(window, Format_Filters_More)
        If more IsNot Nothing Then
            When_Active(window, Sub()
                                    Click_On(more.enable_mapping)
                                    Type_In(more.find_map, "12")
                                    Type_In(more.Find_map_co2, "B12")
                                    Roster_Steps.Press(more.Btn_close) ' its row of buttons ends below the scaled window's client area
                                End Sub)
            Return True
        End If
        Dim save = TryCast(window, Format_Save)
        If save IsNot Nothing Then
            When_Active(window, Sub()
                                    Type_In(save.save_name, name)
                                    Roster_Steps.Press(save.btn_Save) ' its buttons end below the scaled window's client area
                                End Sub)
            Return True
        End If
        Dim load = TryCast(window, Format_Load_File)
        If load Is Nothing Then Return False
        When_Active(window, Sub()
                                Choose(load.File_To_Load, 0)
                                Roster_Steps.Press(load.btn_load) ' its buttons end below the scaled window's client area
                            End Sub)
        Return True
    End Function
End Module
