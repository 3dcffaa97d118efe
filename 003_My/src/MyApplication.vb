' Handles application-wide events: startup makes sure two working folders exist beside the
' executable, a repeat launch shows a notice, and an unhandled exception is reported before the
' program ends.
Namespace My

    Partial Class MyApplication
        Private Sub MyApplication_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged


        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup


            ' CodeBase is a URI ("file:///C:/App/x.exe", "file:///app/x.exe" on Mono); its local path
            ' gives the folder of the executable on either.
            Dim PathToApp As String = IO.Path.GetDirectoryName(New Uri(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase).LocalPath)
            ' Folders are resolved against the executable's folder, not the current directory, so
            ' they land in one place however the program is started.
            If IO.Directory.Exists(IO.Path.Combine(PathToApp, "Layout Images")) = False Then IO.Directory.CreateDirectory(IO.Path.Combine(PathToApp, "Layout Images"))
            If IO.Directory.Exists(IO.Path.Combine(PathToApp, "Rodali Layouts")) = False Then IO.Directory.CreateDirectory(IO.Path.Combine(PathToApp, "Rodali Layouts"))

        End Sub

        ''' <summary>
        ''' Runs in the copy already running when single-instance mode hands it a later launch.
        ''' </summary>
        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            MsgBox("Rodali Layout Editor is already running")
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' End stops the process at once, skipping form closing handlers.
            MsgBox("Unexpected error occured,please restart")
            End
        End Sub
    End Class

End Namespace
