Imports SOLTEREL

''' <summary>The Library Manager's steps before a bar-code loan or return: the library's records loaded as a user loads them.</summary>
Module Library_Steps
    ''' <summary>Load (all people, every asset type ticked) in the library the window opened on.</summary>
    Public Sub Load_Library()
        Dim form = Opened(Of Library)()
        form.ToolStripButton_Load.PerformClick()
        Pump(5)
        Say("LOADED " & form.People.Items.Count & " people, " & form.record.Rows.Count & " assets, " & form.Assets_for_loaning_n.Rows.Count & " to lend, bar codes " & form.ToolStripButton_Control.Enabled)
    End Sub

    ''' <summary>The load dialog is answered Load; the master table's progress window works and closes itself.</summary>
    Public Function Answer(window As Form) As Boolean
        If TypeOf window Is Load_Borrow_Return Then window.BeginInvoke(New MethodInvoker(AddressOf CType(window, Load_Borrow_Return).Btn_Load.PerformClick))
        Return TypeOf window Is Load_Borrow_Return OrElse TypeOf window Is Build_Master_Table_Progress
    End Function
End Module
