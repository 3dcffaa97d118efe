' Stand-in for the Windows low-level keyboard hook (ax.KeyboardLowLevelHook), compiled into
' Rodali. It is not a system-wide hook: it sees the keys of this program's own windows only,
' through a message filter on the message loop.
Namespace ax
    Public Class KeyboardLowLevelHook
        Implements IMessageFilter, IDisposable

        Private Const WM_KEYDOWN As Integer = &H100
        Private Const WM_SYSKEYDOWN As Integer = &H104

        ''' <summary>A key went down; setting e.Handled swallows it.</summary>
        Public Event KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        Public Sub New()
            Application.AddMessageFilter(Me)
        End Sub

        Public Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
            If m.Msg = WM_KEYDOWN Or m.Msg = WM_SYSKEYDOWN Then
                Dim e As New KeyEventArgs(CType(m.WParam.ToInt32(), Keys) Or Control.ModifierKeys)
                RaiseEvent KeyDown(Me, e)
                Return e.Handled
            End If
            Return False
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Application.RemoveMessageFilter(Me)
        End Sub
    End Class
End Namespace
