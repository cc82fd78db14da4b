''' <summary>
''' The library of fuzzy inference systems (FIS) for error surfaces: each FIS's name and the path of
''' its rule file. It is read from the XML file that My.Settings.FISLibraryXML names.
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategory("code"), _
 Global.System.Xml.Serialization.XmlRoot("FISLibrary")> _
Partial Public Class FISLibrary
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' This is the dataset's only table. It is created and added to Tables in the constructor, so
    ''' it is read and written together with the dataset.
    ''' </summary>
    Private tableFISTable As FISTableDataTable

    Public Sub New()
        MyBase.New()
        ' DataSetName and the table's TableName become the XML element names when the dataset is
        ' read or written as XML: FISLibrary, holding FISTable elements with Name and Path.
        Me.DataSetName = "FISLibrary"
        Me.tableFISTable = New FISTableDataTable()
        MyBase.Tables.Add(Me.tableFISTable)
    End Sub

    Public ReadOnly Property FISTable() As FISTableDataTable
        Get
            Return Me.tableFISTable
        End Get
    End Property

    Partial Public Class FISTableDataTable
        Inherits Global.System.Data.TypedTableBase(Of FISTableRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "FISTable"
            ' The row properties index these columns by name, so the names here and there must
            ' stay the same.
            Me.Columns.Add("Name", GetType(String))
            Me.Columns.Add("Path", GetType(String))
        End Sub

        ''' <summary>
        ''' DataTable.Clone and Copy use this, so copies stay FISTableDataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New FISTableDataTable()
        End Function

        ''' <summary>
        ''' New and loaded rows are created as FISTableRow, which gives them the typed Name and Path
        ''' properties.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New FISTableRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(FISTableRow)
        End Function
    End Class

    Partial Public Class FISTableRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Name() As String
            Get
                Return CType(Me("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property Path() As String
            Get
                Return CType(Me("Path"), String)
            End Get
            Set(ByVal value As String)
                Me("Path") = value
            End Set
        End Property
    End Class

End Class
