''' <summary>
''' Lets the user keep one alert period in days for each asset category, held in a grid and written
''' to storage only when the form closes. Load fills the category drop-down and the grid from two
''' queries. The add and remove handlers change only the grid and set the shared change flag to -1.
''' The closing handler checks that flag, clears the alert table and rebuilds it from the grid, then
''' may send the same rows to the cloud. Grid column 1 holds the days and column 2 the category id,
''' and the closing and duplicate checks read both by index.
''' </summary>
Public Class Asset_Alerts_Configure
    ''' <summary>
    ''' change is -1 once the grid has been edited since load, and 0 otherwise. loaded becomes -1
    ''' after the first Shown, so its setup runs only once.
    ''' </summary>
    Dim change, loaded As Integer
    ''' <summary>
    ''' Auto scaling is set before the designer builds the controls and rescaling after, which is
    ''' why the two calls wrap InitializeComponent.
    ''' </summary>
    Public Sub New()
        ' Auto Scale Control
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub
    ''' <summary>
    ''' When change is -1, every stored alert is deleted and the grid rows are written back, so a
    ''' row removed from the grid also leaves storage. Any error, including a rethrown save failure,
    ''' skips Dispose and goes to err.
    ''' </summary>
    Private Sub Alerts_Configure_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim Category_ID, alert As Integer
        Try
            If change = -1 Then
                OpenSE("Tbl_Alerts_Asset")
                OpenSV("Qry_Asset_Category_list")
                DeleteAllRowsSE()
                Cloud_Data = ""
                ' Check for Alert data to be auto entered
                For row As Integer = 0 To Active_Alerts.Rows.Count - 1
                    ' These cell indexes follow the column order text, days, id used by Rows.Add
                    ' in the load and add handlers.
                    Category_ID = Active_Alerts.Rows(row).Cells(2).Value
                    alert = Active_Alerts.Rows(row).Cells(1).Value
                    If Category_ID > 0 Then
                        ' A row is written only if its category id is still in the category view
                        ' opened above, so an alert for a category deleted since load is dropped.
                        ' For example, id 7 is kept only if LRow("Category_id=7") returns at least
                        ' one row.
                        If DataRow_Retrieve_Data.LRow("Category_id=" & Category_ID).length > 0 Then
                            AddRowSE()
                            RowDataSE("Category_id", Category_ID)
                            RowDataSE("Alert_Days", alert)
                            UpdateRowSE()
                            ' Build Cloud Alert data if Cloud Connection active
                            If Cloud_Active = -1 Then
                                ' Each alert becomes one line of id and days joined by the
                                ' ChrW(9786) separator, with lines joined by Carriage_R. For
                                ' example, id 3 with 30 days followed by id 5 with 14 days gives
                                ' two such lines.
                                If Len(Cloud_Data) = 0 Then
                                    Cloud_Data = Category_ID & ChrW(9786) & alert
                                Else
                                    Cloud_Data = Cloud_Data & Carriage_R & Category_ID & ChrW(9786) & alert
                                End If
                            End If
                        End If
                    End If
                Next
                ' A failed local save is reported and the cloud send below is skipped.
                Try
                    SaveSE()
                Catch ex As Exception
                    Throw
                End Try
                ' An empty grid is sent too, as an empty line, so the cloud drops the removed alerts.
                If Cloud_Active = -1 Then
                    Cloud_Asset.Create_Cloud_Asset_Alerts(Cloud_Data)
                End If
            End If
            ' Reached after a successful save, or directly when nothing was edited.
            Me.Dispose()
        Catch ex As Exception
            Dim Sub_Name As String = ""
            err("Asset Alert Save", ex, Sub_Name, 0)
        End Try
    End Sub
    Private Sub Alerts_Configure_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Help Processing
        Call LoadHelpKey(e, Me.Tag)
    End Sub
    ''' <summary>
    ''' Each category goes into the drop-down with its id attached, so the add handler can read it
    ''' back with ComboItemD. Saved alerts fill the grid, and change is set to 0 only after both
    ''' lists have loaded.
    ''' </summary>
    Private Sub Alerts_Configure_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Help Processing
            LoadHelp(Me)
            Change_To_Arial_10_Font(Active_Alerts)
            Asset_Category.Items.Clear()
            ' Load Groups drop down
            OpenSV("Qry_Asset_Category_List")
            ' MaxRowSV is used as an inclusive bound, so it acts as the last row index of the open
            ' view.
            For row As Integer = 0 To MaxRowSV
                ComboBuild(Asset_Category, ViewSV("Category", row), ViewSV("Category_id", row))
            Next

            OpenSV("Qry_Alert_Asset_Load")
            For row As Integer = 0 To MaxRowSV
                Active_Alerts.Rows.Add(ViewSV("category", row), ViewSV("Alert_Days", row), ViewSV("Category_id", row))
            Next
            If Active_Alerts.Rows.Count > 0 Then btn_remove.Enabled = True

            change = 0
        Catch ex As Exception
            Dim Sub_Name As String = ""
            err("Asset Alert load", ex, Sub_Name, 0)
        End Try

    End Sub
    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        ' Close form
        Me.Close()
    End Sub
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        ' Help Processing
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Goes through the add handler, so the same checks apply.
    ''' </summary>
    Private Sub Available_Groups_DoubleClick(sender As Object, e As EventArgs)
        btn_add.PerformClick()
    End Sub

    ''' <summary>
    ''' Turns remove back on after the add handler has turned it off, as long as a row is current.
    ''' </summary>
    Private Sub Active_Alerts_Click(sender As Object, e As EventArgs) Handles Active_Alerts.Click
        If Active_Alerts.Rows.Count > 0 Then
            If Active_Alerts.CurrentRow.Index > -1 Then
                btn_remove.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Goes through the remove handler, including its confirmation.
    ''' </summary>
    Private Sub Active_Alerts_DoubleClick(sender As Object, e As EventArgs) Handles Active_Alerts.DoubleClick
        btn_remove.PerformClick()
    End Sub

    ''' <summary>
    ''' Checks run in order: a category must be selected, Val of the days must be at least 1, and
    ''' the category must not already be in the grid. Val turns "" or "abc" into 0, which is
    ''' rejected, and turns "12" into 12.
    ''' </summary>
    Private Sub btn_add_Click(sender As Object, e As EventArgs) Handles btn_add.Click

        Dim i As Integer
        Dim cat_Text As String
        Dim Category_ID As Integer
        Dim Alert As Integer

        Try
            If Asset_Category.SelectedIndex = -1 Then
                MsgBox("Please select a Category first before creating an Alert", vbInformation, Pc)
                Asset_Category.Focus()
                Exit Sub
            End If

            If Val(Trim(days_Alert.Text)) < 1 Then
                i = MsgBox("Please enter an Alert period to watch for first", vbInformation, Pc)
                days_Alert.Focus()
                Exit Sub
            End If

            cat_Text = ComboDesc(Asset_Category, -1)
            Category_ID = ComboItemD(Asset_Category, -1)
            Alert = Val(Trim(days_Alert.Text))

            ' Check if category already has an Alert
            For i = 0 To Active_Alerts.Rows.Count - 1
                ' The check compares the id column, so a category can hold only one alert.
                If Active_Alerts.Rows(i).Cells(2).Value = Category_ID Then
                    MsgBox("An Alert already exists for this Category." & Carriage_R_D & "If you wish to change the Days of the Alert first delete the existing Alert then create a new Alert.", vbInformation, Pc)
                    Exit Sub
                End If
            Next


            ' All Good so add it
            Active_Alerts.Rows.Add(cat_Text, Alert, Category_ID)
            Try
                ' Clears the selection and turns remove off, so the user must click a row again
                ' before removing. If no row is current, the exception is ignored.
                Active_Alerts.Rows(Active_Alerts.CurrentRow.Index).Selected = False
                btn_remove.Enabled = False
            Catch ex As Exception
                ' Error on selected row simply ignore
            End Try

            change = -1
        Catch ex As Exception
            Dim Sub_Name As String = ""
            err("Asset Alert Add", ex, Sub_Name, 0)
        End Try
    End Sub

    ''' <summary>
    ''' Only filters keystrokes. The add handler still rejects an empty box.
    ''' </summary>
    Private Sub days_Alert_KeyPress(sender As Object, e As KeyPressEventArgs) Handles days_Alert.KeyPress
        'Only allow numbers
        Call Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' Needs a current row and a Yes answer. The row leaves only the grid until the form closes.
    ''' </summary>
    Private Sub btn_remove_Click(sender As Object, e As EventArgs) Handles btn_remove.Click
        Try
            If Active_Alerts.Rows.Count > 0 Then
                If Active_Alerts.CurrentRow.Index > -1 Then


                    If MsgBox("Please Confirm that you wish to remove this Active Alert", vbQuestion + vbYesNo, Pc) = vbNo Then
                        Exit Sub
                    End If

                    Active_Alerts.Rows.RemoveAt(Active_Alerts.CurrentRow.Index)
                    If Active_Alerts.Rows.Count = 0 Then btn_remove.Enabled = False
                    change = -1

                Else
                    ' No Active Alert selected
                    MsgBox("Please select an Active Alert to remove first", vbInformation, Pc)
                End If

            End If
        Catch ex As Exception
            Dim Sub_Name As String = ""
            err("Asset Alert Remove", ex, Sub_Name, 0)
        End Try
    End Sub

    Private Sub Active_Alerts_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Active_Alerts.CellContentClick

    End Sub

    ''' <summary>
    ''' Choosing index 0 gives add a default category. With no categories, Panel1 is turned off so
    ''' no alert can be added.
    ''' </summary>
    Private Sub CarePlus_Alerts_Configure_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Ensure this only happens first time
        If loaded = 0 Then
            loaded = -1

            ' Check if Categories have already been set up else stop user before setting up alerts
            If Asset_Category.Items.Count > 0 Then
                Asset_Category.SelectedIndex = 0
            Else
                Panel1.Enabled = False
                MsgBox("Currently no Categories have been added in the Asset Setup area." & Carriage_R_D & "To use the Alerts you must first add a Category in the Asset Setup area.", vbInformation, Pc)
            End If
        End If
    End Sub

    Private Sub Asset_Category_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Asset_Category.SelectedIndexChanged

    End Sub

    Private Sub days_Alert_TextChanged(sender As Object, e As EventArgs) Handles days_Alert.TextChanged

    End Sub
End Class
