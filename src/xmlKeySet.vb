Option Strict Off
Option Explicit On

''' <summary>
''' The key file's typed DataSet: one KeyData row a slot, layer and key 1-based.
''' </summary>
Public Class xmlKeySet
    Inherits DataSet

    ''' <summary>
    ''' The constructor adds this table to Tables, so reading and writing the set carries this one
    ''' table; ReadOnly keeps the field on that same table.
    ''' </summary>
    Public ReadOnly KeyData As New KeyDataDataTable

    Public Sub New()
        ' The set's name is the root element of its XML, which is why a key file starts with an
        ' xmlKeySet element.
        DataSetName = "xmlKeySet"
        Tables.Add(KeyData)
    End Sub

    Public Class KeyDataDataTable
        Inherits DataTable

        Public Sub New()
            ' The table's name is the element name of each row in the XML, the KeyData elements
            ' that hold one slot each.
            MyBase.New("KeyData")
            ' Four Integer columns and three String columns; each column name is also the element
            ' name of that value inside a row.
            For Each ColumnName As String In New String() {"m_Layer", "m_KeyIndex", "m_Type", "m_KeyValue"}
                Columns.Add(ColumnName, GetType(Integer))
            Next
            For Each ColumnName As String In New String() {"m_AppPath", "m_AppPara", "m_Description"}
                Columns.Add(ColumnName, GetType(String))
            Next
        End Sub

        ''' <summary>
        ''' NewRow builds the row through NewRowFromBuilder below, so the row it gives back is a
        ''' KeyDataRow and the implicit narrowing cast under Option Strict Off holds.
        ''' </summary>
        Public Function NewKeyDataRow() As KeyDataRow
            Return NewRow()
        End Function

        ''' <summary>
        ''' Rows.Add throws for a row that already belongs to this table or to another one.
        ''' </summary>
        Public Sub AddKeyDataRow(ByVal row As KeyDataRow)
            Rows.Add(row)
        End Sub

        ''' <summary>
        ''' The DataTable calls this for every new row, including rows it reads from XML, so each
        ''' row of the table is a KeyDataRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New KeyDataRow(builder)
        End Function

        ''' <summary>
        ''' Tells the DataTable which row class NewRowFromBuilder builds.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(KeyDataRow)
        End Function
    End Class

    ''' <summary>
    ''' A column left out of the file reads as DBNull: its Is...Null tells so, and its property
    ''' then throws.
    ''' </summary>
    Public Class KeyDataRow
        Inherits DataRow

        Friend Sub New(ByVal builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Unlike the other four columns, m_Layer, m_KeyIndex and m_Type have no Is...Null test
        ''' beside them.
        ''' </summary>
        Public Property m_Layer() As Integer
            Get
                Return Me("m_Layer")
            End Get
            Set(ByVal value As Integer)
                Me("m_Layer") = value
            End Set
        End Property

        Public Property m_KeyIndex() As Integer
            Get
                Return Me("m_KeyIndex")
            End Get
            Set(ByVal value As Integer)
                Me("m_KeyIndex") = value
            End Set
        End Property

        Public Property m_Type() As Integer
            Get
                Return Me("m_Type")
            End Get
            Set(ByVal value As Integer)
                Me("m_Type") = value
            End Set
        End Property

        Public Property m_KeyValue() As Integer
            Get
                Return Me("m_KeyValue")
            End Get
            Set(ByVal value As Integer)
                Me("m_KeyValue") = value
            End Set
        End Property

        Public Property m_AppPath() As String
            Get
                Return Me("m_AppPath")
            End Get
            Set(ByVal value As String)
                Me("m_AppPath") = value
            End Set
        End Property

        Public Property m_AppPara() As String
            Get
                Return Me("m_AppPara")
            End Get
            Set(ByVal value As String)
                Me("m_AppPara") = value
            End Set
        End Property

        Public Property m_Description() As String
            Get
                Return Me("m_Description")
            End Get
            Set(ByVal value As String)
                Me("m_Description") = value
            End Set
        End Property

        ''' <summary>
        ''' True when the row's XML had no m_KeyValue element, as a key file written by hand may
        ''' leave it out.
        ''' </summary>
        Public Function Ism_KeyValueNull() As Boolean
            Return IsNull("m_KeyValue")
        End Function

        Public Function Ism_AppPathNull() As Boolean
            Return IsNull("m_AppPath")
        End Function

        Public Function Ism_AppParaNull() As Boolean
            Return IsNull("m_AppPara")
        End Function

        Public Function Ism_DescriptionNull() As Boolean
            Return IsNull("m_Description")
        End Function
    End Class
End Class
