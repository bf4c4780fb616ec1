Option Strict Off
Option Explicit On

Module hotkey
    Private Declare Unicode Function GetModuleHandleW Lib "kernel32.dll" (ByVal lpModuleName As IntPtr) As IntPtr
    Private Declare Unicode Function SetWindowsHookExW Lib "user32.dll" (idHook As Integer, lpfn As HOOKPROCDelegate, hMod As IntPtr, dwThreadId As UInteger) As IntPtr
    Private Declare Unicode Function UnhookWindowsHookEx Lib "user32.dll" (hhk As IntPtr) As UInteger
    Private Declare Unicode Function CallNextHookEx Lib "user32.dll" (hhk As IntPtr, nCode As Integer, wParam As IntPtr, ByRef lParam As KBDLLHOOKSTRUCT) As IntPtr


    Private Const WH_KEYBOARD_LL As Integer = 13
    Private Const HC_ACTION As Integer = 0
    Public Structure KBDLLHOOKSTRUCT
        Dim vkCode As Keys
        Dim scanCode As UInteger
        Dim flags As UInteger
        Dim time As UInteger
        Dim dwExtraInfo As UInteger
        Sub New(key As Keys, scancod As UInteger, flagss As UInteger, zeit As UInteger, extra As UInteger)
            vkCode = key
            scanCode = scancod
            flags = flagss
            time = zeit
            dwExtraInfo = extra
        End Sub
    End Structure
    Private Delegate Function HOOKPROCDelegate(ByVal nCode As Integer, ByVal wParam As IntPtr, ByRef lParam As KBDLLHOOKSTRUCT) As IntPtr
    ''' <summary>
    ''' Kept in a module field so the delegate stays alive while Windows holds a pointer to it; a
    ''' collected delegate would crash the hook callback.
    ''' </summary>
    Private HookProc As New HOOKPROCDelegate(AddressOf KeyboardHookProc)
    Private mHandle As IntPtr
    Public Property KeyHookEnable As Boolean
        Get
            Return mHandle <> IntPtr.Zero
        End Get
        Set(value As Boolean)
            ' Re-enabling must not install a second hook, which would overwrite and lose the first
            ' handle.
            If KeyHookEnable = value Then Exit Property
            If value Then
                ' Thread id 0 makes the low-level hook system-wide; its callbacks run on this
                ' thread, which needs a message loop.
                mHandle = SetWindowsHookExW(WH_KEYBOARD_LL, HookProc, GetModuleHandleW(IntPtr.Zero), 0)
            Else
                UnhookWindowsHookEx(mHandle)
                mHandle = IntPtr.Zero
            End If
        End Set
    End Property
    Dim shiftPressed As Boolean = False
    Private Function KeyboardHookProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByRef lParam As KBDLLHOOKSTRUCT) As IntPtr
        ' &H100 is WM_KEYDOWN and &H101 is WM_KEYUP; Shift state is tracked here because the hook
        ' sees raw key events.
        If (wParam = &H100 And (lParam.vkCode = Keys.ShiftKey Or lParam.vkCode = Keys.Shift Or lParam.vkCode = Keys.LShiftKey Or lParam.vkCode = Keys.RShiftKey)) Then
            shiftPressed = True
        ElseIf wParam = &H101 Then
            If lParam.vkCode = Keys.ShiftKey Or lParam.vkCode = Keys.Shift Or lParam.vkCode = Keys.LShiftKey Or lParam.vkCode = Keys.RShiftKey Then
                shiftPressed = False
            ElseIf lParam.vkCode = Keys.Snapshot Then
                Dim todo As Integer = 0
                If shiftPressed Then
                    todo = My.Settings.sprintbutton
                Else
                    todo = My.Settings.printbutton
                End If
                ' Settings values other than 1 to 4 start nothing.
                Select Case todo
                    Case 1
                        auswählen.vollbild()
                    Case 2
                        auswählen.Hide()
                        fenster.ausschneiden = True
                        fenster.ok()
                    Case 3
                        rechteck.Show()
                    Case 4
                        freihand.Show()
                End Select
            End If
        End If
        ' Every event is passed on, so Print Screen still reaches other programs.
        Return CallNextHookEx(mHandle, nCode, wParam, lParam)
    End Function
    Public Sub doFunction(arg As String)
        ' Matching is case-sensitive; unknown commands do nothing.
        Select Case arg
            Case "r"
                rechteck.Show()
            Case "f"
                freihand.Show()
            Case "s"
                auswählen.vollbild()
            Case "w"
                fenster.noActive = True
                fenster.Show()
        End Select
    End Sub
End Module
