Namespace My

    Partial Class MyApplication
        Private Sub MyApplication_NetworkAvailabilityChanged(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.Devices.NetworkAvailableEventArgs) Handles Me.NetworkAvailabilityChanged


        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup


            Dim strathtro As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase)
            ' GetDirectoryName turns the CodeBase URI into a path like "file:\C:\App", so dropping
            ' the first six characters leaves "C:\App".
            strathtro = strathtro.Substring(6)
            ' The folders sit next to the executable and are created before the main form opens.
            If IO.Directory.Exists(strathtro & "\Layout Images") = False Then IO.Directory.CreateDirectory(strathtro & "\Layout Images")
            If IO.Directory.Exists(strathtro & "\Rodali Layouts") = False Then IO.Directory.CreateDirectory(strathtro & "\Rodali Layouts")

        End Sub

        ''' <summary>
        ''' Because IsSingleInstance is set, this runs in the copy already open when another launch
        ''' is attempted.
        ''' </summary>
        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            MsgBox("Rodali Layout Editor is already running")
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            MsgBox("Unexpected error occured,please restart")
            End
        End Sub
    End Class

End Namespace
