Imports SOLTEREL

''' <summary>Issues 45 and 48: Add a Family worked in the Editor as a new user does, then the family in the main menu's address book.</summary>
Module Family_Steps
    Private suburb As String()

    ''' <summary>
    ''' The input line (surname|adult|child|street|suburb|postcode): the pre fill closed by its own button, the surname and the
    ''' names typed (the second one a child), the street typed on the Address page and its suburb added with "…" and chosen,
    ''' Save and Close; then the family chosen in the address book, its details printed and its Map opened.
    ''' </summary>
    Public Sub Add(line As String)
        Dim f = line.Split("|"c)
        suburb = {f(4), f(5)}
        Dim editor = Names_Typed(f(0), f(1), f(2))
        Dim areas = CType(editor.Controls.Find("Grid_Master_Menu", True)(0), DataGridView) ' Data Areas: its Address line clicked
        Dim address = areas.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) CStr(c.Value) = "Address"))
        Dim why = Unusable(areas, areas.GetRowDisplayRectangle(address.Index, False))
        If why Is Nothing Then areas.CurrentCell = address.Cells(1) Else Say("UNUSABLE Address " & why)
        Type_In(editor.Residential_street, f(3))
        Click_On(editor.Residential_suburb_add)
        editor.Tool_Save.PerformClick() : Pump(5) ' the toolbar's buttons, which the line under the toolbar touches
        editor.Tool_Close.PerformClick() : Pump(10)
        Dim menu = Global.SOLTEREL.My.MyProject.Forms.MainMenu
        Choose(menu.Address_Book, menu.Address_Book.FindString(f(0)))
        Say("DETAILS " & menu.address1.Text.Replace(vbCr, "|").Replace(vbLf, ""))
        Click_On(menu.btn_address_map) ' its Mapping Setup and window answered as Registry_Steps answers them
    End Sub

    ''' <summary>Add a Family's Editor once its pre fill has closed, with the surname and the names typed on the Family Members page it opens on.</summary>
    Public Function Names_Typed(surname As String, ParamArray names As String()) As Editor
        Dim editor = Opened(Of Editor)()
        Do While Application.OpenForms.OfType(Of Editor_Pre_fill).Any(Function(p) p.Visible)
            Pump(2)
        Loop
        Type_In(editor.Surname, surname)
        For Each name In names
            Type_In(editor.Enter_Name, name) : Venue_Steps.Key(editor.Enter_Name, Keys.Enter) : Pump(3)
        Next
        Return editor
    End Function

    Public Function Answer(window As Form) As Boolean
        If Not TypeOf window Is Editor_Suburb_Add Then Return False
        Dim add = CType(window, Editor_Suburb_Add)
        window.BeginInvoke(New MethodInvoker(Sub()
                                                 Type_In(add.suburb_in, suburb(0)) : Type_In(add.postcode_in, suburb(1))
                                                 Class_Steps.Press(add.btn_Ok)
                                             End Sub))
        Return True
    End Function
End Module
