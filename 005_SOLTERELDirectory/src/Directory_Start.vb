''' <summary>
''' The program's entry point. It runs the main menu, whose constructor runs the start-up sequence
''' (Startup_Shutdown.main: splash, data folders, setups, background window, update check).
''' </summary>
Module Directory_Start
    Public Sub Main()
        Application.EnableVisualStyles()
        Application.Run(Main_Menu)
    End Sub
End Module
