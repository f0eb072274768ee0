''' <summary>
''' The Letters &amp; Reports area that the main menu opens (Program_area_change 9): the report tree of
''' Floating_Tree_Control (standard, custom and analysis reports and the custom letters), run on
''' Process through Report_Viewer and load_report, as a work area of its own: it takes the main
''' menu's window size and caption, and closing it returns to the main menu.
''' </summary>
Public Class Create_Report
    Inherits Floating_Tree_Control

    Private Sub Create_Report_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Create Reports"
        FormBorderStyle = FormBorderStyle.Sizable
        ' The dialog's layout follows the window when it takes the main menu's size.
        Report_tree.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Panel1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        For Each b As Button In {btn_format, Btn_Process, Btn_Close}
            b.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Next
        Call Setup_Window_Size(Me)
        Call Setup_Caption(Me)
    End Sub

    ''' <summary>
    ''' The area starts from the whole database, not from a list that a caller built: each run builds Master_Table
    ''' through the filters (Format_Page), as the other report areas do.
    ''' </summary>
    Protected Overrides Function Find_Report_People() As Integer
        Format_Progress_Run = 1
        Build_Master_Table_Progress.ShowDialog()
        If Cancel_Operation = -1 Then Return -1
        If Master_Table.Rows.Count = 0 Then
            MsgBox("No people found for placing on the report", MsgBoxStyle.Information, Pc)
            Return -1
        End If
        Return 0
    End Function

    Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
        ' Floating_Tree_Control's handler clears the format windows and disposes the form first.
        MyBase.OnFormClosing(e)
        If Not e.Cancel Then Return_To_Main_Menu(Me)
    End Sub
End Class
