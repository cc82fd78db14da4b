Imports GCDPluggin.GISCode.GISDataStructures

Namespace GISCode.GCD.BudgetSegregation
''' <summary>
''' The budget of a DoD segregated by the classes of a mask: for each value of the mask field, the
''' areas and volumes of erosion and deposition of the DoD inside the polygons of that class.
''' </summary>
Public Class BudgetClass

    Public Property MaskFilename() As String
    ''' <summary>The mask polygon shapefile.</summary>
    Public Property Mask() As String
    ''' <summary>The field of the mask that holds the class.</summary>
    Public Property Field() As String
    Public Property DoDName() As String
    Public Property NewSurveyName() As String
    Public Property OldSurveyName() As String
    ''' <summary>The DoD raster to segregate.</summary>
    Public Property DODSource() As String
    Public Property RawHistSource() As String

    ''' <summary>
    ''' Writes the budget of each class to BudgetSegregation.csv in the output folder and, as class
    ''' elements inside the element the caller has opened, to the results.
    ''' </summary>
    Public Sub CalculateBudget(ByVal sTemplatesFolder As String, ByVal sOutputFolder As String, ByVal nChartWidth As Integer, ByVal nChartHeight As Integer, ByVal xmlResults As Xml.XmlTextWriter)
        Dim gMask As New PolygonDataSource(Mask)
        Dim nField As Integer = gMask.FindField(Field)
        If nField < 0 Then
            Dim ex As New Exception("The budget segregation mask has no such field.")
            ex.Data("Mask") = Mask
            ex.Data("Field") = Field
            Throw ex
        End If
        Dim lClasses As New List(Of String)
        Dim pCursor As ESRI.ArcGIS.Geodatabase.IFeatureCursor = gMask.FeatureClass.Search(Nothing, False)
        Dim pFeature As ESRI.ArcGIS.Geodatabase.IFeature = pCursor.NextFeature
        Do Until pFeature Is Nothing
            Dim sClass As String = Convert.ToString(pFeature.Value(nField))
            If Not IsDBNull(pFeature.Value(nField)) AndAlso Not lClasses.Contains(sClass) Then lClasses.Add(sClass)
            pFeature = pCursor.NextFeature
        Loop

        Dim gDoD As New RasterGDAL(DODSource, -1, "")
        Dim dod As Double() = gDoD.ReadValues()
        Dim classOfCell As Integer() = gDoD.RasterizePolygons(Mask, Field, lClasses)
        Dim fCellArea As Double = gDoD.CellSize * gDoD.CellSize

        xmlResults.WriteAttributeString("dod", DoDName)
        xmlResults.WriteAttributeString("new_survey", NewSurveyName)
        xmlResults.WriteAttributeString("old_survey", OldSurveyName)
        Using sw As New IO.StreamWriter(IO.Path.Combine(sOutputFolder, "BudgetSegregation.csv"))
            sw.WriteLine("Class,Area Erosion,Area Deposition,Volume Erosion,Volume Deposition")
            For n As Integer = 0 To lClasses.Count - 1
                Dim totals(3) As Double
                For i As Integer = 0 To dod.Length - 1
                    If classOfCell(i) <> n + 1 OrElse Double.IsNaN(dod(i)) OrElse dod(i) = 0 Then Continue For
                    Dim nSide As Integer = If(dod(i) < 0, 0, 1)
                    totals(nSide) += fCellArea
                    totals(nSide + 2) += Math.Abs(dod(i)) * fCellArea
                Next
                Dim values As String() = totals.Select(Function(f) f.ToString(Globalization.CultureInfo.InvariantCulture)).ToArray()
                sw.WriteLine("""" & lClasses(n).Replace("""", """""") & """," & String.Join(",", values))
                xmlResults.WriteStartElement("class")
                xmlResults.WriteAttributeString("name", lClasses(n))
                xmlResults.WriteElementString("area_erosion", values(0))
                xmlResults.WriteElementString("area_deposition", values(1))
                xmlResults.WriteElementString("volume_erosion", values(2))
                xmlResults.WriteElementString("volume_deposition", values(3))
                xmlResults.WriteEndElement()
            Next
        End Using
    End Sub

End Class
End Namespace
