' Runs a small borderless hot-key panel whose picture boxes take their images, hover images and
' tooltips from the current layer in g_KeySet. Clicks on those picture boxes either cycle that
' layer or pass a key slot to AccessKey. Every image lookup uses a control's Tag as its position,
' so Tags and image-list order must agree. ChangelayerIcon must run after any layer change,
' because the hover handlers only swap one picture at a time. Load sets g_objHotKeyShow and the
' Wi-Fi flag, Closing shows the tray icon again and clears the flag, and a left-button drag on the
' form or Panel1 moves the window.
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class frmHotKeyMain

    ''' <summary>
    ''' The MouseMove handler sends this message and hit-test code together, so Windows treats a
    ''' drag on the client area as a drag on the title bar.
    ''' </summary>
    Public Const WM_NCLBUTTONDOWN As Integer = &HA1
    Public Const HTCAPTION As Integer = 2

    ''' <summary>
    ''' Releases the mouse capture the form holds while the button is down; without this the
    ''' caption-drag message would not start a move.
    ''' </summary>
    Private Declare Function ReleaseCapture Lib "user32.dll" () As Int32

    ''' <summary>
    ''' Icon loaded from disk in Load and disposed in Closing.
    ''' </summary>
    Private m_TrayIcon As Icon
    ''' <summary>
    ''' Handle from the last window-title lookup in the click handlers; zero means no window with
    ''' that title was found.
    ''' </summary>
    Private WWU_hWnd As IntPtr

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Repaints every icon in its normal state and resets the tooltips for the current layer.
    ''' Hot-key icons use 12 images per layer, two per Tag (normal, then hover): layer 2, Tag 3
    ''' gives (2-1)*12+3*2 = 18, with hover image 19. The arrow lists use 4 images per layer, so
    ''' layer 3, Tag 1 gives 8+2 = 10.
    ''' </summary>
    Public Sub ChangelayerIcon()
        picMenuIcon1.Image = g_TrayIcon.imgHotKeyIcons.Images((g_KeySet.m_CurrentLayer - 1) * 12 + CInt(picMenuIcon1.Tag) * 2)
        picMenuIcon2.Image = g_TrayIcon.imgHotKeyIcons.Images((g_KeySet.m_CurrentLayer - 1) * 12 + CInt(picMenuIcon2.Tag) * 2)
        picMenuIcon3.Image = g_TrayIcon.imgHotKeyIcons.Images((g_KeySet.m_CurrentLayer - 1) * 12 + CInt(picMenuIcon3.Tag) * 2)
        picMenuIcon4.Image = g_TrayIcon.imgHotKeyIcons.Images((g_KeySet.m_CurrentLayer - 1) * 12 + CInt(picMenuIcon4.Tag) * 2)
        picMenuIcon5.Image = g_TrayIcon.imgHotKeyIcons.Images((g_KeySet.m_CurrentLayer - 1) * 12 + CInt(picMenuIcon5.Tag) * 2)
        picMenuIcon6.Image = g_TrayIcon.imgHotKeyIcons.Images((g_KeySet.m_CurrentLayer - 1) * 12 + CInt(picMenuIcon6.Tag) * 2)

        'Left Right Icon
        picLRIcon1.Image = g_TrayIcon.imgLRIcon.Images((g_KeySet.m_CurrentLayer - 1) * 4 + CInt(picLRIcon1.Tag) * 2)
        picLRIcon2.Image = g_TrayIcon.imgLRIcon.Images((g_KeySet.m_CurrentLayer - 1) * 4 + CInt(picLRIcon2.Tag) * 2)

        'Up Down Icon
        picUPIcon1.Image = g_TrayIcon.imgUPIcon.Images((g_KeySet.m_CurrentLayer - 1) * 4 + CInt(picUPIcon1.Tag) * 2)
        picUPIcon2.Image = g_TrayIcon.imgUPIcon.Images((g_KeySet.m_CurrentLayer - 1) * 4 + CInt(picUPIcon2.Tag) * 2)

        'Pic Box controls 
        myToolTip.SetToolTip(picMenuIcon2, g_KeySet.m_KeySet(g_KeySet.m_CurrentLayer, 2).Description)
        myToolTip.SetToolTip(picMenuIcon3, g_KeySet.m_KeySet(g_KeySet.m_CurrentLayer, 3).Description)
        myToolTip.SetToolTip(picMenuIcon4, g_KeySet.m_KeySet(g_KeySet.m_CurrentLayer, 4).Description)
        myToolTip.SetToolTip(picMenuIcon5, g_KeySet.m_KeySet(g_KeySet.m_CurrentLayer, 5).Description)
        myToolTip.SetToolTip(picMenuIcon6, g_KeySet.m_KeySet(g_KeySet.m_CurrentLayer, 6).Description)
        myToolTip.SetToolTip(picLRIcon1, g_KeySet.m_KeySet(g_KeySet.m_CurrentLayer, 7).Description)
        myToolTip.SetToolTip(picUPIcon1, g_KeySet.m_KeySet(g_KeySet.m_CurrentLayer, 8).Description)
        myToolTip.SetToolTip(picUPIcon2, g_KeySet.m_KeySet(g_KeySet.m_CurrentLayer, 9).Description)
        myToolTip.SetToolTip(picLRIcon2, g_KeySet.m_KeySet(g_KeySet.m_CurrentLayer, 10).Description)
    End Sub

    Private Sub frmHotKeyMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_objHotKeyShow = True
        m_TrayIcon = New Icon(GetPath & "\images\Tr.ico")
        Me.Icon = m_TrayIcon
        Me.Width = Panel1.Width + 5
        ' WifiOpen starts True, so the first layer-3 Wi-Fi click runs 0.exe.
        WifiOpen = True
        ChangelayerIcon()

        ' Puts the form's bottom edge on the bottom of the primary screen's working area; the
        ' horizontal position is left unchanged.
        Top = Screen.PrimaryScreen.WorkingArea.Height - Height
    End Sub


    Private Sub frmHotKeyMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' g_objHotKeyShow is cleared last, so the panel still counts as shown while its icon and
        ' the form are released.
        g_TrayIcon.ni_HotKey.Visible = True
        m_TrayIcon.Dispose()
        m_TrayIcon = Nothing
        Me.Dispose()
        g_objHotKeyShow = False
    End Sub

    Private Sub frmHotKeyMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, Panel1.MouseMove
        If e.Button = MouseButtons.Left Then
            Call ReleaseCapture()
            ' The handle is narrowed to Int32 to match the SendMessage declaration used here.
            SendMessage(Me.Handle.ToInt32, WM_NCLBUTTONDOWN, HTCAPTION, 0)
        End If
    End Sub

    Private Sub picMenuIcon1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMenuIcon1.MouseEnter, _
    picMenuIcon2.MouseEnter, picMenuIcon3.MouseEnter, picMenuIcon4.MouseEnter, picMenuIcon5.MouseEnter, picMenuIcon6.MouseEnter
        Dim pictemp As PictureBox
        pictemp = CType(sender, PictureBox)
        ' The hover image sits one past the normal image that ChangelayerIcon picks, and
        ' MouseLeave restores the even index.
        pictemp.Image = g_TrayIcon.imgHotKeyIcons.Images((g_KeySet.m_CurrentLayer - 1) * 12 + CInt(pictemp.Tag) * 2 + 1)
    End Sub

    Private Sub picMenuIcon1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMenuIcon1.MouseLeave, _
    picMenuIcon2.MouseLeave, picMenuIcon3.MouseLeave, picMenuIcon4.MouseLeave, picMenuIcon5.MouseLeave, picMenuIcon6.MouseLeave
        Dim pictemp As PictureBox
        pictemp = CType(sender, PictureBox)
        pictemp.Image = g_TrayIcon.imgHotKeyIcons.Images((g_KeySet.m_CurrentLayer - 1) * 12 + CInt(pictemp.Tag) * 2)
    End Sub

    Private Sub picLRIcon1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLRIcon1.MouseEnter, picLRIcon2.MouseEnter
        Dim pictemp As PictureBox
        pictemp = CType(sender, PictureBox)
        ' Same normal/hover pairing as the hot-key icons, but with 4 images per layer.
        pictemp.Image = g_TrayIcon.imgLRIcon.Images((g_KeySet.m_CurrentLayer - 1) * 4 + CInt(pictemp.Tag) * 2 + 1)
    End Sub

    Private Sub picLRIcon1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picLRIcon1.MouseLeave, picLRIcon2.MouseLeave
        Dim pictemp As PictureBox
        pictemp = CType(sender, PictureBox)
        pictemp.Image = g_TrayIcon.imgLRIcon.Images((g_KeySet.m_CurrentLayer - 1) * 4 + CInt(pictemp.Tag) * 2)
    End Sub

    Private Sub picUPIcon1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picUPIcon1.MouseEnter, picUPIcon2.MouseEnter
        Dim pictemp As PictureBox
        pictemp = CType(sender, PictureBox)
        pictemp.Image = g_TrayIcon.imgUPIcon.Images((g_KeySet.m_CurrentLayer - 1) * 4 + CInt(pictemp.Tag) * 2 + 1)
    End Sub

    Private Sub picUPIcon1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picUPIcon1.MouseLeave, picUPIcon2.MouseLeave
        Dim pictemp As PictureBox
        pictemp = CType(sender, PictureBox)
        pictemp.Image = g_TrayIcon.imgUPIcon.Images((g_KeySet.m_CurrentLayer - 1) * 4 + CInt(pictemp.Tag) * 2)
    End Sub

    ''' <summary>
    ''' Handles hot-key icons 1, 2, 4 and 5. Tag 0 cycles the layer, wrapping past MAX_LAYER back to
    ''' 1 (with MAX_LAYER 3: 1, 2, 3, 1). Any other Tag runs key slot Tag+1. Tag 2 is started
    ''' minimized on layer 1, hidden on layer 2 and normal on other layers.
    ''' </summary>
    Private Sub picMenuIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMenuIcon1.Click, picMenuIcon2.Click, picMenuIcon4.Click, picMenuIcon5.Click
        Dim po As PictureBox
        po = CType(sender, PictureBox)
        If CInt(po.Tag) = 0 Then
            g_KeySet.m_CurrentLayer += 1
            If g_KeySet.m_CurrentLayer > clsKetSet.MAX_LAYER Then
                g_KeySet.m_CurrentLayer = 1
            End If
            ChangelayerIcon()
        Else
            If CInt(po.Tag) = 2 Then
                If g_KeySet.m_CurrentLayer = 1 Then
                    ' On layer 1, if a window with this exact title already exists, it is notified
                    ' instead of running the key.
                    WWU_hWnd = FindWindow(vbNullString, "Winbond Wireless Utility")
                    If WWU_hWnd.ToInt32 = 0 Then
                        AccessKey(LLKHF_UP, CInt(po.Tag) + 1, WinStartType.E_MINI)
                    Else
                        ' RegisterWindowMessage returns the same id for the same string in every
                        ' process, so the receiving window can recognise this broadcast.
                        Dim uMsg As Integer = RegisterWindowMessage("IconNotify")
                        SendMessage(&HFFFF, uMsg, 0, &H203)
                    End If
                ElseIf g_KeySet.m_CurrentLayer = 2 Then
                    AccessKey(LLKHF_UP, CInt(po.Tag) + 1, WinStartType.E_HIDDEN)
                Else
                    AccessKey(LLKHF_UP, CInt(po.Tag) + 1, WinStartType.E_NORMAL)
                End If
            Else
                AccessKey(LLKHF_UP, CInt(po.Tag) + 1, WinStartType.E_NORMAL)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as picMenuIcon1_Click, except that on layer 3 a Tag of 2 toggles Wi-Fi by running
    ''' one of two programs instead of calling AccessKey.
    ''' </summary>
    Private Sub picMenuIcon3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMenuIcon3.Click
        Dim po As PictureBox
        po = CType(sender, PictureBox)
        If CInt(po.Tag) = 0 Then
            g_KeySet.m_CurrentLayer += 1
            If g_KeySet.m_CurrentLayer > clsKetSet.MAX_LAYER Then
                g_KeySet.m_CurrentLayer = 1
            End If
            ChangelayerIcon()
        Else
            If CInt(po.Tag) = 2 Then
                If g_KeySet.m_CurrentLayer = 1 Then
                    WWU_hWnd = FindWindow(vbNullString, "Winbond Wireless Utility")
                    If WWU_hWnd.ToInt32 = 0 Then
                        AccessKey(LLKHF_UP, CInt(po.Tag) + 1, WinStartType.E_MINI)
                    Else
                        Dim uMsg As Integer = RegisterWindowMessage("IconNotify")
                        SendMessage(&HFFFF, uMsg, 0, &H203)
                    End If
                ElseIf g_KeySet.m_CurrentLayer = 2 Then
                    AccessKey(LLKHF_UP, CInt(po.Tag) + 1, WinStartType.E_HIDDEN)
                ElseIf g_KeySet.m_CurrentLayer = 3 Then
                    ' WifiOpen records which program ran last, so clicks alternate: starting from
                    ' True, 0.exe runs and the flag becomes False, and the next click runs 1.exe.
                    If Not WifiOpen Then
                        ExecExtern("1.exe")
                        WifiOpen = True
                    Else
                        ExecExtern("0.exe")
                        WifiOpen = False
                    End If
                End If
            Else
                AccessKey(LLKHF_UP, CInt(po.Tag) + 1, WinStartType.E_NORMAL)
            End If
        End If
    End Sub

    ''' <summary>
    ''' On layer 1 this icon alternates through g_iRSAction, writing values under
    ''' HKCU\Software\Microsoft before running key slot 6; on other layers it just runs slot 6.
    ''' </summary>
    Private Sub picMenuIcon6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picMenuIcon6.Click
        If g_KeySet.m_CurrentLayer = 1 Then
            Dim g_PlayPath As RegistryKey, strPlayPath As String
            ' CreateSubKey opens the key for writing and creates it if absent.
            g_PlayPath = Registry.CurrentUser.CreateSubKey("Software\Microsoft")
            If g_iRSAction = 0 Then
                g_iRSAction = 1
                ' In state 0 any stored RSPath is removed without throwing if it is missing,
                ' Saction is set to 11 and the state moves to 1. The key is then closed and a 250
                ' ms pause passes before key 6 runs.
                g_PlayPath.DeleteValue("RSPath", False)
                g_PlayPath.SetValue("Saction", 11)
                g_PlayPath.Close()
                Threading.Thread.Sleep(250)
                AccessKey(LLKHF_UP, 6, WinStartType.E_NORMAL)
            ElseIf g_iRSAction = 1 Then
                strPlayPath = CType(g_PlayPath.GetValue("RSPath"), String)
                ' A missing value comes back as Nothing, which VB string comparison treats as
                ' equal to an empty string, so both cases stay in state 1.
                If strPlayPath = vbNullString Then
                    g_iRSAction = 1
                    g_PlayPath.Close()
                    AccessKey(LLKHF_UP, 6, WinStartType.E_NORMAL)
                Else
                    ' When a path is stored, the state returns to 0 and Saction 10 and RSgo 0 are
                    ' written before the key is closed.
                    g_iRSAction = 0
                    g_PlayPath.SetValue("Saction", 10)
                    g_PlayPath.SetValue("RSgo", 0)
                    g_PlayPath.Close()
                    AccessKey(LLKHF_UP, 6, WinStartType.E_NORMAL)
                End If

            End If
        Else
            AccessKey(LLKHF_UP, 6, WinStartType.E_NORMAL)
        End If

    End Sub

    Private Sub picUPIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        picUPIcon1.Click, picUPIcon2.Click
        ' Tag 0 runs key 8 (Up) and Tag 1 runs key 9 (Down), the tooltip slots of the two icons.
        AccessKey(LLKHF_UP, 8 + CInt(CType(sender, PictureBox).Tag), WinStartType.E_NORMAL)
    End Sub

    ''' <summary>
    ''' Tag 0 runs key 7 and any other Tag runs key 10, matching the tooltip slots given to
    ''' picLRIcon1 and picLRIcon2.
    ''' </summary>
    Private Sub picLRIcon1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        picLRIcon1.Click, picLRIcon2.Click
        Dim pictemp As PictureBox
        pictemp = CType(sender, PictureBox)
        If CInt(pictemp.Tag) = 0 Then
            AccessKey(LLKHF_UP, 7, WinStartType.E_NORMAL)
        Else
            AccessKey(LLKHF_UP, 10, WinStartType.E_NORMAL)
        End If
    End Sub
End Class
