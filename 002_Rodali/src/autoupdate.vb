Imports System.Net
Public Class autoupdate



    Public Sub New()
    End Sub
    ''' <summary>
    ''' Downloads a number from the update server's dictionary/dbversion.txt. Values up to 300
    ''' report up-to-date; larger ones offer to start Rodupdater and then end this program.
    ''' </summary>
    Public Shared Sub manualcheckdbversion()
        Dim ver As Integer
        Dim url As String
        Try
            Dim client As New WebClient()
            url = My.Settings.update_server & "dictionary/dbversion.txt"
            ' A network error and non-numeric text both throw here and land in the same connection
            ' message.
            ver = Int32.Parse(client.DownloadString(url))
            client.Dispose()

            If ver <= 300 Then
                MsgBox("Your Dictionary is currently up-to-date.Please check later.")
            Else
                Dim o As MsgBoxResult = MsgBox("A new version of the Dictionary is available. Do you want to update it now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm")

                If o = vbYes Then
                    Dim psi As New ProcessStartInfo()
                    psi.FileName = "Rodupdater"
                    psi.WindowStyle = ProcessWindowStyle.Normal
                    ' End right after starting the updater terminates this application at once, so
                    ' the flag below is not reached on that path.
                    Process.Start(psi)
                    End
                End If
            End If
        Catch ex As Exception
            MsgBox("Couldnot Connect to the Server. Check Your Internet Connection", MsgBoxStyle.Exclamation)
        End Try
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
    End Sub

    ''' <summary>
    ''' Runs the same check against program/proversion.txt, but Yes opens the program/ address
    ''' through the shell instead of running an updater, and the app keeps running.
    ''' </summary>
    Public Shared Sub checkProgramVersion()
        Dim ver As Integer
        Dim url As String
        Try
            Dim client As New WebClient()
            url = My.Settings.update_server & "program/proversion.txt"
            ver = Int32.Parse(client.DownloadString(url))
            client.Dispose()
            If ver <= 300 Then
                MsgBox("This version of Rodali is currently up-to-date.Please check later.")
            Else
                Dim o As MsgBoxResult = MsgBox("A new version of Rodali is available. Do you want to download it now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirm")

                If o = vbYes Then
                    Process.Start(My.Settings.update_server & "program/")
                End If
            End If
        Catch ex As Exception
            MsgBox("Couldnot Connect to the Server. Check Your Internet Connection", MsgBoxStyle.Exclamation)
        End Try
        ' Runs after success and failure alike.
        System.Windows.Forms.Control.CheckForIllegalCrossThreadCalls = False
    End Sub
End Class
