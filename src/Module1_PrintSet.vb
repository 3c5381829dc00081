' Shows a message box centred over Form1. MsgboxCH sets a CBT hook on the current thread and then
' calls MsgBox. When the box is activated, CBTProc moves it to the centre of Form1's window and
' removes the hook through the shared hHook handle.
Option Strict Off
Option Explicit On
Module Module1_PrintSet
    Public Structure RECT
        Dim Left As Integer
        Dim Top As Integer
        Dim Right As Integer
        Dim Bottom As Integer
    End Structure

    Public Const GWL_HINSTANCE As Integer = (-6)

    Public Const SWP_NOSIZE As Integer = &H1

    Public Const SWP_NOZORDER As Integer = &H4

    Public Const SWP_NOACTIVATE As Integer = &H10

    Declare Function UnhookWindowsHookEx Lib "user32" (ByVal hHook As Integer) As Integer
    Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA"(ByVal hwnd As Integer, ByVal nIndex As Integer) As Integer
    Declare Function GetCurrentThreadId Lib "kernel32" () As Integer
    Declare Function SetWindowsHookEx Lib "user32" Alias "SetWindowsHookExA"(ByVal idHook As Integer, ByVal lpfn As HookProc, ByVal hmod As Integer, ByVal dwThreadId As Integer) As Integer
    Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
    Declare Function GetWindowRect Lib "user32" (ByVal hwnd As Integer, ByRef lpRect As RECT) As Integer

    Public Delegate Function HookProc(ByVal lMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    Public hHook As Integer

    ''' <summary>
    ''' Kept in a module field so the delegate stays reachable while the native hook holds a pointer
    ''' to it.
    ''' </summary>
    Private CBTProcDelegate As HookProc = AddressOf CBTProc

    Public Const HCBT_ACTIVATE As Integer = 5

    Public Const WH_CBT As Integer = 5

    Public Function CBTProc(ByVal lMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
        Dim Rect1 As RECT, Rect2 As RECT
        Dim X As Integer, Y As Integer
        If lMsg = HCBT_ACTIVATE Then
            GetWindowRect(Form1.Handle, Rect1)
            GetWindowRect(wParam, Rect2)
            ' Centres by subtracting half of each width. Example: Form1 spanning Left 100 to Right
            ' 500 and a box 200 wide give X = 100 + 200 - 100 = 200. Y is worked out the same way
            ' from the heights.
            X = Rect1.Left + ((Rect1.Right - Rect1.Left) / 2) - ((Rect2.Right - Rect2.Left) / 2)
            Y = Rect1.Top + ((Rect1.Bottom - Rect1.Top) / 2) - ((Rect2.Bottom - Rect2.Top) / 2)
            SetWindowPos(wParam, 0&, X, Y, 0&, 0&, SWP_NOACTIVATE Or SWP_NOZORDER Or SWP_NOSIZE)
            ' Unhooks on the first activation, so later windows on this thread are not moved.
            Call UnhookWindowsHookEx(hHook)
        End If
    End Function

    Public Function MsgboxCH(ByVal A As String, ByVal B As Integer) As Integer
        Dim hLocalModule As Integer, wLocalThreadId As Integer
        hLocalModule = GetWindowLong(Form1.Handle, GWL_HINSTANCE)
        wLocalThreadId = GetCurrentThreadId
        ' The hook only sees windows of the calling thread, which is the thread MsgBox runs on.
        hHook = SetWindowsHookEx(WH_CBT, CBTProcDelegate, hLocalModule, wLocalThreadId)
        Return MsgBox(A, B)
    End Function
End Module
