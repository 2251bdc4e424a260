''' <summary>
''' Checks Rotate against the state that S3Dsp_SetOrientationState sets and
''' S3Dsp_GetOrientationState reads back. It also checks the rotation panel's tray icon while that
''' panel is open, and the info dialog's label text.
''' </summary>
Public Class RotationTests
    <Fact>
    Public Sub RotateTurnsFromEachStateInEachDirection()
        ' Each row: a state, then the states that clockwise, anticlockwise and half round turn it to.
        For Each turns As Integer() In {New Integer() {0, 19, 16, 3}, New Integer() {19, 3, 0, 16},
                                        New Integer() {3, 16, 19, 0}, New Integer() {16, 0, 3, 19}}
            For Direction As Integer = ROTATE_CLOCK To ROTATE_MIRROR
                Dim State As Integer
                S3Dsp_SetOrientationState(turns(0))
                Rotate(Direction)
                S3Dsp_GetOrientationState(State)
                ' Direction runs from 1 to 3, so it picks the row's three turn columns; from state
                ' 0, clockwise expects turns(1), which is 19.
                Assert.Equal(turns(Direction), State)
            Next
        Next
    End Sub

    <Fact>
    Public Sub RotationPanelHidesItsTrayIconWhileOpen()
        Using New RunningTray()
            ClickTray("ni_Rotation_Click")
            Assert.True(g_objRotateShow)
            ' The tray icon is hidden while the panel is open and shown again by the panel's
            ' Closing handler.
            Assert.False(g_TrayIcon.ni_Rotation.Visible)
            g_objRotateMain.Close()
            Assert.False(g_objRotateShow)
            Assert.True(g_TrayIcon.ni_Rotation.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub InfoTellsTheProgramsNameAndVersion()
        Using info As New frmInfo
            info.Show()
            Assert.Equal("QuickKey" & vbCrLf & "Version 1.0.0.0", info.lblInfo.Text)
        End Using
    End Sub
End Class
