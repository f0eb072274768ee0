''' <summary>
''' Lets the user pick finance and attendance entries and choose between two values for each. On
''' load, each checked entry of Global_Checklist goes into Finance and each of Global_Checklist2
''' into Attendance as an ItemData5 holding the text and the integers ListItemD2 returns for
''' selectors 1 and 2. On btn_Process, the still-checked entries of Finance and Attendance are
''' rebuilt into Global_listbox and Global2_listbox with one integer each, chosen by Total_A. PassB
''' then gets the matching caption suffix, and the form closes.
''' </summary>
Public Class Dashboard_Chart_weekly
    Private Sub Dashboard_Chart_Groups_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub Dashboard_Chart_Groups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim idx1 As Integer
        Dim vdata As String
        Dim vdata1 As Integer
        Dim vdata2 As Integer
        Dim item As Object

        Try
            Call Common_Scaling.Change_To_Arial_10_Font(Finance)
            Call Common_Scaling.Change_To_Arial_10_Font(Attendance)

            For Each item In Global_Checklist.CheckedItems
                idx1 = Global_Checklist.Items.IndexOf(item)
                vdata = Global_Checklist.Items(idx1).ToString
                vdata1 = ListItemD2(Global_Checklist, 1, idx1)
                vdata2 = ListItemD2(Global_Checklist, 2, idx1)
                ' Passing True adds the entry already checked, so every entry starts selected.
                ' Both integers are kept so the choice between them can wait until processing.
                Finance.Items.Add(New Common_ListItem.ItemData5(vdata, vdata1, vdata2), True)
            Next

            For Each item2 As Object In Global_Checklist2.CheckedItems
                idx1 = Global_Checklist2.Items.IndexOf(item2)
                vdata = Global_Checklist2.Items(idx1).ToString
                vdata1 = ListItemD2(Global_Checklist2, 1, idx1)
                vdata2 = ListItemD2(Global_Checklist2, 2, idx1)
                Attendance.Items.Add(New Common_ListItem.ItemData5(vdata, vdata1, vdata2), True)
            Next

        Catch ex As Exception
            Call Error_Control.err("Load Dashboard Chart Weekly", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim idx1 As Integer
        Dim vdata As String
        Dim vdata1 As Integer
        Dim item As Object

        Try
            ' Both output lists are cleared before either loop, so an exception in the Attendance
            ' loop leaves Global_listbox rebuilt and Global2_listbox partly filled.
            Global_listbox.Items.Clear()
            Global2_listbox.Items.Clear()

            For Each item In Finance.CheckedItems
                idx1 = Finance.Items.IndexOf(item)
                vdata = Finance.Items(idx1).ToString
                ' If ListItemD2 gives 10 for selector 1 and 2 for selector 2, the entry goes to
                ' Global_listbox with 10 when Total_A is checked, else with 2.
                If Total_A.Checked Then
                    vdata1 = ListItemD2(Finance, 1, idx1)
                Else
                    vdata1 = ListItemD2(Finance, 2, idx1)
                End If
                Call ListBuild(Global_listbox, vdata, vdata1)
            Next

            For Each item2 As Object In Attendance.CheckedItems
                idx1 = Attendance.Items.IndexOf(item2)
                vdata = Attendance.Items(idx1).ToString
                ' The same Total_A test as for Finance, so both output lists always use the same
                ' selector.
                If Total_A.Checked Then
                    vdata1 = ListItemD2(Attendance, 1, idx1)
                Else
                    vdata1 = ListItemD2(Attendance, 2, idx1)
                End If
                Call ListBuild(Global2_listbox, vdata, vdata1)
            Next

            ' PassB follows the same Total_A test as the values, so the caption suffix matches the
            ' integers chosen. It is set only when both loops finish without an exception.
            If Total_A.Checked = True Then
                PassB = " (Total Analysis)"
            Else
                PassB = " (Average Analysis)"
            End If

            ' Close is skipped on an exception, leaving the form open for another attempt.
            Close()

        Catch ex As Exception
            Call Error_Control.err("Process Dashboard Chart Weekly", ex, "", 0)
        End Try
    End Sub

End Class
