Partial Public Class frmTrayIcon
    Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    Friend WithEvents mnuSetting As System.Windows.Forms.MenuItem
    Friend WithEvents mnuBar1_1 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents ni_HotKey As System.Windows.Forms.NotifyIcon
    Friend WithEvents ctxHotKeyMenu As System.Windows.Forms.ContextMenu
    Friend WithEvents ni_Rotation As System.Windows.Forms.NotifyIcon
    Friend WithEvents imgLRIcon As System.Windows.Forms.ImageList
    Friend WithEvents imgUPIcon As System.Windows.Forms.ImageList
    Friend WithEvents imgHotKeyIcons As System.Windows.Forms.ImageList
    Friend WithEvents imgInfoIcon As System.Windows.Forms.ImageList
    Friend WithEvents imgRotateIcons As System.Windows.Forms.ImageList
    Friend WithEvents mnuInfo As System.Windows.Forms.MenuItem
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmTrayIcon))
        Me.ni_HotKey = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ctxHotKeyMenu = New System.Windows.Forms.ContextMenu
        Me.mnuSetting = New System.Windows.Forms.MenuItem
        Me.mnuBar1_1 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.ni_Rotation = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.imgLRIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.imgUPIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.imgHotKeyIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.imgInfoIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.imgRotateIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuInfo = New System.Windows.Forms.MenuItem
        '
        'ni_HotKey
        '
        Me.ni_HotKey.ContextMenu = Me.ctxHotKeyMenu
        Me.ni_HotKey.Icon = CType(resources.GetObject("ni_HotKey.Icon"), System.Drawing.Icon)
        Me.ni_HotKey.Text = "Hot Key Utility"
        Me.ni_HotKey.Visible = True
        '
        'ctxHotKeyMenu
        '
        Me.ctxHotKeyMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuSetting, Me.mnuInfo, Me.mnuBar1_1, Me.mnuExit})
        '
        'mnuSetting
        '
        Me.mnuSetting.Index = 0
        Me.mnuSetting.Text = "&Setting"
        '
        'mnuBar1_1
        '
        Me.mnuBar1_1.Index = 2
        Me.mnuBar1_1.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 3
        Me.mnuExit.Text = "&Exit"
        '
        'ni_Rotation
        '
        Me.ni_Rotation.Text = "Screen Rotation & Calibrate"
        Me.ni_Rotation.Visible = True
        '
        'imgLRIcon
        '
        Me.imgLRIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.imgLRIcon.ImageSize = New System.Drawing.Size(67, 23)
        Me.imgLRIcon.TransparentColor = System.Drawing.Color.White
        '
        'imgUPIcon
        '
        Me.imgUPIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.imgUPIcon.ImageSize = New System.Drawing.Size(74, 24)
        Me.imgUPIcon.TransparentColor = System.Drawing.Color.White
        '
        'imgHotKeyIcons
        '
        Me.imgHotKeyIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.imgHotKeyIcons.ImageSize = New System.Drawing.Size(38, 38)
        Me.imgHotKeyIcons.TransparentColor = System.Drawing.Color.White
        '
        'imgInfoIcon
        '
        Me.imgInfoIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.imgInfoIcon.ImageSize = New System.Drawing.Size(48, 48)
        Me.imgInfoIcon.TransparentColor = System.Drawing.Color.White
        '
        'imgRotateIcons
        '
        Me.imgRotateIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.imgRotateIcons.ImageSize = New System.Drawing.Size(60, 60)
        Me.imgRotateIcons.TransparentColor = System.Drawing.Color.White
        '
        'mnuInfo
        '
        Me.mnuInfo.Index = 1
        Me.mnuInfo.Text = "Info"
        '
        'frmTrayIcon
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 15)
        Me.ClientSize = New System.Drawing.Size(176, 0)
        Me.Name = "frmTrayIcon"
        Me.ShowInTaskbar = False
        Me.Text = "Hot Key Utility"
        Me.TransparencyKey = System.Drawing.Color.Transparent

    End Sub

End Class
