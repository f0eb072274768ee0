''' <summary>
''' Collects optional category, status, location, user and date values to apply to a group of tagged
''' assets, and hands them back to the caller through shared pass variables. On load it fills three
''' combo boxes from stored queries, each starting with a placeholder item of id 0 that clears
''' itself when chosen. The add buttons open Asset_New_Item with pass4 giving the kind of item, then
''' reload that list and select the new entry by the id returned in pass2. Find People fills the
''' user box from Asset_Find_Person while keeping the asset count held in pass3. OK checks that
''' something was entered, asks for confirmation against that count, then overwrites pass2 to pass4,
''' PassA to PassE and PassI to PassK with the chosen values. Cancel sets pass1 to -1 instead.
''' </summary>
Public Class Asset_Tag_Group

    Private Sub Asset_Tag_Group_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Help is set up first, then each of the three lists is filled from its query.
        Help_Setup.LoadHelp(Me)
        load_Category()
        load_Status()
        Load_Location()
    End Sub

    Public Sub load_Category()
        ' Clearing first means index 0 is the "No Category" placeholder with id 0, followed by the
        ' query rows 0 through MaxRowSV inclusive.
        Asset_Category.Items.Clear()
        ComboBuild(Asset_Category, "No Category", 0)
        OpenSV("Qry_Asset_Category_List")
        For x As Integer = 0 To MaxRowSV
            Common_Combobox.ComboBuild(Asset_Category, ViewSV("Category", x), ViewSV("Category_id", x))
        Next
    End Sub

    Public Sub load_Status()
        Asset_Status.Items.Clear()
        ComboBuild(Asset_Status, "No Status", 0)
        OpenSV("Qry_Asset_Status_List")
        For x As Integer = 0 To MaxRowSV
            Common_Combobox.ComboBuild(Asset_Status, ViewSV("Status", x), ViewSV("Status_id", x))
        Next
    End Sub

    Public Sub Load_Location()
        Asset_Location.Items.Clear()
        Common_Combobox.ComboBuild(Asset_Location, "No Location", 0)
        OpenSV("Qry_Asset_Location_List")
        For x As Integer = 0 To MaxRowSV
            Common_Combobox.ComboBuild(Asset_Location, ViewSV("Location", x), ViewSV("Location_id", x))
        Next
    End Sub

    Private Sub Asset_Tag_Group_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Btn_Cancel_Click(sender As Object, e As EventArgs) Handles Btn_Cancel.Click
        ' Setting pass1 to -1 lets the caller tell that the form was dismissed without values.
        pass1 = -1
        Me.Close()
    End Sub

    Private Sub Asset_Category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Category.SelectedIndexChanged
        ' Choosing the placeholder turns the selection into -1, so "no value" always shows as
        ' SelectedIndex -1, which btn_Ok_Click tests. The event fires again with -1, which this
        ' test ignores.
        If Asset_Category.SelectedIndex = 0 Then Asset_Category.SelectedIndex = -1
    End Sub

    Private Sub Asset_Status_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Status.SelectedIndexChanged
        If Asset_Status.SelectedIndex = 0 Then Asset_Status.SelectedIndex = -1
    End Sub

    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call Help_Setup.LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Scaling is set before the designer builds the controls and reapplied after, so the rescale
    ''' acts on the finished layout.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        Call Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Call Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub Asset_Tag_Group_Add_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Keys pressed on the form are passed to the help lookup together with the form's Tag.
        Help_Setup.LoadHelpKey(e, Me.Tag)
    End Sub

    Private Sub Asset_Category_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Category.KeyDown
        ' Every input box sends its key events to Move_Return_Esc with this form, so key handling
        ' is the same for each field.
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Status_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Status.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Location_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Location.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Location_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Location.SelectedIndexChanged
        If Asset_Location.SelectedIndex = 0 Then Asset_Location.SelectedIndex = -1
    End Sub

    Private Sub Asset_Used_By_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Used_By.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Date_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Date.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Btn_Add_Category_Click(sender As Object, e As EventArgs) Handles Btn_Add_Category.Click

        Try
            ' pass4 tells Asset_New_Item which kind of item to create (1 category, 2 status, 3
            ' location). pass1 and pass2 are reset so values left by an earlier dialog are not
            ' read back.
            pass4 = 1 ' new item
            pass1 = 0
            pass2 = 0
            Asset_New_Item.ShowDialog()
            ' A pass1 of 1 after the dialog means no item was added, so the list is left as it is.
            If pass1 = 1 Then Exit Sub
            Reset_Preload_windows()
            load_Category()
            ' The rebuilt list gives no index for the new entry, so it is found by its id. For
            ' example, a new id 17 stored at index 5 sets SelectedIndex to 5. If no id matches,
            ' the list is left with nothing selected.
            For x As Integer = 0 To Asset_Category.Items.Count - 1
                If ComboItemD(Asset_Category, x) = pass2 Then
                    Asset_Category.SelectedIndex = x
                    Exit For
                End If
            Next

        Catch ex As Exception
            err("Asset Category add new", ex)

        End Try
    End Sub

    Private Sub Btn_Add_Status_Click(sender As Object, e As EventArgs) Handles Btn_Add_Status.Click

        Try
            ' Same flow as the category button, with pass4 set to 2 for a status.
            pass4 = 2 ' new item
            pass1 = 0
            pass2 = 0
            Asset_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub
            Reset_Preload_windows()
            load_Status()
            For x As Integer = 0 To Asset_Status.Items.Count - 1
                If ComboItemD(Asset_Status, x) = pass2 Then
                    Asset_Status.SelectedIndex = x
                    Exit For
                End If
            Next

        Catch ex As Exception
            err("Asset Status add new", ex)

        End Try
    End Sub

    Private Sub Btn_Add_Location_Click(sender As Object, e As EventArgs) Handles Btn_Add_Location.Click

        Try
            ' Same flow as the category button, with pass4 set to 3 for a location.
            pass4 = 3 ' new item
            pass1 = 0
            pass2 = 0
            Asset_New_Item.ShowDialog()
            If pass1 = 1 Then Exit Sub
            Reset_Preload_windows()
            Load_Location()
            For x As Integer = 0 To Asset_Location.Items.Count - 1
                If ComboItemD(Asset_Location, x) = pass2 Then
                    Asset_Location.SelectedIndex = x
                    Exit For
                End If
            Next

        Catch ex As Exception
            err("Asset Location add new", ex)

        End Try
    End Sub

    Private Sub Btn_Find_People_Click(sender As Object, e As EventArgs) Handles Btn_Find_People.Click

        Try
            ' pass3 holds the tagged asset count used in the OK confirmation. The search dialog
            ' reports a cancel as -1 in pass3, so the count is saved, the cancel flag read, and
            ' the count restored before any early exit.
            Dim assetCount = pass3
            pass3 = 0
            Asset_Find_Person.ShowDialog()
            Dim searchCancelled As Boolean = (pass3 = -1)
            pass3 = assetCount
            If searchCancelled Then Exit Sub
            ' The chosen person comes back split over PassA and PassB and is joined with a space.
            Asset_Used_By.Text = PassA & " " & PassB

        Catch ex As Exception
            err("Asset Find People", ex)

        End Try
    End Sub

    Private Sub Btn_Added_Click(sender As Object, e As EventArgs) Handles Btn_Added.Click
        ' The picked date replaces the box text, and focus returns to the box so its Validating
        ' check runs when the user leaves it.
        Asset_Date.Text = Activate_Date_Picker(Asset_Date, Me)
        Asset_Date.Focus()
    End Sub
    Private Sub Btn_acquisition_Click(sender As Object, e As EventArgs) Handles Btn_acquisition.Click
        Asset_Aquisition.Text = Activate_Date_Picker(Asset_Aquisition, Me)
        Asset_Aquisition.Focus()
    End Sub

    Private Sub btn_warranty_Click(sender As Object, e As EventArgs) Handles btn_warranty.Click
        Asset_Warranty.Text = Activate_Date_Picker(Asset_Warranty, Me)
        Asset_Warranty.Focus()
    End Sub

    Private Sub btn_Compliance_Click(sender As Object, e As EventArgs) Handles btn_Compliance.Click
        Asset_Compliance.Text = Activate_Date_Picker(Asset_Compliance, Me)
        Asset_Compliance.Focus()
    End Sub

    Private Sub Asset_Date_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Asset_Date.Validating
        ' A date_Test result of 0 cancels validation, which keeps focus in the box until the text
        ' passes.
        If date_Test(Asset_Date.Text, 0) = 0 Then e.Cancel = True
    End Sub

    Private Sub Asset_Aquisition_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Aquisition.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Aquisition_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Asset_Aquisition.Validating
        If date_Test(Asset_Aquisition.Text, 0) = 0 Then e.Cancel = True
    End Sub

    Private Sub Asset_Warranty_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Warranty.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Warranty_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Asset_Warranty.Validating
        If date_Test(Asset_Warranty.Text, 0) = 0 Then e.Cancel = True
    End Sub

    Private Sub Asset_Compliance_KeyDown(sender As Object, e As KeyEventArgs) Handles Asset_Compliance.KeyDown
        Move_Return_Esc(e, Me)
    End Sub

    Private Sub Asset_Compliance_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Asset_Compliance.Validating
        If date_Test(Asset_Compliance.Text, 0) = 0 Then e.Cancel = True
    End Sub

    Private Sub btn_Ok_Click(sender As Object, e As EventArgs) Handles btn_Ok.Click
        ' This local err starts at 0 and becomes -1 once any field has a value. It hides the err
        ' routine that the other handlers call.
        Dim err As Integer
        If Asset_Category.SelectedIndex > -1 Then err = -1
        If Asset_Status.SelectedIndex > -1 Then err = -1
        If Asset_Location.SelectedIndex > -1 Then err = -1
        If Len(Trim(Asset_Used_By.Text)) > 0 Then err = -1
        If Len(Trim(Asset_Date.Text)) > 0 Then err = -1
        If Len(Trim(Asset_Aquisition.Text)) > 0 Then err = -1
        If Len(Trim(Asset_Warranty.Text)) > 0 Then err = -1
        If Len(Trim(Asset_Compliance.Text)) > 0 Then err = -1
        ' With every field empty, nothing is returned and the form stays open.
        If err = 0 Then
            MsgBox("Please enter some data that you wish to add to the tagged assets first.", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' pass3 still holds the asset count here. It must be read before pass3 is overwritten with
        ' the status id below.
        If MsgBox("Please confirm you wish to add new data to " & pass3 & " Asset items", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, Pc) = MsgBoxResult.No Then Exit Sub

        ' Category, status and location each give an id and a description, into pass2/PassI,
        ' pass3/Passj and pass4/PassK.
        pass2 = ComboItemD(Asset_Category, -1)
        PassI = ComboDesc(Asset_Category, -1)

        ' A blank date becomes an empty string, so the caller can tell an unset field from a set
        ' one. A filled date is reformatted by Date_Short_Time. PassA holds the compliance date,
        ' PassC the date added, PassD acquisition and PassE warranty.
        If Len(Trim(Asset_Compliance.Text)) > 0 Then PassA = Common_Dates.Date_Short_Time(Asset_Compliance.Text) Else PassA = ""

        pass3 = ComboItemD(Asset_Status, -1)
        Passj = ComboDesc(Asset_Status, -1)

        pass4 = ComboItemD(Asset_Location, -1)
        PassK = ComboDesc(Asset_Location, -1)

        PassB = Trim(Asset_Used_By.Text)

        If Len(Trim(Asset_Date.Text)) > 0 Then PassC = Common_Dates.Date_Short_Time(Asset_Date.Text) Else PassC = ""
        If Len(Trim(Asset_Aquisition.Text)) > 0 Then PassD = Common_Dates.Date_Short_Time(Asset_Aquisition.Text) Else PassD = ""
        If Len(Trim(Asset_Warranty.Text)) > 0 Then PassE = Common_Dates.Date_Short_Time(Asset_Warranty.Text) Else PassE = ""

        ' pass1 is not changed here. Only Cancel sets it, to -1.
        Me.Close()
    End Sub

End Class
