Imports ESRI.ArcGIS.Carto
Imports ESRI.ArcGIS.Geodatabase

Namespace GISCode.GP.DataManagement
''' <summary>
''' Data management tools run through the geoprocessor, in the manner of the Analysis module: the
''' arguments are checked, the tool runs, and on failure its parameters and messages go with the
''' exception.
''' </summary>
Public Module DataManagement

    ''' <summary>
    ''' Makes a layer of a feature class (or of a shapefile given by its path) and returns it.
    ''' </summary>
    Public Function MakeFeatureLayer(ByVal inFeatures As Object, ByVal sLayerName As String) As IFeatureLayer
        If inFeatures Is Nothing OrElse (TypeOf inFeatures Is String AndAlso String.IsNullOrEmpty(inFeatures)) Then
            Throw New Exception("Invalid or null input features")
        End If

        If String.IsNullOrEmpty(sLayerName) Then
            Throw New Exception("Invalid or null layer name")
        End If

        Dim pMakeLayer As New ESRI.ArcGIS.DataManagementTools.MakeFeatureLayer
        pMakeLayer.in_features = inFeatures
        pMakeLayer.out_layer = sLayerName
        ToolRunner.Run(pMakeLayer, Nothing, Nothing)

        Dim pLayer As IFeatureLayer = New FeatureLayer
        pLayer.FeatureClass = If(TypeOf inFeatures Is IFeatureClass, inFeatures, New GISDataStructures.VectorDataSource(inFeatures).FeatureClass)
        pLayer.Name = sLayerName
        Return pLayer
    End Function

    ''' <summary>Selects the features of a layer (or of the layer named) that meet the where clause.</summary>
    Public Sub SelectLayerByAttribute(ByVal inLayer As Object, ByVal sWhereClause As String, ByVal sSelectionType As String)
        If inLayer Is Nothing Then
            Throw New Exception("Invalid or null layer")
        End If

        If String.IsNullOrEmpty(sSelectionType) Then
            Throw New Exception("Invalid or null selection type")
        End If

        Dim pSelect As New ESRI.ArcGIS.DataManagementTools.SelectLayerByAttribute
        pSelect.in_layer_or_view = inLayer
        pSelect.selection_type = sSelectionType
        pSelect.where_clause = sWhereClause
        ToolRunner.Run(pSelect, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Sets a field of the selected features of a layer (or of a feature class given by its path)
    ''' from an expression in "VB" or "PYTHON".
    ''' </summary>
    Public Sub CalculateField_management(ByVal inTable As Object, ByVal sField As String, ByVal sExpression As String, ByVal sExpressionType As String, ByVal sCodeBlock As String)
        If inTable Is Nothing Then
            Throw New Exception("Invalid or null input table")
        End If

        If String.IsNullOrEmpty(sField) Then
            Throw New Exception("Invalid or null field")
        End If

        If String.IsNullOrEmpty(sExpression) Then
            Throw New Exception("Invalid or null expression")
        End If

        Dim pCalculate As New ESRI.ArcGIS.DataManagementTools.CalculateField
        pCalculate.in_table = inTable
        pCalculate.field = sField
        pCalculate.expression = sExpression
        pCalculate.expression_type = sExpressionType
        pCalculate.code_block = sCodeBlock
        ToolRunner.Run(pCalculate, Nothing, Nothing)
    End Sub

    ''' <summary>Adds a field of a type such as "TEXT" to a feature class given by its path.</summary>
    Public Sub AddField(ByVal sFeatureClass As String, ByVal sField As String, ByVal sFieldType As String)
        If String.IsNullOrEmpty(sFeatureClass) Then
            Throw New Exception("Invalid or null feature class")
        End If

        If String.IsNullOrEmpty(sField) Then
            Throw New Exception("Invalid or null field")
        End If

        If String.IsNullOrEmpty(sFieldType) Then
            Throw New Exception("Invalid or null field type")
        End If

        Dim pAddField As New ESRI.ArcGIS.DataManagementTools.AddField
        pAddField.in_table = sFeatureClass
        pAddField.field_name = sField
        pAddField.field_type = sFieldType
        ToolRunner.Run(pAddField, Nothing, Nothing)
    End Sub

End Module
End Namespace
