' Mirrors the owning Custom_Report's page and work-area sizes on load, builds the sub list and
' objects, and reselects the last active sub. On closing it saves records, then writes each listed
' sub's list position and checked state back into Custom before disposing the form. Load needs
' Owner to be a Custom_Report, or the cast fails into the error handler.
Partial Public Class Report_Sub_Reports
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arrays indexed 0 to 80, so each holds 81 entries.
    ''' </summary>
    Private Object_start(80) As Dimensions
    Private Object_original(80) As Dimensions
    Private ObjectArray(80) As System.Windows.Forms.Label

    Private Sub Report_Sub_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' Ensure the Main form knows what sub are on and what position   '
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim Active_Status As Integer
        Dim sub_index As Integer
        Dim err_str As String
        Try
            Update_Records()
            For index = 0 To Available_Subs.Items.Count - 1
                ' Checked maps to -1, matching VB's numeric True; unchecked maps to 0.
                active_status = IIf(Available_Subs.GetItemChecked(index) = True, -1, 0)
                sub_index = CommonClass.ListItemD(Available_Subs, index)
                ' The list order becomes the saved order; for example, the item at list index 2
                ' with id 5 sets Subs_Position(5) to 2.
                Custom.Subs_Position(sub_index) = index
                Custom.Subs_Active(sub_index) = active_status
            Next
            Me.Dispose()
        Catch ex As Exception
            err_str = ""
            err("Custom Report Sub closing", ex, err_str, 0)
        End Try
    End Sub

    Public Sub New()
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Report_Sub_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Common_Scaling.Change_To_Arial_10_Font(Available_Subs)
            Current_Sub_Active = -1
            Work_page.Width = CType(Me.Owner, Custom_Report).Work_page.Width
            Work_page.Height = CType(Me.Owner, Custom_Report).Work_page.Height
            Work_Area.Left = CType(Me.Owner, Custom_Report).Work_Area.Left
            Work_Area.Top = CType(Me.Owner, Custom_Report).Work_Area.Top
            Work_Area.Width = CType(Me.Owner, Custom_Report).Work_Area.Width
            Work_Area.Height = CType(Me.Owner, Custom_Report).Work_Area.Height
            Custom_Common.Set_Custom_Scroll_Bars(V_Scroll, H_Scroll, Ruler, Work_page)
            ' Extends the vertical scroll range by 100 beyond what the shared setup set.
            V_Scroll.Maximum = V_Scroll.Maximum + 100
            Help_Setup.LoadHelp(Me)
            ' Fresh 81-slot arrays, so start positions from any earlier load are discarded.
            Object_start = New Dimensions(80) {}
            Second_Level_Background_Colour_Memory = New String(80) {}
            Setup_sub_list()
            setup_objects()
            ' Must follow Setup_sub_list, since the index is only valid once the list is filled.
            Available_Subs.SelectedIndex = last_custom_sub_active
            Work_out_Special_Objects_positions(1)
        Catch ex As Exception
            Dim err_str As String
            err_str = ""
            err("Custom Report Sub load", ex, err_str, 0)
        End Try
    End Sub
End Class
