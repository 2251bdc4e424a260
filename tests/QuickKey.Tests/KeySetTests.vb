Imports System.IO
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class KeySetTests
    <Fact>
    Public Sub SavedKeyTableLoadsBack()
        Dim file As String = Path.Combine(TestFolder(), "KeySet.set")
        Dim table As New clsKetSet
        ' One slot of each KeyType that runs something, at layer 3 key 10 and layer 1 key 4, so a
        ' value stored at the wrong place would show.
        table.m_KeySet(3, 10) = MarkingSlot(1, "ten")
        table.m_KeySet(3, 10).Description = "Run"
        table.m_KeySet(1, 4).KeyType = 2
        table.m_KeySet(1, 4).KeyValue = &H21
        table.SaveKeyData(file)

        ' Every slot is written, not only the two that were set: three layers of ten keys give 30
        ' KeyData rows.
        Assert.Equal(30, XDocument.Load(file).Root.Elements("KeyData").Count())
        Dim loaded As New clsKetSet
        loaded.LoadKeyData(file)
        For Each slot As Integer() In {New Integer() {3, 10}, New Integer() {1, 4}}
            Dim saved As clsKetSet.strcKeySet = table.m_KeySet(slot(0), slot(1))
            Dim back As clsKetSet.strcKeySet = loaded.m_KeySet(slot(0), slot(1))
            ' Layer and KeyIndex are compared with the slot's own place, so the loaded structure
            ' must carry its position as well as its content.
            Assert.Equal(New Object() {slot(0), slot(1), saved.KeyType, saved.KeyValue, saved.AppPath, saved.AppPara, saved.Description},
                         New Object() {back.Layer, back.KeyIndex, back.KeyType, back.KeyValue, back.AppPath, back.AppPara, back.Description})
        Next
    End Sub

    <Fact>
    Public Sub LoadingClearsWhatTheFileDoesNotHold()
        Dim folder As String = TestFolder()
        Dim table As New clsKetSet
        ' Slot 1,2 gets a full application setting that the file's row, of KeyType 2 with no
        ' AppPath or Description, has to wipe out; slot 2,5 has no row in the file at all.
        table.m_KeySet(1, 2) = MarkingSlot(1, "old")
        table.m_KeySet(1, 2).Description = "old"
        table.m_KeySet(2, 5).KeyType = 1
        File.WriteAllText(Path.Combine(folder, "KeySet.set"), "<xmlKeySet><KeyData><m_Layer>1</m_Layer><m_KeyIndex>2</m_KeyIndex>" &
                          "<m_Type>2</m_Type><m_KeyValue>13</m_KeyValue></KeyData></xmlKeySet>")

        ' A column left out of a row keeps the cleared default, and so does a slot with no row.
        table.LoadKeyData(Path.Combine(folder, "KeySet.set"))
        Assert.Equal(2, table.m_KeySet(1, 2).KeyType)
        Assert.Equal(13, table.m_KeySet(1, 2).KeyValue)
        Assert.Null(table.m_KeySet(1, 2).AppPath)
        Assert.Null(table.m_KeySet(1, 2).Description)
        Assert.Equal(0, table.m_KeySet(2, 5).KeyType)

        ' A missing file leaves every slot empty.
        table.LoadKeyData(Path.Combine(folder, "missing.set"))
        ' Each slot is compared with a fresh structure, so every field, strings included, has to
        ' be back at its default.
        For Each slot As clsKetSet.strcKeySet In table.m_KeySet
            Assert.Equal(New clsKetSet.strcKeySet, slot)
        Next
    End Sub

    <Fact>
    Public Sub SettingDialogSavesTheChosenSlotWhenItCloses()
        ' The dialog works on the global g_KeySet, which the test replaces with an empty table
        ' before building the dialog.
        g_KeySet = New clsKetSet
        Dim dialog As New frmSetting2
        dialog.Show()
        dialog.radLayer2.Checked = True
        ' Index 3 of cboKey ends up as key 6 of layer 2, as the assertions below read it back.
        dialog.cboKey.SelectedIndex = 3
        dialog.cboType.SelectedIndex = 0
        ' An application path typed first, so that switching to a virtual key can be seen to clear
        ' it.
        dialog.txtAppPath.Text = "/bin/true"
        ' Choosing "Virsual Key" clears and disables the application's fields.
        dialog.cboType.SelectedIndex = 1
        Assert.Equal("", dialog.txtAppPath.Text)
        Assert.False(dialog.txtAppPath.Enabled)
        dialog.cboVKey.SelectedIndex = 7
        dialog.txtDesciption.Text = "Num"
        dialog.cmdSave.PerformClick()
        dialog.Close()

        Dim saved As New clsKetSet
        ' The key file is read back from the program's folder into a fresh clsKetSet only after
        ' both Save and Close have run.
        saved.LoadKeyData(Path.Combine(GetPath(), "KeySet.set"))
        ' "Key 6" of layer 2, NumLock.
        Assert.Equal(2, saved.m_KeySet(2, 6).KeyType)
        Assert.Equal(&H90, saved.m_KeySet(2, 6).KeyValue)
        Assert.Equal("Num", saved.m_KeySet(2, 6).Description)
    End Sub

    <Fact>
    Public Sub LoadDefaultReadsTheShippedDefaults()
        g_KeySet = New clsKetSet
        Dim dialog As New frmSetting2
        dialog.Show()
        ' Default fills g_KeySet itself, so the check reads the global table and not a file.
        dialog.cmdDefault.PerformClick()
        dialog.Close()

        ' Key 7 of layer 1 is Left.
        Assert.Equal(2, g_KeySet.m_KeySet(1, 7).KeyType)
        Assert.Equal(&H25, g_KeySet.m_KeySet(1, 7).KeyValue)
    End Sub
End Class
