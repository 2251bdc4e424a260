' Program entry point. It shows the tray form, unless another process named QuickKey is already
' running.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module modSubMain
    Public Sub Main()

        Dim nprocess As System.Diagnostics.Process
        Dim processlist As System.Diagnostics.Process()
        Dim cntprocess As Integer

        processlist = System.Diagnostics.Process.GetProcesses()
        cntprocess = 0
        For Each nprocess In processlist
            If nprocess.ProcessName.Equals("QuickKey") Then
                cntprocess = cntprocess + 1
            End If
        Next
        ' The count includes this process, so more than 1 means another copy exists.
        If cntprocess > 1 Then
            System.Windows.Forms.Application.Exit()
        Else
            g_TrayIcon = New frmTrayIcon()

            ' Blocks until the tray form closes.
            System.Windows.Forms.Application.Run(g_TrayIcon)
        End If
    End Sub

End Module
