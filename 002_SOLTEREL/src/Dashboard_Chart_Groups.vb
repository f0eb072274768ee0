''' <summary>
''' Lets the user narrow a set of groups. On load, each checked entry of Global_Checklist is passed
''' to ListBuild with its text and the integer ListItemD reads for it, building the groups list, and
''' then every entry in groups is checked. Clicking btn_Process clears Global_listbox, refills it
''' the same way from only the entries still checked in groups, and closes the form.
''' </summary>
Public Class Dashboard_Chart_Groups
    Private Sub Dashboard_Chart_Groups_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub Dashboard_Chart_Groups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim idx1 As Integer
        Dim vdata As String
        Dim vdata1 As Integer

        Try
            Call Common_Scaling.Change_To_Arial_10_Font(groups)

            For Each item As Object In Global_Checklist.CheckedItems
                ' IndexOf returns the first matching position, so if two entries compare equal,
                ' both take the first one's integer from ListItemD.
                idx1 = Global_Checklist.Items.IndexOf(item)
                vdata = Global_Checklist.Items(idx1).ToString
                vdata1 = ListItemD(Global_Checklist, idx1)
                Call ListBuild(groups, vdata, vdata1)
            Next
            ' Starting fully checked means processing without changes keeps every group. If the
            ' user unticks one of three, Global_listbox gets two.
            For idx As Integer = 0 To groups.Items.Count - 1
                groups.SetItemChecked(idx, True)
            Next

        Catch ex As Exception
            Call Error_Control.err("Load Dashboard Chart Groups", ex, "", 0)
        End Try
    End Sub

    Private Sub btn_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim idx1 As Integer
        Dim vdata As String
        Dim vdata1 As Integer

        Try
            ' Clearing first keeps entries from an earlier run out of the rebuilt list.
            Global_listbox.Items.Clear()
            For Each item As Object In groups.CheckedItems
                idx1 = groups.Items.IndexOf(item)
                vdata = groups.Items(idx1).ToString
                vdata1 = ListItemD(groups, idx1)
                Call ListBuild(Global_listbox, vdata, vdata1)
            Next

            ' Close is reached only when the loop finishes. After an exception, the form stays
            ' open and Global_listbox may hold part of the selection.
            Close()

        Catch ex As Exception
            Call Error_Control.err("Process Dashboard Chart Groups", ex, "", 0)
        End Try
    End Sub

End Class
