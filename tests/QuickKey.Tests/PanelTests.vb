''' <summary>
''' Drives the tray form and its hot-key panel through their click handlers and through the keyboard
''' hook. Each test runs inside a RunningTray, which starts the tray form over no key file and
''' closes what it opened. A slot's run is seen through the marks file that MarkingSlot's shell
''' command appends to. A layer change is seen through g_KeySet.m_CurrentLayer and through the
''' panel's tooltips.
''' </summary>
Public Class PanelTests
    <Fact>
    Public Sub ExitClosesTheTrayForm()
        Using New RunningTray()
            ClickTray("mnuExit_Click")
            ' DoEvents lets pending window messages run before IsDisposed is checked.
            Application.DoEvents()
            Assert.True(g_TrayIcon.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub PanelIconsRunTheirSlots()
        ' Called for its side effect of emptying the tests' folder, so marks from earlier tests
        ' are not counted.
        TestFolder()
        Using New RunningTray()
            g_KeySet.m_KeySet(1, 2) = MarkingSlot(1, "2")
            g_KeySet.m_KeySet(1, 4) = MarkingSlot(0, "4")
            g_KeySet.m_KeySet(1, 9) = MarkingSlot(1, "9")
            ClickTray("ni_HotKey_Click")
            ' picMenuIcon2 and picMenuIcon4 run slots 2 and 4 of layer 1, and picUPIcon2 runs slot
            ' 9, as the marks below show.
            Click(g_objHotKeyMain.picMenuIcon2)
            Click(g_objHotKeyMain.picMenuIcon4)
            Click(g_objHotKeyMain.picUPIcon2)
            ' Slot 4 is of KeyType 0, so it runs nothing.
            Assert.Equal(New String() {"2", "9"}, Marks(2))
        End Using
    End Sub

    <Fact>
    Public Sub IconOneChangesTheLayerAndItsTooltips()
        Using New RunningTray()
            g_KeySet.m_KeySet(1, 2).Description = "first"
            g_KeySet.m_KeySet(2, 2).Description = "second"
            ClickTray("ni_HotKey_Click")
            Dim panel As frmHotKeyMain = g_objHotKeyMain
            Click(panel.picMenuIcon1)
            Assert.Equal(2, g_KeySet.m_CurrentLayer)
            ' The tooltip of icon 2 shows the Description of slot 2 in the current layer.
            Assert.Equal("second", panel.myToolTip.GetToolTip(panel.picMenuIcon2))
            ' Two more clicks go 2 to 3 and then back to 1, wrapping past MAX_LAYER.
            Click(panel.picMenuIcon1)
            Click(panel.picMenuIcon1)
            Assert.Equal(1, g_KeySet.m_CurrentLayer)
            Assert.Equal("first", panel.myToolTip.GetToolTip(panel.picMenuIcon2))
        End Using
    End Sub

    <Fact>
    Public Sub IconThreeOnLayerThreeTurnsTheRadioOffAndOn()
        Using New RunningTray()
            ' Set before the panel opens, so icon 3 acts as the radio switch of layer 3; the two
            ' clicks turn WifiOpen off and then on again.
            g_KeySet.m_CurrentLayer = 3
            ClickTray("ni_HotKey_Click")
            Click(g_objHotKeyMain.picMenuIcon3)
            Assert.False(WifiOpen)
            Click(g_objHotKeyMain.picMenuIcon3)
            Assert.True(WifiOpen)
        End Using
    End Sub

    <Fact>
    Public Sub ClosedPanelIsBuiltAnewOnTheNextClick()
        Using New RunningTray()
            ClickTray("ni_HotKey_Click")
            Dim first As frmHotKeyMain = g_objHotKeyMain
            ' Closing the panel clears g_objHotKeyShow, so the next tray click has to build a new
            ' frmHotKeyMain and not reuse the closed one.
            first.Close()
            Assert.False(g_objHotKeyShow)
            ClickTray("ni_HotKey_Click")
            Assert.True(g_objHotKeyShow)
            Assert.NotSame(first, g_objHotKeyMain)
        End Using
    End Sub

    <Fact>
    Public Sub HookRunsAPadKeyOnItsReleaseAndPassesOtherKeysOn()
        TestFolder()
        Using New RunningTray()
            g_KeySet.m_KeySet(1, 2) = MarkingSlot(1, "2")
            g_KeySet.m_KeySet(2, 2).Description = "second"
            ClickTray("ni_HotKey_Click")

            ' F14 is key 2: its press only marks it down, its release runs it. Both stop here.
            Assert.NotEqual(IntPtr.Zero, PadKey(&H7D, False))
            Assert.True(g_KeyPressDown(1))
            Assert.NotEqual(IntPtr.Zero, PadKey(&H7D, True))
            Assert.False(g_KeyPressDown(1))
            ' Another key goes on to the next hook and runs nothing.
            Assert.Equal(IntPtr.Zero, PadKey(&H41, False))
            Assert.Equal(IntPtr.Zero, PadKey(&H41, True))
            ' Only one mark: neither key 2's press nor either event of the other key ran anything.
            Assert.Equal(New String() {"2"}, Marks(1))

            ' F13 is key 1: it changes the layer and redraws the open panel.
            PadKey(&H7C, False)
            PadKey(&H7C, True)
            ' The release ran RunPadKey through Invoke on the tray form's thread, which here is
            ' the test's own thread, so the layer has already changed when PadKey returns.
            Assert.Equal(2, g_KeySet.m_CurrentLayer)
            Assert.Equal("second", g_objHotKeyMain.myToolTip.GetToolTip(g_objHotKeyMain.picMenuIcon2))
        End Using
    End Sub
End Class
