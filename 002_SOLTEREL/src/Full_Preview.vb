' Loads a saved report picture from disk, shows it in Preview_Report and lets the user scroll it
' vertically. Load builds the path from shared values. A positive Custom_Report_type picks one of
' six extensions under Preview_Path_User; otherwise a .Rjg file is tried under Preview_Path_User
' and then under Preview_Path. The scrollbar and the mouse wheel both move the picture by changing
' its Top, and closing the form releases the image.
Imports System.IO
Public Class Full_Preview
    Private Sub Full_Preview_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Preview_Report.Image IsNot Nothing Then Preview_Report.Image.Dispose()
        Me.Dispose()
    End Sub
    Public Sub New()
        Call Scale_Mode_Auto_Set(Me)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Call Scale_Mode_Rescale_Set(Me)
    End Sub

    Private Sub Full_Preview_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' This stays empty when Custom_Report_type is above 6, and File.Exists on an empty
            ' path is false, so no picture is shown.
            Dim Report_To_Load As String = ""
            ' OK now the report is loaded and returned but not yet shown we want to load in any linked fields straight away
            If Custom_Report_type > 0 Then
                Select Case Custom_Report_type
                    Case 1
                        Report_To_Load = Preview_Path_User & Custom_Report_to_run & ".CDr"
                    Case 2
                        Report_To_Load = Preview_Path_User & Custom_Report_to_run & ".CDx"
                    Case 3
                        Report_To_Load = Preview_Path_User & Custom_Report_to_run & ".CRp"
                    Case 4
                        Report_To_Load = Preview_Path_User & Custom_Report_to_run & ".CRx"
                    Case 5
                        Report_To_Load = Preview_Path_User & Custom_Report_to_run & ".CLt"
                    Case 6
                        Report_To_Load = Preview_Path_User & Custom_Report_to_run & ".CFp"
                    Case Else
                        ' do nothig just show the normal report
                End Select
            Else
                Report_To_Load = Preview_Path_User & Selected_report_To_run & ".Rjg"
                If File.Exists(Report_To_Load) = False Then
                    Report_To_Load = Preview_Path & Selected_report_To_run & ".Rjg"
                End If
            End If
            If File.Exists(Report_To_Load) Then
                Using fs As FileStream = New FileStream(Report_To_Load, FileMode.Open, FileAccess.Read)
                    ' Copying into a new Bitmap keeps the picture independent of the stream that
                    ' the Using block closes. Any load error is swallowed by the empty Catch,
                    ' which leaves the form without a picture.
                    Preview_Report.Image = New Bitmap(Image.FromStream(fs))
                End Using
                Preview_Report.Visible = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton_Close_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Close.Click
        Me.Close()
    End Sub

    Private Sub T_Print_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub VScrollBar1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Top is the toolbar height plus 8 minus the scroll value: with a 25-pixel toolbar, a
        ' Value of 100 gives a Top of -67.
        Preview_Report.Top = ((VScrollBar1.Value * -1) + ToolStrip1.Height) + 8
        ' Only a Value of 8 lands exactly on the toolbar height, and that case is pushed down to
        ' the Value 0 position.
        If Preview_Report.Top = ToolStrip1.Height Then
            Preview_Report.Top = ToolStrip1.Height + 8
        End If
    End Sub

    Private Sub Full_Preview_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        On Error Resume Next
        If e.Delta < 0 Then
            ' Wheel down (negative Delta) steps 20 forward only if the result stays below Maximum,
            ' so near the end the picture does not move at all.
            If VScrollBar1.Value + 20 < VScrollBar1.Maximum Then
                VScrollBar1.Value += 20
                ' Setting Value in code does not raise the Scroll event, so the handler is called
                ' directly to reposition the picture.
                VScrollBar1_Scroll(sender, Dummy)
                Application.DoEvents()
            End If
        End If
        If e.Delta > 0 Then
            If VScrollBar1.Value - 20 > 0 Then
                VScrollBar1.Value -= 20
                VScrollBar1_Scroll(sender, Dummy)
                Application.DoEvents()
            Else
                ' Wheel up clamps at 0 instead of stepping below it, which returns the picture to
                ' its top position.
                VScrollBar1.Value = 0
                VScrollBar1_Scroll(sender, Dummy)
                Application.DoEvents()
            End If
        End If
    End Sub

End Class
