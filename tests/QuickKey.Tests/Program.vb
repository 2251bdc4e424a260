Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Compatibility.VB6

' The tests share the program's globals, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's tray form, started on the test's thread as modSubMain starts it, over no key
''' file; Dispose closes it and the panels it opened.
''' </summary>
Public Class RunningTray
    Implements IDisposable

    Public Sub New()
        File.Delete(Path.Combine(GetPath(), "KeySet.set"))
        g_TrayIcon = New frmTrayIcon()
        g_TrayIcon.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If g_objHotKeyShow Then g_objHotKeyMain.Close()
        If g_objRotateShow Then g_objRotateMain.Close()
        If Not g_TrayIcon.IsDisposed Then g_TrayIcon.Close()
    End Sub
End Class

Public Module Program
    ''' <summary>
    ''' The tests' own folder, made anew for each test that asks for it.
    ''' </summary>
    Public Function TestFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "QuickKey.Tests")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Return Directory.CreateDirectory(folder).FullName
    End Function

    ''' <summary>
    ''' A slot of KeyType type whose program writes the line mark to the file Marks reads.
    ''' </summary>
    Public Function MarkingSlot(ByVal type As Integer, ByVal mark As String) As clsKetSet.strcKeySet
        Dim slot As New clsKetSet.strcKeySet
        slot.KeyType = type
        slot.AppPath = "/bin/sh"
        slot.AppPara = "-c ""echo " & mark & " >> '" & Path.Combine(Path.GetTempPath(), "QuickKey.Tests", "marks") & "'"""
        Return slot
    End Function

    ''' <summary>
    ''' The sorted lines that the marking slots wrote, once count of them are there (or five
    ''' seconds have passed) and a little longer, so that a slot run twice shows.
    ''' </summary>
    Public Function Marks(ByVal count As Integer) As String()
        Dim file As String = Path.Combine(Path.GetTempPath(), "QuickKey.Tests", "marks")
        Dim waited As New Stopwatch()
        waited.Start()
        Do While waited.ElapsedMilliseconds < 5000 AndAlso (Not IO.File.Exists(file) OrElse IO.File.ReadAllLines(file).Length < count)
            Threading.Thread.Sleep(50)
        Loop
        Threading.Thread.Sleep(500)
        If Not IO.File.Exists(file) Then Return New String() {}
        Return IO.File.ReadAllLines(file).OrderBy(Function(line) line).ToArray()
    End Function

    ''' <summary>
    ''' A click on a control; ClickTray runs the tray form's handler of that name.
    ''' </summary>
    Public Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, New Object() {EventArgs.Empty})
    End Sub

    Public Sub ClickTray(ByVal handler As String)
        GetType(frmTrayIcon).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g_TrayIcon, New Object() {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Hands the keyboard hook one key event, as the system does, and gives back its answer.
    ''' </summary>
    Public Function PadKey(ByVal vkCode As Integer, ByVal released As Boolean) As IntPtr
        Dim info As IntPtr = Marshal.AllocHGlobal(24)
        Marshal.WriteInt32(info, 0, vkCode)
        Marshal.WriteInt32(info, 8, If(released, &H80, 0))
        Try
            Return KeyboardProc(0, New IntPtr(If(released, &H101, &H100)), info)
        Finally
            Marshal.FreeHGlobal(info)
        End Try
    End Function
End Module
