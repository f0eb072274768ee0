''' <summary>
''' Lets the user keep a list of alerts, each pairing a compliance with one of its events, an alert
''' period in days and a display flag, and writes that list back when the form closes. Load fills
''' the compliance combo and the alerts grid, and Shown then selects the first entries so the
''' compliance change handler can fill the event combo. Add and remove only edit the grid and raise
''' the change flag. On closing, a raised flag makes the handler replace every stored alert row with
''' the grid's rows and, when the cloud is active, send the same rows as one delimited string.
''' </summary>
Public Class ChildSafe_Alerts_Configure
    ''' <summary>
    ''' Dirty flag: 0 after loading, -1 once the grid is edited; closing saves only when it is -1.
    ''' </summary>
    Dim change As Integer
    ''' <summary>
    ''' Stays 0 until the form is first shown, so the no-events warning cannot appear while the form
    ''' is still loading.
    ''' </summary>
    Dim loaded As Integer
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Saves only when the grid changed, then disposes the form whether or not anything was saved.
    ''' </summary>
    Private Sub Alerts_Configure_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

            Dim buildstring As String = ""
            Dim bigbuild As String = ""
            Dim compliance_ID As Integer
            Dim event_ID As Integer
            Dim alert_days As Integer
            Dim display_short As Integer
            If change = -1 Then
                DB_Family_Edit_Single.OpenSE("Tbl_Alerts_Careplus")

                ' The table is wiped and rebuilt from the grid, so a removed grid row simply is
                ' not written back.
                DB_Family_Edit_Single.DeleteAllRowsSE()
                bigbuild = ""

                ' Grid columns used here are 2 alert days, 3 compliance id, 4 event id and 5
                ' display flag; columns 0, 1 and 6 hold display text only.
                For i As Integer = 0 To Active_Alerts.Rows.Count - 1
                    buildstring = ""
                    compliance_ID = Active_Alerts.Rows(i).Cells(3).Value
                    event_ID = Active_Alerts.Rows(i).Cells(4).Value
                    alert_days = Active_Alerts.Rows(i).Cells(2).Value
                    display_short = Active_Alerts.Rows(i).Cells(5).Value
                    DB_Family_Edit_Single.AddRowSE()
                    DB_Family_Edit_Single.RowDataSE("Compliance_id", compliance_ID)
                    DB_Family_Edit_Single.RowDataSE("Events_Id", event_ID)
                    DB_Family_Edit_Single.RowDataSE("Alert_Days", alert_days)
                    DB_Family_Edit_Single.RowDataSE("Display_Alert", display_short)
                    DB_Family_Edit_Single.UpdateRowSE()
                    ' For the cloud, cells 2 to 5 are joined with "▒", so days 7, compliance 3,
                    ' event 12 and flag -1 give "7▒3▒12▒-1".
                    If Cloud_Active = -1 Then
                        For l As Integer = 2 To 5
                            ' Len returns 0 for an empty string and Nothing compares as 0, so the
                            ' first cell is taken without a leading separator.
                            If Len(buildstring) = Nothing Then
                                buildstring = Active_Alerts.Rows(i).Cells(l).Value
                            Else
                                buildstring = buildstring + "▒" & Active_Alerts.Rows(i).Cells(l).Value
                            End If
                        Next
                        ' Rows are joined with "☺", and the first row again gets no leading
                        ' separator.
                        If Len(bigbuild) = Nothing Then
                            bigbuild = bigbuild + buildstring
                        Else
                            bigbuild = bigbuild + "☺" & buildstring 'aka send row to cloud
                        End If
                    End If
                Next
                DB_Family_Edit_Single.SaveSE()
                If Cloud_Active = -1 Then
                    ' The record starts with "9☺" ahead of the joined rows and is sent once, after
                    ' the local save.
                    Create_Cloud_CarePlus_Record_Update("9☺" & bigbuild)
                End If
            End If

            ' MyBase.Dispose() runs after the save; an exception skips it and is passed to err
            ' with the "Alert Save" label.
            MyBase.Dispose()
        Catch ex As Exception
            Dim ErrString As String = ""
            err("Alert Save", ex, ErrString, 0)
        End Try

    End Sub

    Private Sub Alerts_Configure_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        LoadHelpKey(e, Me.Tag)
    End Sub

    ''' <summary>
    ''' Fills the compliance combo, then loads the saved alerts into the grid in the same
    ''' seven-column order that the add button uses.
    ''' </summary>
    Private Sub Alerts_Configure_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            Dim ReminderString As String
            Dim Compliance_ID As Integer
            Dim Display_names As String

            Change_To_Arial_10_Font(Me.Active_Alerts)
            DB_Family_View_Single.OpenSV("qry_careplus_load_compliance")
            ' MaxRowSV is used as an inclusive upper index for the rows just opened.
            For i As Integer = 0 To MaxRowSV
                ReminderString = DB_Family_View_Single.ViewSV("compliance", i)
                Compliance_ID = DB_Family_View_Single.ViewSV("compliance_id", i)
                ComboBuild(Me.compliance_1, ReminderString, Compliance_ID)
            Next
            DB_Family_View_Single.OpenSV("Qry_Alert_CarePlus_Load")
            Display_names = ""
            For i As Integer = 0 To MaxRowSV
                Dim rtfsafety As Integer = DB_Family_View_Single.ViewSV("Display_Alert", i)
                ' A stored Display_Alert of -1 is shown as "Yes" and any other value as "No" in
                ' the last column.
                If DB_Family_View_Single.ViewSV("Display_Alert", i) = -1 Then
                    Display_names = "Yes"
                Else
                    Display_names = "No"
                End If
                Active_Alerts.Rows.Add(DB_Family_View_Single.ViewSV("compliance", i), DB_Family_View_Single.ViewSV("event", i), DB_Family_View_Single.ViewSV("Alert_Days", i), DB_Family_View_Single.ViewSV("Compliance_id", i), DB_Family_View_Single.ViewSV("Events_Id", i), DB_Family_View_Single.ViewSV("Display_Alert", i), Display_names)
            Next
            ' Remove is enabled only when saved alerts exist.
            If Active_Alerts.Rows.Count > 0 Then btn_remove.Enabled = True
            ' Clearing the flag here means simply opening and closing the form writes nothing
            ' back.
            change = 0

        Catch ex As Exception
            Dim ErrString As String = ""
            err("Child Safe Alert load", ex, ErrString, 0)
        End Try

    End Sub

    Private Sub btn_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub btn_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Help.Click
        LoadHelpButton(Me.Tag)
    End Sub

    ''' <summary>
    ''' Forwards to the add button, so the same checks run.
    ''' </summary>
    Private Sub Available_Groups_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        btn_add.PerformClick()

    End Sub

    ''' <summary>
    ''' Re-enables remove once a row is current; adding a row disables it again.
    ''' </summary>
    Private Sub Active_Alerts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Active_Alerts.Click
        If Active_Alerts.Rows.Count > 0 Then
            If Active_Alerts.CurrentRow.Index > -1 Then
                btn_remove.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Double-clicking a row goes through the remove button, so the confirmation prompt still
    ''' applies.
    ''' </summary>
    Private Sub Active_Alerts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Active_Alerts.DoubleClick
        btn_remove.PerformClick()
    End Sub

    ''' <summary>
    ''' Checks the inputs, rejects a compliance and event pair that is already in the grid, then
    ''' appends a row and marks the form as changed.
    ''' </summary>
    Private Sub btn_add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_add.Click
        Try

            Dim counter As Integer
            Dim TextOne As String
            Dim TextTwo As String
            Dim valueone As Integer
            Dim valuetwo As Integer
            Dim valuethree As Integer

            If compliance_1.SelectedIndex = -1 Then
                MsgBox("Please select a Compliance first before creating an Alert", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc) : compliance_1.Focus() : Exit Sub
            End If
            If event_in_1.SelectedIndex = -1 Then
                MsgBox("Please select a Event first before creating an Alert", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc) : event_in_1.Focus() : Exit Sub
            End If
            ' Val of blank or non-numeric text is 0, so an empty or zero period is rejected here.
            If Val(Trim(Me.days_Alert.Text)) < 1 Then
                counter = MsgBox("Please enter an Alert period to watch for first", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc) : days_Alert.Focus() : Exit Sub

            End If
            TextOne = ComboDesc(compliance_1, -1)
            TextTwo = ComboDesc(event_in_1, -1)
            valueone = ComboItemD(compliance_1, -1)
            valuetwo = ComboItemD(event_in_1, -1)
            valuethree = CInt(Val(Trim(days_Alert.Text)))

            ' Duplicates are matched on the hidden id columns 3 and 4 and not on the displayed
            ' names; the alert period is not part of the check.
            For counter = 0 To Active_Alerts.Rows.Count - 1
                If Active_Alerts.Rows(counter).Cells(3).Value = valueone Then
                    'compliance id
                    If Active_Alerts.Rows(counter).Cells(4).Value = valuetwo Then
                        'event id
                        MsgBox("An Alert already exists for this Compliance Type\Event combination." & Carriage_R_D & "If you wish to change the Days of the Alert first delete the existing Alert then create a new Alert.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                        Exit Sub
                    End If
                End If
            Next counter
            Dim Display_names As String
            If long_m_1.Checked = True Then
                Display_names = "Yes"
            Else
                Display_names = "No"
            End If
            ' The display flag is stored as the checkbox's Boolean in column 5, while column 6
            ' gets the Yes or No text.
            Active_Alerts.Rows.Add(TextOne, TextTwo, valuethree, valueone, valuetwo, long_m_1.Checked, Display_names)
            ' Clearing the selection and disabling remove stop the new row from being removed by
            ' accident, and an exception here, such as no current row, is ignored.
            Try
                Active_Alerts.Rows(Active_Alerts.CurrentRow.Index).Selected = False
                btn_remove.Enabled = False
            Catch ex As Exception
            End Try

            change = -1
        Catch ex As Exception
            Dim ErrString As String = ""
            err("Child Safe Alert Add", ex, ErrString, 0)
        End Try

    End Sub

    Private Sub days_Alert_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles days_Alert.KeyPress
        Numbers_Only(e, 0)
    End Sub

    ''' <summary>
    ''' Removes the current row only after a Yes answer; answering No leaves the change flag
    ''' untouched.
    ''' </summary>
    Private Sub btn_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_remove.Click
        Try


            If Active_Alerts.Rows.Count > 0 Then
                Dim ReturnValue As Integer
                If Active_Alerts.CurrentRow.Index > -1 Then
                    ReturnValue = MsgBox("Please Confirm that you wish to remove this Active Alert", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Pc)
                    If ReturnValue = MsgBoxResult.Yes Then
                        Active_Alerts.Rows.RemoveAt(Active_Alerts.CurrentRow.Index)
                    Else
                        Exit Sub
                    End If
                    ' With the grid empty there is nothing to remove, so the button is turned off.
                    If Active_Alerts.Rows.Count = 0 Then btn_remove.Enabled = False
                    change = -1
                Else
                    MsgBox("Please select an Active Alert to remove first", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
                End If
            End If
        Catch ex As Exception
            Dim ErrString As String = ""
            err("Child Safe Alert Remove", ex, ErrString, 0)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the event combo with only the events of the selected compliance; when nothing is
    ''' selected the old events stay in the list.
    ''' </summary>
    Private Sub compliance_1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles compliance_1.SelectedIndexChanged
        Dim TBCombobase3 As Integer

        If compliance_1.SelectedIndex > -1 Then
            event_in_1.Items.Clear()
            TBCombobase3 = ComboItemD(compliance_1, -1)

            ' The compliance id is an Integer from the combo and is placed directly into the query
            ' text.
            DB_Family_View_Single2.OpenSV2("SELECT * FROM [qry_careplus_load_event] WHERE [compliance_id]=" & TBCombobase3 & ";")
            For i As Integer = 0 To MaxRowSV2
                ComboBuild(event_in_1, DB_Family_View_Single2.ViewSV2("event", i), DB_Family_View_Single2.ViewSV2("event_id", i))
            Next
        End If
        If loaded = -1 Then
            ' Items.Count compared with Nothing tests for zero events; the warning is held back
            ' until the form has been shown.
            If event_in_1.Items.Count = Nothing Then
                MsgBox("Currently you have a compliance that is yet to have any Events assigned to it. To use the Alerts you need to assign at least one event, this is done by entering the Child Safe setup area found at the Main Menu by choosing the Setup option and then Child Safe", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Pc)
            End If
        End If
    End Sub

    Private Sub Active_Alerts_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Active_Alerts.CellContentClick

    End Sub

    ''' <summary>
    ''' Runs its body only on the first Shown event.
    ''' </summary>
    Private Sub CarePlus_Alerts_Configure_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If loaded = 0 Then
            ' The flag is set before the first compliance is selected, so the selection change
            ' that follows can already show the no-events warning.
            loaded = -1
            If compliance_1.Items.Count > 0 Then compliance_1.SelectedIndex = 0
            If event_in_1.Items.Count > 0 Then event_in_1.SelectedIndex = 0
        End If
    End Sub
End Class
