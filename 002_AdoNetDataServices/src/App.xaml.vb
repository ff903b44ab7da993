Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Ink
Imports System.Windows.Media.Animation

Partial Public Class App
    Inherits Application

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub Application_Startup(ByVal o As Object, ByVal e As StartupEventArgs) Handles Me.Startup
        ' Load the main control here
        Me.RootVisual = New Page()
    End Sub

    Private Sub Application_Exit(ByVal o As Object, ByVal e As EventArgs) Handles Me.Exit
        ' This method is called when the Application is exiting
    End Sub

    Private Sub Application_UnhandledException(ByVal sender As Object, ByVal e As ApplicationUnhandledExceptionEventArgs) Handles Me.UnhandledException
        ' If the app is running outside of the debugger then report the exception using
        ' the browser's exception mechanism. On IE this will display it a yellow alert 
        ' icon in the status bar and Firefox will display a script error.
        If Not System.Diagnostics.Debugger.IsAttached Then

            ' NOTE: This will allow the application to continue running after an exception has been thrown
            ' but not handled. 
            ' For production applications this error handling should be replaced with something that will 
            ' report the error to the website and stop the application.
            e.Handled = True

            ' Using the Dispatcher ensures that the report logic is executed even in the face of extremely
            ' catastrophic errors (e.g. stack overflow)
            Deployment.Current.Dispatcher.BeginInvoke(New Action(Of ApplicationUnhandledExceptionEventArgs)(AddressOf ReportErrorToDOM), e)
        End If
    End Sub

    Private Sub ReportErrorToDOM(ByVal e As ApplicationUnhandledExceptionEventArgs)
        Try
            ' The message and stack trace are joined with no separator.
            Dim errMsg As String = e.ExceptionObject.Message + e.ExceptionObject.StackTrace
            ' Double quotes become apostrophes and CRLF becomes a literal \n, so the text stays
            ' inside one JavaScript string literal. For example, say "hi" becomes say 'hi'.
            errMsg = errMsg.Replace(""""c, "'"c).Replace(vbCrLf, "\n")

            ' Any failure while reporting is swallowed, so the report itself cannot raise a second
            ' unhandled exception.
            System.Windows.Browser.HtmlPage.Window.Eval("throw new Error(""Unhandled Error in Silverlight 2 Application " + errMsg + """);")
        Catch
        End Try
    End Sub
End Class
