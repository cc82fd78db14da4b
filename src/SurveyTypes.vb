''' <summary>
''' The survey methods and the default error of each, read from SurveyTypes.xml beside the add-in.
''' </summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategory("code"), _
 Global.System.Xml.Serialization.XmlRoot("SurveyTypes")> _
Partial Public Class SurveyTypes
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The only table of the set; the constructor adds it to Tables so that reading XML into the
    ''' set can fill it.
    ''' </summary>
    Private tableSurveyTypes As _SurveyTypesDataTable

    Public Sub New()
        MyBase.New()
        ' The set and table are both named "SurveyTypes", matching XML whose SurveyTypes root
        ' holds SurveyTypes elements, each read as one row under the usual DataSet XML rules.
        Me.DataSetName = "SurveyTypes"
        Me.tableSurveyTypes = New _SurveyTypesDataTable()
        MyBase.Tables.Add(Me.tableSurveyTypes)
    End Sub

    Public ReadOnly Property _SurveyTypes() As _SurveyTypesDataTable
        Get
            Return Me.tableSurveyTypes
        End Get
    End Property

    Partial Public Class _SurveyTypesDataTable
        Inherits Global.System.Data.TypedTableBase(Of SurveyTypesRow)

        Public Sub New()
            MyBase.New()
            Me.TableName = "SurveyTypes"
            Me.Columns.Add("Name", GetType(String))
            ' Error is kept as text, so a caller needing a number must parse it.
            Me.Columns.Add("Error", GetType(String))
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New _SurveyTypesDataTable()
        End Function

        ''' <summary>
        ''' Through this override, rows made by NewRow or while reading XML come out as
        ''' SurveyTypesRow, which the For Each casts in SurveyLibraryForm rely on.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New SurveyTypesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(SurveyTypesRow)
        End Function
    End Class

    Partial Public Class SurveyTypesRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property Name() As String
            Get
                ' A missing value is DBNull, and CType of DBNull to String throws
                ' InvalidCastException; the same holds for _Error.
                Return CType(Me("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property _Error() As String
            Get
                Return CType(Me("Error"), String)
            End Get
            Set(ByVal value As String)
                Me("Error") = value
            End Set
        End Property
    End Class

End Class
