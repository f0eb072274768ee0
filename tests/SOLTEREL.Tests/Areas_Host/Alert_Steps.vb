Imports SOLTEREL

''' <summary>
''' Date alerts made as a new user makes them: the dates named in Setup > Family File (Legend_Steps.Setup), families with a birth date,
''' an individual date and a family date through Add a Family in the Editor, the alerts set up in Date Alerts with every
''' condition the setup offers ticked; then the start's Current Alerts and the Dashboard's Alerts page.
''' </summary>
Module Alert_Steps
    Public alerts As String() ' the input of the Date Alerts step, until it is answered

    ''' <summary>
    ''' Add a Family (input: surname|adult|second name|the adult's birth date, then, where given, |individual date name|its
    ''' date|family date name|its date): the pre fill closed by its own button, the surname and names typed, the adult chosen,
    ''' the birth date typed on Personal Details, the individual date added on Individual Dates and the family date on Family
    ''' Date; Save, Close.
    ''' </summary>
    Public Sub Add_Family(line As String)
        Dim f = line.Split("|"c)
        Dim editor = Family_Steps.Names_Typed(f(0), f(1), f(2))
        Choose(editor.Adult_list, 0)
        Legend_Steps.Area(editor, "Personal Details")
        Type_In(editor.BirthDate, f(3))
        If f.Length > 4 Then
            Legend_Steps.Area(editor, "Individual Dates")
            Legend_Steps.Add(editor.Available_in_date_list, editor.Btn_in_date_add, editor.Available_in_date_list.FindStringExact(f(4))) : Legend_Steps.Type_Cell(editor, "In_date_list", f(5))
            Legend_Steps.Area(editor, "Family Date")
            Legend_Steps.Add(editor.Available_family_date_list, editor.Btn_family_date_add, editor.Available_family_date_list.FindStringExact(f(6))) : Legend_Steps.Type_Cell(editor, "Family_date_list", f(7))
        End If
        editor.Tool_Save.PerformClick() : Pump(5) ' the toolbar's buttons, which the line under the toolbar touches
        editor.Tool_Close.PerformClick() : Pump(10)
    End Sub

    ''' <summary>Date Alerts: each input line (name|days) chosen in the available alerts, every condition box that can be ticked ticked, the days typed, Add; the alerts listed, Close.</summary>
    Private Sub Setup(window As Date_Alerts_Configure)
        For Each line In alerts
            Dim a = line.Split("|"c)
            Dim row = window.Available_Groups.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = a(0))
            If Unusable(window.Available_Groups, window.Available_Groups.GetRowDisplayRectangle(row.Index, False)) IsNot Nothing Then Say("UNUSABLE " & a(0)) : Continue For
            window.Available_Groups.CurrentCell = row.Cells(0)
            GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window.Available_Groups, {New DataGridViewCellEventArgs(0, row.Index)})
            For Each box In window.Individual_panel.Controls.OfType(Of CheckBox).Concat(window.Family_Panel.Controls.OfType(Of CheckBox))
                If box.Parent.Enabled AndAlso Not box.Checked Then Click_On(box)
            Next
            Type_In(window.days_Alert, a(1))
            Click_On(window.btn_add)
        Next
        alerts = Nothing
        Say("DATE ALERT SETUP " & String.Join("|", window.Active_Alerts.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(2).Value & " " & String.Join(",", Enumerable.Range(5, 10).Select(Function(c) If(CBool(r.Cells(c).Value), 1, 0))))))
        Click_On(window.btn_close)
    End Sub

    ''' <summary>The Dashboard's Alerts page: each date alert clicked, and the names it lists.</summary>
    Public Sub Names()
        Dim board = Opened(Of Dashboard)()
        Click_On(board.Menu1)
        Pump(3)
        Dim grid = board.Date_Alert_Displays
        For Each row As DataGridViewRow In grid.Rows
            If Unusable(grid, grid.GetRowDisplayRectangle(row.Index, False)) IsNot Nothing Then Say("UNUSABLE " & grid.Name) : Return
            grid.CurrentCell = row.Cells(0)
            Click_On(grid)
            Pump(3)
            Say("ALERT NAMES " & row.Cells(0).Value & ": " & String.Join("|", board.Alert_Names.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value)))
        Next
    End Sub

    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Alert_Display Then Say("DATE ALERTS " & String.Join("|", CType(window, Alert_Display).Date_Alert_Displays.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value)))
        If TypeOf window Is Date_Alerts_Configure AndAlso alerts IsNot Nothing Then
            When_Active(window, Sub() Setup(CType(window, Date_Alerts_Configure)))
            Return True
        End If
        If assets IsNot Nothing AndAlso (TypeOf window Is Asset_Add OrElse TypeOf window Is Asset_Alerts_Configure) Then
            When_Active(window, Sub() If TypeOf window Is Asset_Add Then Add_Assets(CType(window, Asset_Add)) Else Asset_Setup(CType(window, Asset_Alerts_Configure)))
            Return True
        End If
        Return False
    End Function

    Private assets As String() ' the input of the asset alerts step, until it is answered

    ''' <summary>In the Asset Manager, Add (the input lines but the last: title|category|next compliance) and Alerts (the last: category|days).</summary>
    Public Sub Asset_Alerts(input As String())
        assets = input
        Dim form = Opened(Of A_Assets)()
        form.ToolStripButton_Add.PerformClick() : Pump(5) ' the toolbar's buttons, which the line under the toolbar touches
        form.ToolStripButton_Alerts.PerformClick() : Pump(5)
        assets = Nothing
    End Sub

    ''' <summary>Each asset's title typed, its category chosen, its next compliance typed, Save; then Close.</summary>
    Private Sub Add_Assets(window As Asset_Add)
        For Each line In assets.Take(assets.Length - 1)
            Dim a = line.Split("|"c)
            Type_In(window.Asset_Product, a(0))
            Choose(window.Asset_Category, window.Asset_Category.FindStringExact(a(1)))
            Type_In(window.Asset_Compliance, a(2))
            Registry_Steps.Press(window.btn_Save) ' its buttons, which this desktop's font scaling puts a few pixels past its bottom edge
        Next
        Registry_Steps.Press(window.Btn_Close)
    End Sub

    ''' <summary>Asset Compliance Alerts: the alerts it lists as it opens; the category chosen, the days typed, Add, Close.</summary>
    Private Sub Asset_Setup(window As Asset_Alerts_Configure)
        Say("ASSET ALERT SETUP " & String.Join("|", window.Active_Alerts.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value)))
        Dim a = assets.Last().Split("|"c)
        Choose(window.Asset_Category, window.Asset_Category.FindStringExact(a(0)))
        Type_In(window.days_Alert, a(1))
        Click_On(window.btn_add)
        Click_On(window.btn_close)
    End Sub

    ''' <summary>The Dashboard's Alerts page: its asset alerts, each with its count.</summary>
    Public Sub Asset_Alert_Rows()
        Dim board = Opened(Of Dashboard)()
        Click_On(board.Menu1)
        Pump(3)
        Say("ASSET ALERTS " & String.Join("|", board.Asset_Alert_Display.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & " " & r.Cells(1).Value)))
    End Sub
End Module
