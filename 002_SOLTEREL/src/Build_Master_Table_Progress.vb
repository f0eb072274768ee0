Public Class Build_Master_Table_Progress
    Dim SqlCall As String
    Private Sub Format_Progress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This clears any earlier cancel so it does not carry into this load.
        cancel_operation = 0
        Me.TopMost = True
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Format_Progress_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Try
            ' This lets the dialog paint before the long work starts.
            Application.DoEvents()
            Post_Sort_Filtering_type = 0
            Format_Failed = 0
            Sql_Too_Complex = 0
            Dim TotalRecordCount As Single
            Dim Elapsed_Time As Single = timer()
            ' The value is a deadline, not a count: half a second after the start on Timer's
            ' seconds clock. The wait loop below holds the dialog open until then.
            TotalRecordCount = Elapsed_Time + 0.5
            setup_mapping()

            Create_Table()

            Setup_Up_Pre_SQL_Script(SqlCall)
            OpenSV(SqlCall)

            Format_Sql_Memory = SqlCall
            ' This stops before loading when the query was flagged too complex.
            If Sql_Too_Complex = -1 Then
                Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown and leaves its owner disabled
                Exit Sub
            End If

            Load_Records_Into_Table()

            Do Until TotalRecordCount < timer() Or timer() < TotalRecordCount - 2
                Application.DoEvents()
            Loop

            Me.TopMost = False
            Close() : BeginInvoke(New MethodInvoker(AddressOf Dispose)) ' Mono fails a dialog disposed in Shown and leaves its owner disabled

        Catch ex As Exception
            Dim Extra_Info As String = ""
            Err("Master Table Progress", ex, Extra_Info, 0)
        End Try
    End Sub


    Sub setup_mapping()
        If Format_mapping = -1 Then
            'work out mapping distances
            'locate actual location and result locating the encompassing post codes
            If Format_Filters_More.Find_on_map.Checked Then
                setup_mapping_search()
            Else
                setup_mapping_distance()
            End If
        End If
    End Sub

    Private Sub setup_mapping_distance()
        ' Padding keeps at least three characters available for the letter and two-character
        ' slices, even on short or empty input.
        Dim Mref As String = Trim$(Format_Filters_More.Find_distance_Ref.Text) & "   "
        map_convert(Mref)
        Dim top As String = Left1(Mref, 1)
        Dim side As String = Mid1(Mref, 2, 2)
        ' This gives the letter's position, with A as 1. With the bypass set, letters after H and
        ' after N each lose one, so J gives 9 and P gives 14.
        Dim m_top As Integer = Asc(top) - 64
        If Map_bypass_I_O = -1 Then
            If top > "H" Then m_top = m_top - 1
            If top > "N" Then m_top = m_top - 1
        End If

        top = Str(m_top)


        m_top = Asc(Map_top_scale) - 64
        If Map_bypass_I_O = -1 Then
            If Map_top_scale > "H" Then m_top = m_top - 1
            If Map_top_scale > "N" Then m_top = m_top - 1
        End If
        Dim mside As Integer = Val(Map_side_scale)

        Dim i As Integer, j As Integer
        ' These store 1-based indexes of the first match. With no match, the previous
        ' Mapping_Distance_jj and kk values stay unchanged.
        For i = 1 To 9
            For j = 1 To 11
                If map_pos(i - 1, j - 1) = Val(Format_Filters_More.Find_distance_Map.Text) Then
                    Mapping_Distance_jj = i
                    Mapping_Distance_kk = j
                    GoTo MPD7
                End If
            Next
        Next
MPD7:
        Mapping_Distance_Ref_Top = top
        Mapping_Distance_Ref_Side = side

        Mapping_Distance_m_top = m_top
        Mapping_Distance_mside = mside
    End Sub

    Private Sub setup_mapping_search()
        Dim Map1 As String = Trim$(Format_Filters_More.find_map_co1.Text)
        Dim Map2 As String = Trim$(Format_Filters_More.Find_map_co2.Text)
        If Len(Map1) = 2 Then Map1 = Map1 & " "
        If Len(Map2) = 2 Then Map2 = Map2 & " "
        Dim Ref_Map1 As String = Map1
        map_convert(Ref_Map1)
        Dim Ref_Map2 As String = Map2
        map_convert(Ref_Map2)
        Dim map_A As String = Ref_Map1
        Dim map_B As String = Ref_Map2

        Dim map_top_A As String = Left1(map_A, 1)
        Dim map_top_B As String = Left1(map_B, 1)

        Dim map_side_a As String = Right1(map_A, 2)
        Dim map_side_b As String = Right1(map_B, 2)

        ' This orders both corners so A always holds the lower letter and the lower side number,
        ' whichever order they were typed. Sides compare by Val, so 9 sorts before 10.
        If map_top_A > map_top_B Then
            swap_String(map_top_A, map_top_B)
        End If

        If Val(map_side_a) > Val(map_side_b) Then
            swap_String(map_side_a, map_side_b)
        End If

        Map_search_A = map_top_A & map_side_a
        Map_search_B = map_top_B & map_side_b
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Cancel.Click
        If MsgBox("Please confirm that you wish to cancel this operation", MsgBoxStyle.YesNo + MsgBoxStyle.Question, Pc) = MsgBoxResult.Yes Then
            cancel_operation = -1
        End If
    End Sub

    Private Sub ProgressBar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ProgressBar.Click

    End Sub

    ''' <summary>
    ''' Copies the people of the filter query just opened (OpenSV of SqlCall) into the master table
    ''' in the layout Create_Table made for Format_Progress_Run: 1 and 3 surname, name, surname id,
    ''' person id, position (3 into Dash_Master_Table); 2 surname, name, school year, person id,
    ''' surname id. The query has a row per person and filter match, so each person is added once.
    ''' </summary>
    Sub Load_Records_Into_Table()
        Dim table As DataTable = IIf(Format_Progress_Run = 3, Dash_Master_Table, Master_Table)
        Dim seen As New HashSet(Of Integer)
        ProgressBar.Maximum = Math.Max(MaxRowSV + 1, 1)
        For i As Integer = 0 To MaxRowSV
            Dim person As Integer = ViewSV("person_id", i)
            If Format_Filter_Tagging_Active = -1 AndAlso Check_Filter_Tagging_Filters(i) Then Continue For ' left out by the tagging filter
            If seen.Add(person) Then
                If Format_Progress_Run = 2 Then
                    table.Rows.Add(ViewSV("Surname", i), ViewSV("Name", i), School_Year_Of(person), person, ViewSV("Surname_id", i))
                Else
                    table.Rows.Add(ViewSV("Surname", i), ViewSV("Name", i), ViewSV("Surname_id", i), person, ViewSV("Position1", i))
                End If
            End If
            ProgressBar.Value = i + 1
            If i Mod 50 = 0 Then Application.DoEvents()
        Next
    End Sub

    ''' <summary>The school year of a person from Tbl_personal_details, which Create_Table2 opened with OpenSV2.</summary>
    Private Function School_Year_Of(person As Integer) As String
        Dim rows As Object = DataRow_Retrieve_Data.LRow2("person_id=" & person)
        If rows.length > 0 Then Return Vrow(rows(0)("School_year")) & ""
        Return ""
    End Function

End Class
