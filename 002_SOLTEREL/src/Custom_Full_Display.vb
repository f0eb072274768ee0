Public Class Custom_Full_Display
    ''' <summary>
    ''' Keeps the Pass1 value seen at load, because Load resets Pass1 to 0 and the process button
    ''' must hand the same kind of file back to the caller.
    ''' </summary>
    Dim custom_to_run As Integer
 

    ''' <summary>
    ''' Disposes the form as it closes, so each closing releases the form and its controls.
    ''' </summary>
    Private Sub Custom_Full_Display_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Public Sub New()
        ' The scaling calls bracket InitializeComponent: the first runs before the controls are
        ' created and the second runs after.
        Common_Scaling.Scale_Mode_Auto_Set(Me)
        InitializeComponent()
        Common_Scaling.Scale_Mode_Rescale_Set(Me)

    End Sub
    Private Sub Custom_Full_Display_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        custom_to_run = Pass1 ' can be overwritten so save it here

        ' Pass1 picks which folder and extension fill the list. Any value outside 1 to 6 leaves
        ' the list empty and the title unchanged.
        Select Case Pass1
            Case 1 ' directories 
                Call Custom_Directories()
                Me.Text = "Custom Directories"
            Case 2 ' directory temmpaltes
                Call Custom_Directories_Templates()
                Me.Text = "Custom Directory Templates"

            Case 3 ' reports
                Call Custom_Reports()
                Me.Text = "Custom Reports"
            Case 4 ' report templates
                Call Custom_Report_Templates()
                Me.Text = "Custom Report Templates"

            Case 5 ' letters 
                Call Custom_Letters()
                Me.Text = "Custom Letters"
            Case 6 ' receipts 
                Call Custom_Receipts()
                Me.Text = "Custom Receipts"
        End Select
        ' Clears the request, so Pass1 stays 0 after loading unless a button on this form sets it
        ' again.
        Pass1 = 0 ' reset
    End Sub

    Sub Custom_Receipts()
        Dim file_info As String
        Dim path As String = Custom_Report_Path
        Dim fr As System.IO.FileInfo
        Dim di = New System.IO.DirectoryInfo(Custom_Report_Path)

        ' Receipts use .CFR but are read from the report folder.
        For Each fr In di.GetFiles("*.CFR")
            Try
                ' Passes the name length less four, the dot and three-letter extension, so the
                ' list shows bare names. For example, "Rent.CFR" has 8 characters and is cut to 4,
                ' giving "Rent".
                file_info = CommonFunction.Left1(fr.Name, Len(fr.Name) - 4)
                Display.Items.Add(file_info)
            Catch es As Exception
            End Try
        Next

    End Sub
    Sub Custom_Letters()
        Dim file_info As String
        Dim path As String = Custom_Letter_Path
        Dim fr As System.IO.FileInfo
        Dim di = New System.IO.DirectoryInfo(Custom_Letter_Path)

        For Each fr In di.GetFiles("*.CsL")
            Try
                file_info = CommonFunction.Left1(fr.Name, Len(fr.Name) - 4)
                Display.Items.Add(file_info)
            Catch es As Exception
            End Try
        Next

    End Sub
    Sub Custom_Directories()
        Dim file_info As String
        Dim path As String = Custom_Report_Path
        Dim fr As System.IO.FileInfo
        Dim di = New System.IO.DirectoryInfo(Custom_Report_Path)

        For Each fr In di.GetFiles("*.CsD")
            Try
                file_info = CommonFunction.Left1(fr.Name, Len(fr.Name) - 4)
                Display.Items.Add(file_info)
            Catch es As Exception
            End Try
        Next


    End Sub
    Sub Custom_Directories_Templates()
        Dim file_info As String
        Dim fr As System.IO.FileInfo
        ' Uses the same .CsD extension as Custom_Directories, so only the template folder tells
        ' these two listings apart.
        Dim di = New System.IO.DirectoryInfo(Custom_Report_Template)

        For Each fr In di.GetFiles("*.CsD")
            Try
                file_info = CommonFunction.Left1(fr.Name, Len(fr.Name) - 4)
                Display.Items.Add(file_info)
            Catch es As Exception
            End Try
        Next


    End Sub

    Sub Custom_Reports()
        Dim file_info As String
        Dim path As String = Custom_Report_Path
        Dim fr As System.IO.FileInfo
        Dim di = New System.IO.DirectoryInfo(Custom_Report_Path)

        For Each fr In di.GetFiles("*.CsR")
            Try
                file_info = CommonFunction.Left1(fr.Name, Len(fr.Name) - 4)
                Display.Items.Add(file_info)
            Catch es As Exception
            End Try
        Next

    End Sub
    Sub Custom_Report_Templates()
        Dim file_info As String
        Dim fr As System.IO.FileInfo
        ' Reads the template folder with the report extension, so templates and reports differ
        ' only by folder.
        Dim di = New System.IO.DirectoryInfo(Custom_Report_Template)

        For Each fr In di.GetFiles("*.CsR")
            Try
                file_info = CommonFunction.Left1(fr.Name, Len(fr.Name) - 4)
                Display.Items.Add(file_info)
            Catch es As Exception
            End Try
        Next

    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        ' A value of -1 tells the caller the form was closed without a choice.
        Pass1 = -1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler handles the process button.
    ''' </summary>
    Private Sub Btn_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Process.Click
        ' SelectedIndex is -1 when no item is selected, so the user is warned and no values are
        ' passed on.
        If Display.SelectedIndex = -1 Then
            MsgBox("Please select a custom file to open first", MsgBoxStyle.Information, Pc)
            Exit Sub
        End If

        ' Restores the saved kind, because Load set Pass1 to 0. PassA carries the chosen name
        ' without its extension.
        Pass1 = custom_to_run
        PassA = Display.Items(Display.SelectedIndex).ToString
        Me.Close()
    End Sub

    Private Sub Display_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Display.DoubleClick
        ' Double-clicking and pressing Enter both go through the process button, so they get the
        ' same check for an empty selection.
        Btn_Process.PerformClick()
    End Sub
    Private Sub Display_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Display.KeyDown
        If e.KeyCode = Keys.Enter Then
            Btn_Process.PerformClick()
        End If
    End Sub
  
    Private Sub Display_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Display.KeyPress

    End Sub

    Private Sub Display_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Display.SelectedIndexChanged

    End Sub
End Class
