' Edits two key bindings held in the shared g_KeySet table, at slots (3,7) and (3,10). On load it
' fills a fixed table of key codes and names, lists it in both key combo boxes, then LoadDefault
' copies the two stored entries into tmpKeySet1 and tmpKeySet2 and shows them. A binding of type 1
' runs an application with a path and parameters; any other type sends the chosen key code. Save
' writes the control values back into g_KeySet, and closing the form writes the whole table to
' KeySet.set under GetPath.
Option Strict Off
Option Explicit On 
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class frmSettingNew

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    ''' <summary>
    ''' Working copies of entries (3,7) and (3,10), filled in LoadDefault and written back in
    ''' cmdSave_Click, so Save keeps any field the form leaves untouched, such as KeyValue when no
    ''' key is selected.
    ''' </summary>
    Private tmpKeySet1 As clsKetSet.strcKeySet
    Private tmpKeySet2 As clsKetSet.strcKeySet

	''' <summary>
	''' Highest index, not a count: KeyCodeList holds 29 entries, 0 to 28, and every loop runs 0 To
	''' MAX_VIRTUAL_KEY inclusive.
	''' </summary>
	Const MAX_VIRTUAL_KEY As Integer = 28
	Public Structure stVirtualKey
		Dim value As Integer
		Dim name As String
	End Structure
	Private KeyCodeList(MAX_VIRTUAL_KEY) As stVirtualKey

    ''' <summary>
    ''' Combo index i always maps to KeyCodeList(i), and LoadDefault and Save rely on that mapping,
    ''' so the table must be filled before the combos are loaded and LoadDefault runs.
    ''' </summary>
    Private Sub frmSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

		KeyCodeList(0).value = 8
		KeyCodeList(0).name = "Backspace"
		KeyCodeList(1).value = 9
		KeyCodeList(1).name = "Tab"
		KeyCodeList(2).value = 13
		KeyCodeList(2).name = "Enter"
		KeyCodeList(3).value = 20
		KeyCodeList(3).name = "CapLock"
		KeyCodeList(4).value = 27
		KeyCodeList(4).name = "ESC"

		KeyCodeList(5).value = 33
		KeyCodeList(5).name = "PageUp"
		KeyCodeList(6).value = 34
		KeyCodeList(6).name = "PageDown"
		KeyCodeList(7).value = 144
		KeyCodeList(7).name = "NumLock"
		KeyCodeList(8).value = 45
		KeyCodeList(8).name = "Insert"
		KeyCodeList(9).value = 46
		KeyCodeList(9).name = "Delete"

		KeyCodeList(10).value = 112
		KeyCodeList(10).name = "F1"
		KeyCodeList(11).value = 113
		KeyCodeList(11).name = "F2"
		KeyCodeList(12).value = 114
		KeyCodeList(12).name = "F3"
		KeyCodeList(13).value = 115
		KeyCodeList(13).name = "F4"
		KeyCodeList(14).value = 116
		KeyCodeList(14).name = "F5"
		KeyCodeList(15).value = 117
		KeyCodeList(15).name = "F6"

		KeyCodeList(16).value = 118
		KeyCodeList(16).name = "F7"
		KeyCodeList(17).value = 119
		KeyCodeList(17).name = "F8"
		KeyCodeList(18).value = 120
		KeyCodeList(18).name = "F9"
		KeyCodeList(19).value = 121
		KeyCodeList(19).name = "F10"
		KeyCodeList(20).value = 122
		KeyCodeList(20).name = "F11"
		KeyCodeList(21).value = 123
		KeyCodeList(21).name = "F12"
		KeyCodeList(22).value = 145
		KeyCodeList(22).name = "ScrollLock"

		'Control Code

		KeyCodeList(23).value = &HA2
		KeyCodeList(23).name = "Ctrl"
		KeyCodeList(24).value = &HA4
		KeyCodeList(24).name = "Alt"

		'Moving Code
		KeyCodeList(25).value = 38
		KeyCodeList(25).name = "Up"
		KeyCodeList(26).value = 40
		KeyCodeList(26).name = "Down"
		KeyCodeList(27).value = 37
		KeyCodeList(27).name = "Left"
		' The last entry is written through the constant so the table ends exactly at its upper
		' bound.
		KeyCodeList(MAX_VIRTUAL_KEY).value = 39
		KeyCodeList(MAX_VIRTUAL_KEY).name = "Right"

        cboVKey1.Items.Clear()
        cboVKey2.Items.Clear()

		Dim i As Integer

        For i = 0 To MAX_VIRTUAL_KEY
            cboVKey1.Items.Add(CStr(KeyCodeList(i).value) & " - " & KeyCodeList(i).name)
            cboVKey2.Items.Add(CStr(KeyCodeList(i).value) & " - " & KeyCodeList(i).name)
        Next

        ' Default choice only; LoadDefault may replace it with the stored key.
        cboVKey1.SelectedIndex = 0
        cboVKey2.SelectedIndex = 0

        LoadDefault()
    End Sub

    ''' <summary>
    ''' Index 1 (stored KeyType 2) is key mode, so the application fields are cleared and disabled;
    ''' index 0 (KeyType 1, run application) clears the key choice and enables them.
    ''' </summary>
    Private Sub cboType1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType1.SelectedIndexChanged
        If cboType1.SelectedIndex = 1 Then
            txtAppPath1.Text = ""
            txtAppPara1.Text = ""
            txtAppPath1.Enabled = False
            cmdBrowse1.Enabled = False
            txtAppPara1.Enabled = False
        ElseIf cboType1.SelectedIndex = 0 Then
            cboVKey1.SelectedIndex = -1
            txtAppPath1.Enabled = True
            cmdBrowse1.Enabled = True
            txtAppPara1.Enabled = True
        End If
    End Sub

    Private Sub cboType2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType2.SelectedIndexChanged
        If cboType2.SelectedIndex = 1 Then
            txtAppPath2.Text = ""
            txtAppPara2.Text = ""
            txtAppPath2.Enabled = False
            cmdBrowse2.Enabled = False
            txtAppPara2.Enabled = False
        ElseIf cboType2.SelectedIndex = 0 Then
            cboVKey2.SelectedIndex = -1
            txtAppPath2.Enabled = True
            cmdBrowse2.Enabled = True
            txtAppPara2.Enabled = True
        End If
    End Sub

    Private Sub LoadDefault()
        Dim i As Integer
        tmpKeySet1 = g_KeySet.m_KeySet(3, 7)

        ' KeyType 0 leaves the type combo as it is; otherwise index is KeyType - 1, so KeyType 2
        ' selects index 1. Setting it fires cboType1_SelectedIndexChanged, which can clear the key
        ' or text fields, so this must come before they are filled below.
        If tmpKeySet1.KeyType <> 0 Then
            cboType1.SelectedIndex = tmpKeySet1.KeyType - 1
        End If

        ' Linear search by code; if no entry matches, such as KeyValue 0 for an application
        ' binding, the combo keeps whatever selection it had.
        For i = 0 To MAX_VIRTUAL_KEY
            If tmpKeySet1.KeyValue = KeyCodeList(i).value Then
                cboVKey1.SelectedIndex = i
            End If
        Next

        ' In VB a string compared = Nothing is also true when empty, so both Nothing and "" reach
        ' the Else branch.
        If Not tmpKeySet1.AppPath = Nothing Then
            txtAppPath1.Text = tmpKeySet1.AppPath.Trim
        Else
            txtAppPath1.Text = ""
        End If

        If Not tmpKeySet1.AppPara = Nothing Then
            txtAppPara1.Text = tmpKeySet1.AppPara.Trim
        Else
            txtAppPara1.Text = ""
        End If

        If Not tmpKeySet1.Description = Nothing Then
            txtDesciption1.Text = tmpKeySet1.Description.Trim
        Else
            txtDesciption1.Text = ""
        End If

        ' Same steps as above for the second slot, ending in the second set of controls.
        tmpKeySet2 = g_KeySet.m_KeySet(3, 10)

        If tmpKeySet2.KeyType <> 0 Then
            cboType2.SelectedIndex = tmpKeySet2.KeyType - 1
        End If

        For i = 0 To MAX_VIRTUAL_KEY
            If tmpKeySet2.KeyValue = KeyCodeList(i).value Then
                cboVKey2.SelectedIndex = i
            End If
        Next

        If Not tmpKeySet2.AppPath = Nothing Then
            txtAppPath2.Text = tmpKeySet2.AppPath.Trim
        Else
            txtAppPath2.Text = ""
        End If

        If Not tmpKeySet2.AppPara = Nothing Then
            txtAppPara2.Text = tmpKeySet2.AppPara.Trim
        Else
            txtAppPara2.Text = ""
        End If

        If Not tmpKeySet2.Description = Nothing Then
            txtDesciption2.Text = tmpKeySet2.Description.Trim
        Else
            txtDesciption2.Text = ""
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' -1 means nothing is selected and keeps the stored KeyType; index 0 stores 1 and index 1
        ' stores 2.
        If Not cboType1.SelectedIndex = -1 Then
            tmpKeySet1.KeyType = cboType1.SelectedIndex + 1
        End If

        ' Any type other than 1, including 0 from an entry never set, takes the key branch and
        ' blanks path and parameters.
        If tmpKeySet1.KeyType = 1 Then  'Execute Application
            tmpKeySet1.AppPath = txtAppPath1.Text.Trim
            tmpKeySet1.AppPara = txtAppPara1.Text.Trim
            tmpKeySet1.KeyValue = 0  'Virtual Key
        Else  'Virsual Key
            ' With no key selected, the earlier KeyValue from LoadDefault stays.
            If Not cboVKey1.SelectedIndex = -1 Then
                tmpKeySet1.KeyValue = KeyCodeList(cboVKey1.SelectedIndex).value
            End If
            tmpKeySet1.AppPath = ""
            tmpKeySet1.AppPara = ""
        End If

        tmpKeySet1.Description = txtDesciption1.Text.Trim
        ' The structure is written into the shared table only; nothing reaches disk until the form
        ' closes.
        g_KeySet.m_KeySet(3, 7) = tmpKeySet1

        If Not cboType2.SelectedIndex = -1 Then
            tmpKeySet2.KeyType = cboType2.SelectedIndex + 1
        End If

        If tmpKeySet2.KeyType = 1 Then  'Execute Application
            tmpKeySet2.AppPath = txtAppPath2.Text.Trim
            tmpKeySet2.AppPara = txtAppPara2.Text.Trim
            tmpKeySet2.KeyValue = 0  'Virtual Key
        Else  'Virsual Key
            If Not cboVKey2.SelectedIndex = -1 Then
                tmpKeySet2.KeyValue = KeyCodeList(cboVKey2.SelectedIndex).value
            End If
            tmpKeySet2.AppPath = ""
            tmpKeySet2.AppPara = ""
        End If

        tmpKeySet2.Description = txtDesciption2.Text.Trim
        g_KeySet.m_KeySet(3, 10) = tmpKeySet2
    End Sub

    ''' <summary>
    ''' Cancel leaves the current path text unchanged.
    ''' </summary>
    Private Sub cmdBrowse1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse1.Click
        If diaOpen.ShowDialog() = DialogResult.OK Then txtAppPath1.Text = diaOpen.FileName
    End Sub

    Private Sub cmdBrowse2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse2.Click
        If diaOpen.ShowDialog() = DialogResult.OK Then txtAppPath2.Text = diaOpen.FileName
    End Sub

    ''' <summary>
    ''' Runs on every close, so the file holds whatever g_KeySet contains; edits in the controls
    ''' that were never saved are lost.
    ''' </summary>
    Private Sub frmSettingNew_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        g_KeySet.SaveKeyData(GetPath & "\KeySet.set")
    End Sub

End Class
