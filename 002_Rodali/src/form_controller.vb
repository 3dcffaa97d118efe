Imports System.Runtime.InteropServices
''' <summary>
''' Follows the window the user types into for the live window: its handle (target_window), the
''' caret's screen position in it, and the process that owns the foreground window.
''' </summary>
Public Class form_controller
    Public Shared target_window As IntPtr
    Dim caret As Point

    <StructLayout(LayoutKind.Sequential)> Structure RECT
        Public Left, Top, Right, Bottom As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential)> Structure GUITHREADINFO
        Public cbSize, flags As Integer
        Public hwndActive, hwndFocus, hwndCapture, hwndMenuOwner, hwndMoveSize, hwndCaret As IntPtr
        Public rcCaret As RECT
    End Structure

    <DllImport("user32.dll")> Private Shared Function GetForegroundWindow() As IntPtr
    End Function
    <DllImport("user32.dll")> Private Shared Function GetWindowThreadProcessId(ByVal hWnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
    End Function
    <DllImport("user32.dll")> Private Shared Function GetGUIThreadInfo(ByVal idThread As Integer, ByRef lpgui As GUITHREADINFO) As Boolean
    End Function
    <DllImport("user32.dll")> Private Shared Function ClientToScreen(ByVal hWnd As IntPtr, ByRef lpPoint As Point) As Boolean
    End Function

    ''' <summary>
    ''' Records the foreground window and, when its thread reports a caret, the screen point just
    ''' under the caret. Without caret information the last point stays.
    ''' </summary>
    Public Sub EvaluateCaretPosition()
        target_window = GetForegroundWindow()
        Dim pid As Integer
        Dim info As New GUITHREADINFO
        info.cbSize = Marshal.SizeOf(info)
        If GetGUIThreadInfo(GetWindowThreadProcessId(target_window, pid), info) Then
            Dim p As New Point(info.rcCaret.Left, info.rcCaret.Bottom)
            ClientToScreen(info.hwndCaret, p)
            caret = p
        End If
    End Sub

    ''' <summary>
    ''' The name of the process that owns the foreground window; String.Empty when there is none or
    ''' it cannot be read.
    ''' </summary>
    Public Function GetActiveProces() As String
        Dim pid As Integer
        GetWindowThreadProcessId(GetForegroundWindow(), pid)
        If pid = 0 Then Return String.Empty
        Try
            Return Process.GetProcessById(pid).ProcessName
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Puts f just under the recorded caret, moved back inside the working area of its screen.
    ''' </summary>
    Public Sub AdjustUI(ByVal f As Form)
        Dim area As Rectangle = Screen.FromPoint(caret).WorkingArea
        f.Location = New Point(Math.Max(area.Left, Math.Min(caret.X, area.Right - f.Width)),
                               Math.Max(area.Top, Math.Min(caret.Y, area.Bottom - f.Height)))
    End Sub
End Class
