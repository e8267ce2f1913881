Imports System
Imports System.Windows
Imports System.Windows.Forms
Module Main
    <STAThread>
    Public Sub Main()
        StartApplication()
    End Sub

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread>
    Public Sub StartApplication()

        Application.EnableVisualStyles()
        ' Must run before any window is created, or it throws InvalidOperationException.
        Application.SetCompatibleTextRenderingDefault(False)

        ' Add the event handler for handling non-UI thread exceptions to the event. 
        Dim currentDomain As AppDomain = AppDomain.CurrentDomain
        ' The process still ends after this event, so the handler only shows the stack trace
        ' first.
        AddHandler currentDomain.UnhandledException, AddressOf MYExHandler

        ' Add the event handler for handling UI thread exceptions to the event.
        AddHandler Application.ThreadException, AddressOf MYThreadhandler

        ' Without a valid licence Derigalicence shows frmlicencesparbaude and ends the program.
        Derigalicence()

        ' Runs the application.
        Application.Run(My.Forms.frmMain)
        Application.Exit()

    End Sub
    Private Sub MYExHandler(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Dim ex As Exception = CType(e.ExceptionObject, Exception)
        MessageBox.Show(ex.StackTrace, WelvadexVersija & " MYExHandler")
        Application.Exit()
    End Sub

    ' Handle the UI exceptions by showing a dialog box.
    Private Sub MYThreadhandler(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        ' Handling ThreadException keeps the application running after a UI-thread error. Only the
        ' stack trace is shown, not the message.
        MessageBox.Show(e.Exception.StackTrace, WelvadexVersija & " MYThreadhandler")
    End Sub
End Module
