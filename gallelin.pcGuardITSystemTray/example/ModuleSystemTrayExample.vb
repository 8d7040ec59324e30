''' <summary>Shows the pcGuardIT tray icon ("pgGuardIT") until the program is ended.</summary>
Module ModuleSystemTrayExample

    Sub Main()
        Dim tray As New gallelin.pcGuardITSystemTray.ComponentSystemTrayLibrary
        System.Windows.Forms.Application.Run()
    End Sub

End Module
