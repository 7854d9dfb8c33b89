Namespace TelmeTo

    ''' <summary>
    ''' The start of TelmeTo.
    ''' </summary>
    Module Program

        <STAThread>
        Sub Main()
            Application.EnableVisualStyles()
            Application.SetCompatibleTextRenderingDefault(False)
        End Sub

    End Module

End Namespace
