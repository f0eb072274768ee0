''' <summary>
''' Collects a starting map number, map reference, search distance, date and adult age for a
''' distance search, then passes them back through shared variables before the form closes. On load,
''' the landmark list is filled from the map landmark table. Picking a landmark copies its map
''' number and reference into the two entry boxes. OK checks the required boxes, sets PassC, pass4,
''' pass5, PassD, PassB and pass3, and closes the form; Cancel sets pass2 to -1 instead.
''' </summary>
Public Class Pre_flight_Analysis_Map_Denisity_Distance

    Private Sub Btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_ok.Click

        ' If a required box is blank, a message is shown, focus moves to that box, and the handler
        ' exits without setting any shared values or closing the form.
        If Len(Trim(Find_distance_Map.Text)) = 0 Then MsgBox("Please enter a map number to begin the search from", MsgBoxStyle.Information, Pc) : Find_distance_Map.Focus() : Exit Sub
        If Len(Trim(Find_distance_Ref.Text)) = 0 Then MsgBox("Please enter a map reference to begin the search from", MsgBoxStyle.Information, Pc) : Find_distance_Ref.Focus() : Exit Sub
        ' A blank distance becomes "1", so the Val conversion below gives 1 rather than 0.
        If Len(Trim(find_distance_km_from.Text)) = 0 Then find_distance_km_from.Text = "1"

        PassC = Find_distance_Ref.Text
        pass4 = CInt(Val(find_distance_km_from.Text))
        pass5 = CInt(Find_distance_Map.Text)
        ' PassD is set only when a landmark is selected; otherwise it keeps whatever value it held
        ' before.
        If Landmark.SelectedIndex > -1 Then PassD = Landmark.SelectedItem.ToString
        PassB = CStr(Todays_Date.Value)
        pass3 = Convert.ToInt32(Adult_Age_Begins_at.Value)
        Me.Close()

    End Sub

    Private Sub Btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Cancel.Click
        ' Cancel sets only pass2, leaving the other shared values unchanged.
        pass2 = -1
        Me.Close()

    End Sub

    Private Sub Pre_flight_Analysis_Map_Denisity_Distance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Me.Dispose()

    End Sub


    Public Sub New()

        ' The two scaling calls bracket InitializeComponent, one before the controls are created
        ' and one after.
        Scale_Mode_Auto_Set(Me)

        InitializeComponent()

        Scale_Mode_Rescale_Set(Me)

    End Sub


    Private Sub Pre_flight_Analysis_Map_Denisity_Distance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        OpenGSV(("Tbl_Map_Landmark"))
        ' The loop bound is inclusive, so rows 0 through MaxrowsGSV are each added with their
        ' landmark, map and reference values.
        For t As Integer = 0 To MaxrowsGSV
            comboBuild10(Landmark, ViewGSV(("Landmark"), t), ViewGSV(("map"), t), ViewGSV(("Ref"), t))
        Next t

    End Sub

    Private Sub Landmark_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Landmark.SelectedIndexChanged
        ' Any error while reading the selected item skips that statement, leaving the box's text
        ' as it was.
        On Error Resume Next

        If Landmark.SelectedIndex > -1 Then
            ' Positions 1 and 2 follow the map-then-reference order passed to comboBuild10 when
            ' the list was built.
            Find_distance_Map.Text = CStr(ComboItemD10(Landmark, 1, -1))
            Find_distance_Ref.Text = CStr(ComboItemD10(Landmark, 2, -1))
        End If

    End Sub
    Private Sub find_distance_km_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles find_distance_km_from.KeyPress

        Numbers_Only(e, 0)

    End Sub

    Private Sub find_distance_km_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles find_distance_km_from.TextChanged
        ' NOTHING
    End Sub


    Private Sub Find_distance_Map_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Find_distance_Map.KeyPress

        Numbers_Only(e, 0)

    End Sub

    Private Sub Find_distance_Map_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Find_distance_Map.TextChanged
        ' NOTHING
    End Sub

    Private Sub Find_distance_Ref_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Find_distance_Ref.KeyPress

        map_filter(e, Find_distance_Ref)

    End Sub

    Private Sub Find_distance_Ref_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Find_distance_Ref.TextChanged
        ' NOTHING
    End Sub


End Class
