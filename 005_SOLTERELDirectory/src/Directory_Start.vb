''' <summary>
''' The program's entry point. It runs the main menu, whose constructor runs the start-up sequence
''' (Startup_Shutdown.main: splash, data folders, setups, background window, update check).
''' </summary>
Module Directory_Start
    Public Sub Main()
        Application.EnableVisualStyles()
        AddHandler Application.Idle, AddressOf Enable_Windows
        Application.Run(Main_Menu)
    End Sub

    ''' <summary>
    ''' Under Mono a modal window that is disposed rather than closed, as most of the program's dialogs are, leaves
    ''' the other windows disabled: they are enabled again once no modal window is open.
    ''' </summary>
    Private Sub Enable_Windows(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible Then Exit Sub
        Next
        For Each f As Form In Application.OpenForms
            If Not f.Enabled Then f.Enabled = True
        Next
    End Sub
End Module
