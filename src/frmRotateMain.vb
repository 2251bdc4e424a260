''' <summary>
''' Panel of three rotation buttons and one info button, all drawn from the tray form's image lists.
''' Load marks the panel open in g_objRotateShow and calls RotateInit before any click can turn the
''' screen. Closing calls RotateFinalize, shows the tray's rotation icon again and clears the flag.
''' The tray form and the tests read that flag to tell whether a panel is open. Each rotation
''' button's Tag chooses both its pair of images and the rotation it asks for.
''' </summary>
Public Class frmRotateMain

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmRotateMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        g_objRotateShow = True
        ' Each button shows image Tag * 2 of imgRotateIcons, and Tag * 2 + 1 on hover.
        picRotate1.Image = g_TrayIcon.imgRotateIcons.Images(CInt(picRotate1.Tag) * 2)
        picRotate2.Image = g_TrayIcon.imgRotateIcons.Images(CInt(picRotate2.Tag) * 2)
        picRotate3.Image = g_TrayIcon.imgRotateIcons.Images(CInt(picRotate3.Tag) * 2)
        picInfo.Image = g_TrayIcon.imgInfoIcon.Images(0)
        RotateInit()
    End Sub

    Private Sub frmRotateMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        RotateFinalize()
        ' Shows the tray icon again, which the tray form hid when it opened this panel.
        g_TrayIcon.ni_Rotation.Visible = True
        ' RunningTray.Dispose closes this panel only while the flag is True, so clearing it here
        ' keeps a closed panel from being closed twice.
        g_objRotateShow = False
    End Sub

    Private Sub picRotate1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotate1.MouseEnter, _
    picRotate2.MouseEnter, picRotate3.MouseEnter
        Dim pictemp As PictureBox
        pictemp = CType(sender, PictureBox)
        ' The hover image is the odd one of the button's pair: Tag 2 gives image 5 here and image
        ' 4 on leave, so enter and leave only swap within the pair.
        pictemp.Image = g_TrayIcon.imgRotateIcons.Images(CInt(pictemp.Tag) * 2 + 1)
    End Sub

    Private Sub picRotate1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotate1.MouseLeave, _
    picRotate2.MouseLeave, picRotate3.MouseLeave
        Dim pictemp As PictureBox
        pictemp = CType(sender, PictureBox)
        pictemp.Image = g_TrayIcon.imgRotateIcons.Images(CInt(pictemp.Tag) * 2)
    End Sub

    Private Sub picRotate1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picRotate1.Click, _
    picRotate2.Click, picRotate3.Click
        ' Tag 0, 1 and 2 turn the screen ROTATE_CLOCK, ROTATE_CCLOCK and ROTATE_MIRROR.
        Rotate(CInt(CType(sender, PictureBox).Tag) + 1)
    End Sub

    Private Sub picInfo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfo.MouseEnter
        picInfo.Image = g_TrayIcon.imgInfoIcon.Images(1)
    End Sub

    Private Sub picInfo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfo.MouseLeave
        picInfo.Image = g_TrayIcon.imgInfoIcon.Images(0)
    End Sub

    Private Sub picInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picInfo.Click
        ' ShowDialog blocks until the info form closes, and a form shown this way is not disposed
        ' on closing, so it is disposed by hand after the call returns.
        Dim frmICfg As New frmInfo
        frmICfg.ShowDialog()
        frmICfg.Dispose()
        frmICfg = Nothing
    End Sub
End Class
