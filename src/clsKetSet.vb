' Holds a grid of key assignments addressed by layer and key number, and moves it to and from an
' XML file through the typed data set xmlKeySet. LoadKeyData empties the grid, then fills only the
' cells named by the rows in the file. SaveKeyData writes one row for every layer 1 to 3 and key 1
' to 10. Both methods report errors in a message box instead of passing them to the caller.
Imports System
Imports System.IO.FileStream
Imports System.Data
Imports VB = Microsoft.VisualBasic
Public Class clsKetSet
    Public Const MAX_LAYER As Integer = 3
    Public Const MAX_KEY As Integer = 10
    ''' <summary>
    ''' One key's assignment. Layer and KeyIndex repeat the cell's own position in m_KeySet.
    ''' </summary>
    Structure strcKeySet
        Dim Layer As Integer
        Dim KeyIndex As Integer
        Dim KeyType As Integer
        Dim KeyValue As Integer
        Dim AppPath As String
        Dim AppPara As String
        Dim Description As String
    End Structure


    ''' <summary>
    ''' Starts at 1, the first layer that SaveKeyData writes.
    ''' </summary>
    Friend m_CurrentLayer As Integer = 1
    ''' <summary>
    ''' Bounds are inclusive, so this is 4 by 11 cells (indices 0..3 and 0..10). Index 0 of either
    ''' dimension is never written to the file.
    ''' </summary>
    Friend m_KeySet(MAX_LAYER, MAX_KEY) As strcKeySet

    Public Sub LoadKeyData(ByVal KeyDataFile As String)

        Dim RowsCount As Integer
        Dim i As Integer
        Dim KeyDataRow As xmlKeySet.KeyDataRow
        Dim KeyDataDoc As New xmlKeySet

        ' Without this, cells from an earlier load would survive when the new file lacks their
        ' rows.
        Array.Clear(m_KeySet, 0, m_KeySet.Length)

        Dim fi As New System.IO.FileInfo(KeyDataFile)
        ' A missing file leaves every cell at its default: zeros and Nothing strings.
        If fi.Exists Then
            Try
                KeyDataDoc.ReadXml(KeyDataFile, XmlReadMode.IgnoreSchema)
                RowsCount = KeyDataDoc.KeyData.Rows.Count
                For i = 0 To RowsCount - 1
                    KeyDataRow = KeyDataDoc.KeyData.Rows(i)
                    ' The row's layer and index are used directly as array subscripts. A value
                    ' outside 0..3 or 0..10 throws, which is caught below, and rows read before it
                    ' stay loaded.
                    m_KeySet(KeyDataRow.m_Layer, KeyDataRow.m_KeyIndex).Layer = KeyDataRow.m_Layer
                    m_KeySet(KeyDataRow.m_Layer, KeyDataRow.m_KeyIndex).KeyIndex = KeyDataRow.m_KeyIndex
                    m_KeySet(KeyDataRow.m_Layer, KeyDataRow.m_KeyIndex).KeyType = KeyDataRow.m_Type
                    ' Null columns leave the cell's default, or the value from an earlier row with
                    ' the same layer and index.
                    If (Not KeyDataRow.Ism_KeyValueNull) Then
                        m_KeySet(KeyDataRow.m_Layer, KeyDataRow.m_KeyIndex).KeyValue = KeyDataRow.m_KeyValue
                    End If
                    If (Not KeyDataRow.Ism_AppPathNull) Then
                        m_KeySet(KeyDataRow.m_Layer, KeyDataRow.m_KeyIndex).AppPath = KeyDataRow.m_AppPath
                    End If

                    If (Not KeyDataRow.Ism_AppParaNull) Then
                        m_KeySet(KeyDataRow.m_Layer, KeyDataRow.m_KeyIndex).AppPara = KeyDataRow.m_AppPara
                    End If

                    If (Not KeyDataRow.Ism_DescriptionNull) Then
                        m_KeySet(KeyDataRow.m_Layer, KeyDataRow.m_KeyIndex).Description = KeyDataRow.m_Description
                    End If
                Next
                KeyDataDoc.Dispose()
                KeyDataDoc = Nothing
            Catch oException As Exception
                MsgBox("LoadKeySet：" + vbCrLf + oException.Message)
            End Try
        End If
        fi = Nothing
    End Sub

    Public Sub SaveKeyData(ByVal KeyDataFile As String)
        Dim Layer As Integer
        Dim KeyIndex As Integer
        Dim KeySetDoc As New xmlKeySet
        Try

            ' 3 layers times 10 keys gives 30 rows.
            For Layer = 1 To MAX_LAYER
                For KeyIndex = 1 To MAX_KEY
                    Dim NewRowKey As xmlKeySet.KeyDataRow = KeySetDoc.KeyData.NewKeyDataRow
                    NewRowKey.m_Layer = Layer
                    NewRowKey.m_KeyIndex = KeyIndex
                    NewRowKey.m_Type = m_KeySet(Layer, KeyIndex).KeyType
                    NewRowKey.m_KeyValue = m_KeySet(Layer, KeyIndex).KeyValue
                    NewRowKey.m_AppPath = m_KeySet(Layer, KeyIndex).AppPath
                    NewRowKey.m_AppPara = m_KeySet(Layer, KeyIndex).AppPara
                    NewRowKey.m_Description = m_KeySet(Layer, KeyIndex).Description
                    KeySetDoc.KeyData.AddKeyDataRow(NewRowKey)
                Next
            Next
            ' Writes data only, which matches the IgnoreSchema read in LoadKeyData.
            KeySetDoc.WriteXml(KeyDataFile, XmlWriteMode.IgnoreSchema)
            KeySetDoc.Dispose()
            KeySetDoc = Nothing
        Catch oException As Exception
            MsgBox("SaveFuncMap：" + vbCrLf + oException.Message)
        End Try
    End Sub

    Public Sub New()
        Array.Clear(m_KeySet, 0, m_KeySet.Length - 1)
    End Sub
End Class
