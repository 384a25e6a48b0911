Namespace TIC
''' <summary>
''' The program's start (App.vbproj's StartupObject): the splash, the main window, then the
''' message loop of the main window.
''' </summary>
Module Startup

    <STAThread()> _
    Public Sub Main()
        ' The splash is shown before the main window is built, so its minimum display time runs
        ' from its own Load.
        Dim splash As New frmAbout(True)
        splash.Show()
        ' Lets the splash window appear and paint before the main window is built.
        Application.DoEvents()

        ' The first call builds the one main window, on this (the UI) thread.
        Dim mainWindow As gui = GuiFactory.getInstance()
        mainWindow.setVisible()
        mainWindow.setSplash(splash)

        Application.Run(mainWindow)
    End Sub

End Module
End Namespace
