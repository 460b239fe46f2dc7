Namespace My
    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active.
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.
    Partial Friend Class MyApplication

        ''' <summary>
        ''' PDFsharp reads font bytes through Windows' GDI, which Mono lacks, so on Mono the report
        ''' fonts come from the DejaVu stand-in; Windows keeps its own fonts.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            If Type.GetType("Mono.Runtime") IsNot Nothing Then
                PdfSharp.Fonts.GlobalFontSettings.FontResolver = New DejaVuFontResolver()
            End If
        End Sub
    End Class
End Namespace
