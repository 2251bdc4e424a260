Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility.VB6

Module modHotKey
    Public g_TrayIcon As frmTrayIcon
    Public g_KeySet As clsKetSet
    Public g_objHotKeyMain As frmHotKeyMain
    Public g_objHotKeyShow As Boolean
    Public g_objRotateMain As frmRotateMain
    Public g_objRotateShow As Boolean
    Public g_objSound As clsSound
    ''' <summary>
    ''' One flag a pad key, key 1 at index 0: True from the key's press to its release.
    ''' </summary>
    Public g_KeyPressDown(clsKetSet.MAX_KEY - 1) As Boolean
    Public g_iRSAction As Integer
    Public WifiOpen As Boolean

    ''' <summary>
    ''' The window a started program opens in.
    ''' </summary>
    Public Enum WinStartType
        E_NORMAL
        E_MINI
        E_HIDDEN
    End Enum

    Private Const WH_KEYBOARD_LL As Integer = 13
    Private Const HC_ACTION As Integer = 0
    ''' <summary>
    ''' The hook's flag for a key released. The panel's icons pass it too, as a click counts as
    ''' the key released.
    ''' </summary>
    Public Const LLKHF_UP As Integer = &H80
    Private Const KEYEVENTF_KEYUP As Integer = &H2
    ''' <summary>
    ''' The pad's ten keys arrive as F13 to F22, key 1 to key 10.
    ''' </summary>
    Private Const VK_F13 As Integer = &H7C
    Private Const VK_F22 As Integer = &H85

    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Public Declare Function RegisterWindowMessage Lib "user32.dll" Alias "RegisterWindowMessageA" (ByVal lpString As String) As Integer
    ''' <summary>
    ''' Declared with DllImport, not Declare, so that vbNullString (Nothing) reaches the DLL as a
    ''' null pointer under Mono too.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="FindWindowA", CharSet:=CharSet.Ansi)>
    Public Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function
    Private Declare Sub keybd_event Lib "user32.dll" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr)

    Private Delegate Function LowLevelKeyboardProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    Private Declare Function SetWindowsHookEx Lib "user32.dll" Alias "SetWindowsHookExA" (ByVal idHook As Integer, ByVal lpfn As LowLevelKeyboardProc, ByVal hMod As IntPtr, ByVal dwThreadId As Integer) As IntPtr
    Private Declare Function UnhookWindowsHookEx Lib "user32.dll" (ByVal hhk As IntPtr) As Boolean
    Private Declare Function CallNextHookEx Lib "user32.dll" (ByVal hhk As IntPtr, ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    ''' <summary>
    ''' The start of KBDLLHOOKSTRUCT, which the hook's lParam points to.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure KBDLLHOOKSTRUCT
        Dim vkCode As Integer
        Dim scanCode As Integer
        Dim flags As Integer
    End Structure

    Private m_Hook As IntPtr
    ''' <summary>
    ''' Kept here while the hook is set, so the collector does not take the delegate that the DLL
    ''' calls.
    ''' </summary>
    Private m_HookProc As LowLevelKeyboardProc

    ''' <summary>
    ''' Runs slot Key of the current layer: KeyType 1 starts AppPath with AppPara in the window
    ''' of StartType, KeyType 2 presses and releases the virtual key KeyValue, and KeyType 0 does
    ''' nothing. Flags are the hook's flags of the key; both callers run it on the release.
    ''' </summary>
    Public Sub AccessKey(ByVal Flags As Integer, ByVal Key As Integer, ByVal StartType As WinStartType)
        Dim KeySet As clsKetSet.strcKeySet = g_KeySet.m_KeySet(g_KeySet.m_CurrentLayer, Key)
        Select Case KeySet.KeyType
            Case 1
                Try
                    Dim StartInfo As New ProcessStartInfo(KeySet.AppPath, KeySet.AppPara)
                    StartInfo.WindowStyle = {ProcessWindowStyle.Normal, ProcessWindowStyle.Minimized, ProcessWindowStyle.Hidden}(StartType)
                    Process.Start(StartInfo)
                Catch oException As Exception
                    MsgBox("AccessKey：" + vbCrLf + oException.Message)
                End Try
            Case 2
                keybd_event(KeySet.KeyValue, 0, 0, IntPtr.Zero)
                keybd_event(KeySet.KeyValue, 0, KEYEVENTF_KEYUP, IntPtr.Zero)
        End Select
    End Sub

    ''' <summary>
    ''' Starts the helper program Name from the program's folder.
    ''' </summary>
    Public Sub ExecExtern(ByVal Name As String)
        Process.Start(IO.Path.Combine(GetPath(), Name))
    End Sub

    Public Sub HookKeyboard()
        m_HookProc = AddressOf KeyboardProc
        m_Hook = SetWindowsHookEx(WH_KEYBOARD_LL, m_HookProc, Marshal.GetHINSTANCE(GetType(modHotKey).Module), 0)
    End Sub

    Public Sub UnhookKeyboard()
        UnhookWindowsHookEx(m_Hook)
        m_HookProc = Nothing
    End Sub

    ''' <summary>
    ''' The low-level keyboard hook. A pad key's press sets its g_KeyPressDown flag, and its
    ''' release clears the flag and runs the key on the tray form's thread. Pad keys stop here;
    ''' every other key goes on to the next hook.
    ''' </summary>
    Public Function KeyboardProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        If nCode = HC_ACTION Then
            Dim KeyInfo As KBDLLHOOKSTRUCT = Marshal.PtrToStructure(lParam, GetType(KBDLLHOOKSTRUCT))
            If KeyInfo.vkCode >= VK_F13 AndAlso KeyInfo.vkCode <= VK_F22 Then
                Dim Key As Integer = KeyInfo.vkCode - VK_F13 + 1
                g_KeyPressDown(Key - 1) = (KeyInfo.flags And LLKHF_UP) = 0
                If Not g_KeyPressDown(Key - 1) Then
                    g_TrayIcon.Invoke(New Action(Of Integer, Integer)(AddressOf RunPadKey), KeyInfo.flags, Key)
                End If
                Return New IntPtr(1)
            End If
        End If
        Return CallNextHookEx(m_Hook, nCode, wParam, lParam)
    End Function

    ''' <summary>
    ''' Key 1 changes the layer, 1 → 2 → 3 → 1, and redraws an open panel; the others run
    ''' their slot as the panel's icons do.
    ''' </summary>
    Private Sub RunPadKey(ByVal Flags As Integer, ByVal Key As Integer)
        If Key = 1 Then
            g_KeySet.m_CurrentLayer += 1
            If g_KeySet.m_CurrentLayer > clsKetSet.MAX_LAYER Then
                g_KeySet.m_CurrentLayer = 1
            End If
            If g_objHotKeyShow Then g_objHotKeyMain.ChangelayerIcon()
        Else
            AccessKey(Flags, Key, WinStartType.E_NORMAL)
        End If
    End Sub
End Module
