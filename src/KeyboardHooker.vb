'グローバル低レベルキーボードフック（キーが押されるたびに KeyDown を発生）
Public Class KeyboardHooker

    Public Class KeyboardHookerEventArgs
        Inherits EventArgs
        ''' <summary>
        ''' Set only for key-down and system-key-down messages; key-up messages raise nothing.
        ''' </summary>
        Public vkCode As Integer
    End Class

    Public Event KeyDown(ByVal sender As Object, ByVal e As KeyboardHookerEventArgs)

    Private Delegate Function HookProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    Private Declare Function SetWindowsHookEx Lib "user32" Alias "SetWindowsHookExW" (ByVal idHook As Integer, ByVal lpfn As HookProc, ByVal hMod As IntPtr, ByVal dwThreadId As Integer) As IntPtr
    Private Declare Function CallNextHookEx Lib "user32" (ByVal hhk As IntPtr, ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    Private Const WH_KEYBOARD_LL As Integer = 13
    Private Const WM_KEYDOWN As Integer = &H100
    Private Const WM_SYSKEYDOWN As Integer = &H104

    '//フック手続きが GC に回収されないよう保持
    Private ReadOnly hookProcedure As HookProc
    '//KeyDown はフックを作ったスレッドで発生させる
    Private ReadOnly context As Threading.SynchronizationContext
    Private ReadOnly hHook As IntPtr

    Public Sub New()
        ' A WinForms UI thread gives its own context here; any other thread gives Nothing, and
        ' KeyDown is then raised directly in the callback.
        context = Threading.SynchronizationContext.Current
        hookProcedure = AddressOf HookCallback
        ' Thread id 0 with a null module handle installs a low-level keyboard hook for the whole
        ' desktop, not only this process.
        hHook = SetWindowsHookEx(WH_KEYBOARD_LL, hookProcedure, IntPtr.Zero, 0)
    End Sub

    Private Function HookCallback(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        ' A negative nCode means the message must be passed straight on without being processed.
        If nCode >= 0 AndAlso (wParam.ToInt32() = WM_KEYDOWN OrElse wParam.ToInt32() = WM_SYSKEYDOWN) Then
            '//KBDLLHOOKSTRUCT の先頭が vkCode
            Dim e As New KeyboardHookerEventArgs With {.vkCode = Runtime.InteropServices.Marshal.ReadInt32(lParam)}
            If context Is Nothing Then
                RaiseEvent KeyDown(Me, e)
            Else
                ' Post returns at once, so handlers never delay the hook; e is captured by the
                ' lambda and the state argument stays unused.
                context.Post(Sub(state) RaiseEvent KeyDown(Me, e), Nothing)
            End If
        End If
        ' Every message, handled or not, is passed on, so other hooks and the focused window still
        ' receive the key.
        Return CallNextHookEx(hHook, nCode, wParam, lParam)
    End Function
End Class
