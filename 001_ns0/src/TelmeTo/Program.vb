Namespace TelmeTo

    ''' <summary>
    ''' The start of TelmeTo.
    ''' </summary>
    Module Program

        ''' <summary>
        ''' Makes the settings folder on the first start, creates the tray form (the main window
        ''' uses it while it loads) and runs the main window. Closing the main window only hides
        ''' it; the tray menu's Exit ends TelmeTo.
        ''' </summary>
        <STAThread>
        Sub Main()
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
            IO.Directory.CreateDirectory(AppSettings.SettingsPath)
            AppSettings.TrayForm = New frmNotify
            Application.Run(New frmMain)
        End Sub

    End Module

End Namespace
