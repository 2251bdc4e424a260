' Edits the per-layer key bindings held in g_KeySet.m_KeySet. Picking a layer radio button fills
' cboKey from that layer's table of changeable keys. Picking a key reads its record into tmpKeySet
' and shows it in the controls, and Save writes the controls back into tmpKeySet and the same
' slot. Slots are addressed as (layer, KeyIndex + 2), so reading and saving must use the same
' mapping. Closing the form writes every binding to KeySet.set in the application folder, and
' Default reloads them from Default.set.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Public Class frmSetting2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs a virtual-key code with its display name; an entry's index in KeyCodeList equals its
    ''' item index in cboVKey.
    ''' </summary>
    Public Structure stVirtualKey
        Dim value As Integer
        Dim name As String
    End Structure

    ''' <summary>
    ''' KeyName is the text shown in cboKey; KeyIndex plus 2 gives the second index into
    ''' g_KeySet.m_KeySet.
    ''' </summary>
    Public Structure stKeyChangable
        Dim KeyName As String
        Dim KeyIndex As Integer
    End Structure

    ''' <summary>
    ''' Current layer (1 to 3), taken from the Tag of the checked layer radio button; it picks both
    ''' the key table and the first index of m_KeySet.
    ''' </summary>
    Dim SelectLayer As Integer = 1
    ''' <summary>
    ''' Holds the record read for the selected key; Save changes it and assigns it back to the slot
    ''' it came from.
    ''' </summary>
    Dim tmpKeySet As clsKetSet.strcKeySet
    ''' <summary>
    ''' MAX_VIRTUAL_KEY is an upper bound, so KeyCodeList has 29 entries (0 to 28), while the
    ''' MAX_KEY_CHANGABLE values are counts and their arrays end at count - 1.
    ''' </summary>
    Const MAX_VIRTUAL_KEY = 28
    Const MAX_KEY_CHANGABLE_1 = 4
    Const MAX_KEY_CHANGABLE_2 = 6
    Const MAX_KEY_CHANGABLE_3 = 6

    Dim KeyCodeList(MAX_VIRTUAL_KEY) As stVirtualKey
    Dim KeyChangableList1(MAX_KEY_CHANGABLE_1 - 1) As stKeyChangable
    Dim KeyChangableList2(MAX_KEY_CHANGABLE_2 - 1) As stKeyChangable
    Dim KeyChangableList3(MAX_KEY_CHANGABLE_3 - 1) As stKeyChangable


    ''' <summary>
    ''' Layer 1 offers four keys and layers 2 and 3 the same six. For example, "Key Left" has
    ''' KeyIndex 5 and so lives at m_KeySet(layer, 7).
    ''' </summary>
    Private Sub SetKeyChangable()

        KeyChangableList1(0).KeyName = "Key 2" : KeyChangableList1(0).KeyIndex = 0
        KeyChangableList1(1).KeyName = "Key 4" : KeyChangableList1(1).KeyIndex = 2
        KeyChangableList1(2).KeyName = "Key Left" : KeyChangableList1(2).KeyIndex = 5
        KeyChangableList1(3).KeyName = "Key Right" : KeyChangableList1(3).KeyIndex = 8

        KeyChangableList2(0).KeyName = "Key 2" : KeyChangableList2(0).KeyIndex = 0
        KeyChangableList2(1).KeyName = "Key 3" : KeyChangableList2(1).KeyIndex = 1
        KeyChangableList2(2).KeyName = "Key 4" : KeyChangableList2(2).KeyIndex = 2
        KeyChangableList2(3).KeyName = "Key 6" : KeyChangableList2(3).KeyIndex = 4
        KeyChangableList2(4).KeyName = "Key Left" : KeyChangableList2(4).KeyIndex = 5
        KeyChangableList2(5).KeyName = "Key Right" : KeyChangableList2(5).KeyIndex = 8

        KeyChangableList3(0).KeyName = "Key 2" : KeyChangableList3(0).KeyIndex = 0
        KeyChangableList3(1).KeyName = "Key 3" : KeyChangableList3(1).KeyIndex = 1
        KeyChangableList3(2).KeyName = "Key 4" : KeyChangableList3(2).KeyIndex = 2
        KeyChangableList3(3).KeyName = "Key 6" : KeyChangableList3(3).KeyIndex = 4
        KeyChangableList3(4).KeyName = "Key Left" : KeyChangableList3(4).KeyIndex = 5
        KeyChangableList3(5).KeyName = "Key Right" : KeyChangableList3(5).KeyIndex = 8

    End Sub

    Private Sub frmSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        ' The key tables are filled before radLayer1 is checked, so the layer handler finds them
        ' ready.
        SetKeyChangable()

        ' Windows virtual-key codes; the list order, not the code order, sets the cboVKey item
        ' order.
        KeyCodeList(0).value = &H8 : KeyCodeList(0).name = "Backspace"
        KeyCodeList(1).value = &H9 : KeyCodeList(1).name = "Tab"
        KeyCodeList(2).value = &HD : KeyCodeList(2).name = "Enter"
        KeyCodeList(3).value = &H14 : KeyCodeList(3).name = "CapLock"
        KeyCodeList(4).value = &H1B : KeyCodeList(4).name = "ESC"
        KeyCodeList(5).value = &H21 : KeyCodeList(5).name = "PageUp"
        KeyCodeList(6).value = &H22 : KeyCodeList(6).name = "PageDown"
        KeyCodeList(7).value = &H90 : KeyCodeList(7).name = "NumLock"
        KeyCodeList(8).value = &H2D : KeyCodeList(8).name = "Insert"
        KeyCodeList(9).value = &H2E : KeyCodeList(9).name = "Delete"
        KeyCodeList(10).value = &H70 : KeyCodeList(10).name = "F1"
        KeyCodeList(11).value = &H71 : KeyCodeList(11).name = "F2"
        KeyCodeList(12).value = &H72 : KeyCodeList(12).name = "F3"
        KeyCodeList(13).value = &H73 : KeyCodeList(13).name = "F4"
        KeyCodeList(14).value = &H74 : KeyCodeList(14).name = "F5"
        KeyCodeList(15).value = &H75 : KeyCodeList(15).name = "F6"
        KeyCodeList(16).value = &H76 : KeyCodeList(16).name = "F7"
        KeyCodeList(17).value = &H77 : KeyCodeList(17).name = "F8"
        KeyCodeList(18).value = &H78 : KeyCodeList(18).name = "F9"
        KeyCodeList(19).value = &H79 : KeyCodeList(19).name = "F10"
        KeyCodeList(20).value = &H7A : KeyCodeList(20).name = "F11"
        KeyCodeList(21).value = &H7B : KeyCodeList(21).name = "F12"
        KeyCodeList(22).value = &H91 : KeyCodeList(22).name = "ScrollLock"
        KeyCodeList(23).value = &HA2 : KeyCodeList(23).name = "Ctrl"
        KeyCodeList(24).value = &HA4 : KeyCodeList(24).name = "Alt"
        KeyCodeList(25).value = &H26 : KeyCodeList(25).name = "Up"
        KeyCodeList(26).value = &H28 : KeyCodeList(26).name = "Down"
        KeyCodeList(27).value = &H25 : KeyCodeList(27).name = "Left"
        KeyCodeList(28).value = &H27 : KeyCodeList(28).name = "Right"

        cboVKey.Items.Clear()
        For i = 0 To MAX_VIRTUAL_KEY
            ' CStr gives the decimal code, so an entry reads like "112 - F1" for &H70.
            cboVKey.Items.Add(CStr(KeyCodeList(i).value) & " - " & KeyCodeList(i).name)
        Next

        radLayer1.Checked = True

    End Sub


    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged

        ' Index 1 (virtual key) clears and disables the application fields, and index 0
        ' (application) clears the virtual-key choice; -1 changes nothing.
        If cboType.SelectedIndex = 1 Then

            txtAppPath.Text = ""
            txtAppPara.Text = ""

            txtAppPath.Enabled = False
            cmdBrowse.Enabled = False
            txtAppPara.Enabled = False

        ElseIf cboType.SelectedIndex = 0 Then

            cboVKey.SelectedIndex = -1

            txtAppPath.Enabled = True
            cmdBrowse.Enabled = True
            txtAppPara.Enabled = True

        End If

    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        ' On Cancel the typed path stays.
        If diaOpen.ShowDialog() = DialogResult.OK Then txtAppPath.Text = diaOpen.FileName
    End Sub

    ''' <summary>
    ''' One handler serves all three layer buttons and runs for the button being unchecked as well
    ''' as the one being checked; each run rebuilds cboKey from the sender's Tag, which must be 1, 2
    ''' or 3.
    ''' </summary>
    Private Sub radLayer1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles radLayer1.CheckedChanged, radLayer2.CheckedChanged, radLayer3.CheckedChanged
        Dim ssender As System.Windows.Forms.RadioButton = sender
        Dim i As Integer

        If ssender.Checked = False Then
            ssender.BackColor = Color.Beige
        Else
            ssender.BackColor = Color.Gold
            ' Under Option Strict Off the Tag object is converted to Integer implicitly.
            SelectLayer = ssender.Tag
        End If

        cboKey.Items.Clear()

        Select Case CInt(ssender.Tag)

            Case 1
                For i = 0 To MAX_KEY_CHANGABLE_1 - 1
                    cboKey.Items.Add(KeyChangableList1(i).KeyName)
                Next
            Case 2
                For i = 0 To MAX_KEY_CHANGABLE_2 - 1
                    cboKey.Items.Add(KeyChangableList2(i).KeyName)
                Next
            Case 3
                For i = 0 To MAX_KEY_CHANGABLE_3 - 1
                    cboKey.Items.Add(KeyChangableList3(i).KeyName)
                Next
        End Select

        ' Setting cboKey to -1 makes the key handler exit early, and cboType at -1 matches neither
        ' branch of its handler; the description text is not cleared here.
        cboKey.SelectedIndex = -1
        cboType.SelectedIndex = -1
        cboVKey.SelectedIndex = -1
        txtAppPath.Text = ""
        txtAppPara.Text = ""

    End Sub

    Private Sub cboKey_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboKey.SelectedIndexChanged

        ' Reached when a layer change clears the list.
        If cboKey.SelectedIndex = -1 Then Exit Sub

        Select Case SelectLayer

            Case 1
                ' Example: "Key 4" on layer 2 has KeyIndex 2, so the record comes from m_KeySet(2,
                ' 4).
                tmpKeySet = g_KeySet.m_KeySet(SelectLayer, KeyChangableList1(cboKey.SelectedIndex).KeyIndex + 2)
            Case 2
                tmpKeySet = g_KeySet.m_KeySet(SelectLayer, KeyChangableList2(cboKey.SelectedIndex).KeyIndex + 2)
            Case 3
                tmpKeySet = g_KeySet.m_KeySet(SelectLayer, KeyChangableList3(cboKey.SelectedIndex).KeyIndex + 2)

        End Select

        ' Setting cboType fires its handler, which may clear the path fields or the virtual-key
        ' choice, so the type is set first and the lines below then restore those values.
        If tmpKeySet.KeyType <> 0 Then
            ' KeyType 1 maps to "Execute Application" (index 0) and 2 maps to "Virtual Key" (index
            ' 1). KeyType 0 shows no type.
            cboType.SelectedIndex = tmpKeySet.KeyType - 1
        Else
            cboType.SelectedIndex = -1
        End If

        Dim i As Integer
        ' There is no early exit, so if several entries share a value, the last match is selected.
        ' With no match, no virtual key is selected.
        cboVKey.SelectedIndex = -1
        For i = 0 To MAX_VIRTUAL_KEY
            If tmpKeySet.KeyValue = KeyCodeList(i).value Then
                cboVKey.SelectedIndex = i
            End If
        Next

        ' In VB, comparing a String with Nothing treats Nothing as an empty string, so both
        ' Nothing and "" take the Else branch.
        If tmpKeySet.AppPath <> Nothing Then
            txtAppPath.Text = tmpKeySet.AppPath.Trim
        Else
            txtAppPath.Text = ""
        End If

        If tmpKeySet.AppPara <> Nothing Then
            txtAppPara.Text = tmpKeySet.AppPara.Trim
        Else
            txtAppPara.Text = ""
        End If

        If tmpKeySet.Description <> Nothing Then
            txtDesciption.Text = tmpKeySet.Description.Trim
        Else
            txtDesciption.Text = ""
        End If

    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' Without a selected key there is no slot to write to.
        If cboKey.SelectedIndex = -1 Then Exit Sub

        ' With no type chosen, the KeyType already in the record is kept.
        If cboType.SelectedIndex <> -1 Then
            tmpKeySet.KeyType = cboType.SelectedIndex + 1
        End If

        ' Type 1 keeps the path and parameters and zeroes KeyValue. Any other type, including 0,
        ' keeps the chosen virtual key (or the old KeyValue if none is chosen) and blanks the path
        ' fields.
        If tmpKeySet.KeyType = 1 Then
            tmpKeySet.AppPath = txtAppPath.Text.Trim
            tmpKeySet.AppPara = txtAppPara.Text.Trim
            tmpKeySet.KeyValue = 0
        Else
            If cboVKey.SelectedIndex <> -1 Then
                tmpKeySet.KeyValue = KeyCodeList(cboVKey.SelectedIndex).value
            End If
            tmpKeySet.AppPath = ""
            tmpKeySet.AppPara = ""
        End If

        tmpKeySet.Description = txtDesciption.Text.Trim

        ' SelectLayer and cboKey are unchanged since the record was read, because a layer change
        ' clears cboKey, so this writes to the same slot.
        Select Case SelectLayer

            Case 1
                g_KeySet.m_KeySet(SelectLayer, KeyChangableList1(cboKey.SelectedIndex).KeyIndex + 2) = tmpKeySet
            Case 2
                g_KeySet.m_KeySet(SelectLayer, KeyChangableList2(cboKey.SelectedIndex).KeyIndex + 2) = tmpKeySet
            Case 3
                g_KeySet.m_KeySet(SelectLayer, KeyChangableList3(cboKey.SelectedIndex).KeyIndex + 2) = tmpKeySet

        End Select

    End Sub


    ''' <summary>
    ''' Every binding in g_KeySet is written on close, whether or not Save was pressed; edits left
    ''' only in the controls are not included.
    ''' </summary>
    Private Sub frmSetting_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        g_KeySet.SaveKeyData(VB6.GetPath & "\KeySet.set")

        GC.Collect()

    End Sub

    ''' <summary>
    ''' Only g_KeySet is reloaded; the controls keep their old values until a key is picked again.
    ''' </summary>
    Private Sub cmdDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefault.Click
        g_KeySet.LoadKeyData(VB6.GetPath & "\Default.set")
    End Sub
End Class
