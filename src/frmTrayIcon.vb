' Runs as a form kept off screen that owns the program's two tray icons and its global keyboard
' hook. On Load it reads the key set from KeySet.set, fills five image lists from GIF files, sets
' the hook, gives each tray icon its .ico file and resets the key-down state. Clicking a tray icon
' shows the hot-key or rotation window, and the menu opens the settings and info dialogs modally.
' Closing the form unhooks the keyboard and hides both icons. Every file is found through
' GetPath(), so all of them must sit under that folder.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class frmTrayIcon

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
	End Sub

    ''' <summary>
    ''' Hold the icons read from Tr.ico and Sp.ico that Load assigns to the two tray icons, so they
    ''' live as long as the form.
    ''' </summary>
    Private m_HotKeyIcon As Icon
    Private m_RotateIcon As Icon
    ''' <summary>
    ''' Order matters here: the key set and every image list are filled before HookKeyboard is
    ''' called, and the tray icons, sound object and key-down array are set up after it.
    ''' </summary>
    Private Sub frmTrayIcon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A Top of -1000 places the form above the visible screen, so it stays out of sight while
        ' the program runs.
        Me.Top = -1000
        Me.Left = 0

        ' The key set is built and read from KeySet.set in the program's folder before anything
        ' else, and its current layer starts at 1.
        g_KeySet = New clsKetSet
        g_KeySet.LoadKeyData(GetPath() & "\KeySet.set")
        g_KeySet.m_CurrentLayer = 1

        ' Clearing first drops any images the list already holds, so positions start at 0. Files
        ' named a-b-c are added with a from 1 to 3, b from 1 to 6 and c from 1 to 2, which puts
        ' each at index (a-1)*12 + (b-1)*2 + (c-1). For example, 2-3-2 lands at 12 + 4 + 1 = 17,
        ' and the list ends with 36 images.
        imgHotKeyIcons.Images.Clear()
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-1-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-1-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-2-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-2-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-3-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-3-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-4-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-4-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-5-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-5-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-6-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\1-6-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-1-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-1-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-2-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-2-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-3-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-3-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-4-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-4-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-5-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-5-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-6-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\2-6-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-1-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-1-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-2-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-2-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-3-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-3-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-4-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-4-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-5-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-5-2.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-6-1.gif")))
        imgHotKeyIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\3-6-2.gif")))

        ' Each file is added twice, so slots 2k and 2k+1 hold the same picture. For example, slots
        ' 4 and 5 both hold UD-2-1-1, and the list ends with twelve slots.
        imgUPIcon.Images.Clear()
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-1-1-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-1-1-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-1-2-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-1-2-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-2-1-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-2-1-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-2-2-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-2-2-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-3-1-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-3-1-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-3-2-1.gif")))
        imgUPIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\UD-3-2-1.gif")))

        ' Uses the same paired layout of twelve slots as the up/down list, except for the last
        ' four. Slots 8 and 9 hold LR-3-1-1 and LR-3-1-2, and slots 10 and 11 hold LR-3-2-1 and
        ' LR-3-2-2, so each of those pairs holds two different files.
        imgLRIcon.Images.Clear()
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-1-1-1.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-1-1-1.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-1-2-1.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-1-2-1.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-2-1-1.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-2-1-1.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-2-2-1.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-2-2-1.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-3-1-1.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-3-1-2.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-3-2-1.gif")))
        imgLRIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\LR-3-2-2.gif")))

        ' Eight images are added, with SP_n-m at index (n-1)*2 + (m-1). For example, SP_3-2 sits
        ' at 4 + 1 = 5.
        imgRotateIcons.Images.Clear()
        imgRotateIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\SP_1-1.gif")))
        imgRotateIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\SP_1-2.gif")))
        imgRotateIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\SP_2-1.gif")))
        imgRotateIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\SP_2-2.gif")))
        imgRotateIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\SP_3-1.gif")))
        imgRotateIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\SP_3-2.gif")))
        imgRotateIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\SP_4-1.gif")))
        imgRotateIcons.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\SP_4-2.gif")))

        ' Two images are added: SP_i-1 at index 0 and SP_i-2 at index 1.
        imgInfoIcon.Images.Clear()
        imgInfoIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\SP_i-1.gif")))
        imgInfoIcon.Images.Add(Image.FromStream(IO.File.OpenRead(GetPath() & "\images\SP_i-2.gif")))

        ' The hook set here is removed only in frmTrayIcon_Closing. If any image above is missing,
        ' File.OpenRead throws and Load stops before this line, so no hook is set.
        HookKeyboard()

        ' Each tray icon gets its own icon file, and the hot-key icon and the rotation icon are
        ' set independently.
        m_HotKeyIcon = New Icon(GetPath() & "\images\Tr.ico")
        Me.ni_HotKey.Icon = m_HotKeyIcon
        m_RotateIcon = New Icon(GetPath() & "\images\Sp.ico")
        Me.ni_Rotation.Icon = m_RotateIcon

        g_objSound = New clsSound
        ' Resets the first MAX_KEY entries of g_KeyPressDown, starting at index 0, to their
        ' default value.
        Array.Clear(g_KeyPressDown, 0, clsKetSet.MAX_KEY)

    End Sub

    ''' <summary>
    ''' Shows the settings dialog modally, and the handler waits in ShowDialog until the dialog
    ''' closes. A form shown with ShowDialog is not disposed when it closes, so Dispose is called
    ''' here, and each click builds a fresh dialog.
    ''' </summary>
    Private Sub mnuSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetting.Click
        Dim Config As New frmSetting2
        Config.ShowDialog()
        Config.Dispose()
        Config = Nothing
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Closing raises frmTrayIcon_Closing, which removes the keyboard hook. The close is posted,
        ' as Windows posts a menu's command, so the tray icon's click that opened the menu is
        ' handled first; Mono handles that click after the menu.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    ''' <summary>
    ''' A new hot-key window is built only when g_objHotKeyShow is False. Otherwise the instance
    ''' already held in g_objHotKeyMain is shown again, so a click never creates a second window
    ''' while the flag is True.
    ''' </summary>
    Private Sub ni_HotKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ni_HotKey.Click
        If Not g_objHotKeyShow Then
            g_objHotKeyMain = New frmHotKeyMain
        End If

        g_objHotKeyMain.Show()
    End Sub

    ''' <summary>
    ''' Follows the same reuse rule as the hot-key icon, using g_objRotateShow and g_objRotateMain.
    ''' Once the window is shown, this handler hides the rotation tray icon.
    ''' </summary>
    Private Sub ni_Rotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ni_Rotation.Click
        If Not g_objRotateShow Then
            g_objRotateMain = New frmRotateMain
        End If

        g_objRotateMain.Show()

        Me.ni_Rotation.Visible = False
    End Sub

    Private Sub frmTrayIcon_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Removes the hook that Load set, before both icons are hidden.
        UnhookKeyboard()
        ' Under Mono the program hangs at its end if a tray icon is still shown when the form's
        ' components are disposed, so both are hidden first.
        ni_HotKey.Visible = False
        ni_Rotation.Visible = False
    End Sub

    ''' <summary>
    ''' Follows the same modal pattern as the settings menu: each click builds a fresh info dialog,
    ''' waits for it to close, then disposes it.
    ''' </summary>
    Private Sub mnuInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        Dim frmICfg As New frmInfo
        frmICfg.ShowDialog()
        frmICfg.Dispose()
        frmICfg = Nothing
    End Sub
End Class
