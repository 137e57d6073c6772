''' <summary>
''' Shows AboutBox1 and Form13 as modal dialogs in turn, then runs Form8 as the main window.
''' </summary>
Module Example
    Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        AboutBox1.ShowDialog()
        Form13.ShowDialog()
        Application.Run(Form8)

    End Sub
End Module
