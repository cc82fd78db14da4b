Imports ESRI.ArcGIS.Geoprocessor
Imports GCDPluggin.GISCode
Imports GCDPluggin.GISCode.GISDataStructures
Imports GCDPluggin.GISCode.GCD.Concurrency

<TestFixture>
Public Class GISTests

    <Test>
    Public Sub OrthogonalExtentSnapsOutwardOnTheRoundedCellSize()
        ' The arguments come back changed, so they are passed by reference. The cell size is
        ' rounded to three decimals (2.0004 to 2.0) and each edge moves outward onto a multiple of
        ' it. For example, left 103.7 / 2 = 51.85 floors to 51 cells, which gives 102, and right
        ' 250.3 / 2 = 125.15 ceils to 126 cells, which gives 252.
        Dim fCell As Double = 2.0004, fLeft As Double = 103.7, fBottom As Double = 50.3, fRight As Double = 250.3, fTop As Double = 99.1
        ConcurrencyManager.CreateOrthogonalityCellResolutionAndExtent(fCell, fLeft, fBottom, fRight, fTop)
        Assert.AreEqual({2.0, 102.0, 50.0, 252.0, 100.0}, {fCell, fLeft, fBottom, fRight, fTop})

        ' A size with more than three decimals: the counts divide by the rounded 0.333.
        fCell = 1 / 3 : fLeft = 500000.1 : fBottom = 5000000.2 : fRight = 500010 : fTop = 5000010
        ConcurrencyManager.CreateOrthogonalityCellResolutionAndExtent(fCell, fLeft, fBottom, fRight, fTop)
        ' Against 0.333, the left edge 500000.1 / 0.333 is about 1501501.8 and floors to 1501501,
        ' while the right edge 500010 / 0.333 is about 1501531.5 and ceils to 1501532. Dividing by
        ' the unrounded 1/3 would give 1500000 and 1500030 instead. The tolerance absorbs
        ' floating-point error in the products.
        Assert.That({fCell, fLeft, fBottom, fRight, fTop}, [Is].EqualTo({0.333, 1501501 * 0.333, 15015015 * 0.333, 1501532 * 0.333, 15015046 * 0.333}).Within(0.000001))
    End Sub

    <Test>
    Public Sub ConcurrentSurveysStayAndOthersAreResampledOntoTheSharedGrid()
        ' All three grids hold the same 3 x 3 values at cell size 1. Two share the origin; the
        ' third starts 0.25 right and 1 up, so it covers x 0.25 to 3.25 and y 1 to 4.
        Dim sFolder As String = TestHost.NewFolder()
        Dim rows As Double()() = {New Double() {1, 2, 3}, New Double() {4, 5, 6}, New Double() {7, 8, 9}}
        Dim sNew As String = TestHost.WriteGrid(Path.Combine(sFolder, "new.asc"), 0, 0, 1, rows)
        Dim sOld As String = TestHost.WriteGrid(Path.Combine(sFolder, "old.asc"), 0, 0, 1, rows)
        Dim sShifted As String = TestHost.WriteGrid(Path.Combine(sFolder, "shifted.asc"), 0.25, 1, 1, rows)

        Dim input As New GCD.ChangeDetectionInput(sNew, sOld, "", "")
        ' Two surveys already on the same grid are left alone, so the input keeps both original
        ' paths.
        ConcurrencyManager.CreateConcurrentRastersForChangeDetection(input)
        Assert.AreEqual({sNew, sOld}, {input.NewSurveyPath, input.OldSurveyPath})

        ' The shared extent, 0.25 1 3 3, snaps outward to 0 1 3 3: each cell takes the value of the cell it falls in.
        input = New GCD.ChangeDetectionInput(sNew, sShifted, "", "")
        ' Now the old path is replaced by a resampled raster, and the new survey is cut to the
        ' shared extent as well.
        ConcurrencyManager.CreateConcurrentRastersForChangeDetection(input)
        Dim gOld As New RasterGDAL(input.OldSurveyPath, -1, "")
        Assert.AreEqual({0.0, 1.0, 3.0, 3.0, 1.0}, {gOld.Left, gOld.Bottom, gOld.Right, gOld.Top, gOld.CellSize})
        ' Values read top row first. The output rows at y 2-3 and y 1-2 fall in the shifted grid's
        ' second and third rows (4 5 6, then 7 8 9). The new survey's top two rows give 1 to 6.
        Assert.AreEqual({4.0, 5.0, 6.0, 7.0, 8.0, 9.0}, gOld.ReadValues())
        Assert.AreEqual({1.0, 2.0, 3.0, 4.0, 5.0, 6.0}, New Raster(input.NewSurveyPath).ReadValues())
    End Sub

    Private Shared Function DEM() As Raster
        ' Falls one unit a column from 99.5 at the left edge of a 10 x 10 grid.
        Dim rows As Double()() = Enumerable.Range(0, 10).Select(Function(r) Enumerable.Range(0, 10).Select(Function(c) 99.5 - c).ToArray()).ToArray()
        ' The grid is written at the origin with cell size 1, so column c spans x c to c + 1 and
        ' holds 99.5 - c.
        Return New Raster(TestHost.WriteGrid(Path.Combine(TestHost.NewFolder(), "dem.asc"), 0, 0, 1, rows))
    End Function

    ''' <summary>
    ''' Builds the points from the shared topo.shp with the given inflow and outflow codes, and
    ''' returns whatever Validate adds to the list when checked against the sloping DEM.
    ''' </summary>
    Private Shared Function Validate(ByVal sInCode As String, ByVal sOutCode As String) As List(Of ErrorHandling.GISException)
        Dim lErrors As New List(Of ErrorHandling.GISException)
        Dim points As New TopoPointsWithFlowPoints(TestHost.DataFile("topo.shp"), "Code", "BF", "TB", sInCode, sOutCode, 3, 1, 4)
        points.Validate(lErrors, DEM())
        Return lErrors
    End Function

    <Test>
    Public Sub TopoPointsWithFlowPointsValidateAgainstTheDEM()
        ' With the codes the right way round, nothing is reported. The inflow point at x 1.5 lies
        ' in column 1, where the DEM holds 99.5 - 1 = 98.5, the same Z read back below.
        Assert.IsEmpty(Validate("IN", "OUT"))
        Dim points As New TopoPointsWithFlowPoints(TestHost.DataFile("topo.shp"), "Code", "BF", "TB", "IN", "OUT", 3, 1, 4)
        Assert.AreEqual({1.5, 5.5, 98.5}, {points.InPoint.X, points.InPoint.Y, points.InPoint.Z})

        Dim lErrors As New List(Of ErrorHandling.GISException)
        ' A code field that does not exist makes Validate return False and add an error naming it.
        ' The error's Data holds the feature class path.
        Assert.IsFalse(New TopoPointsWithFlowPoints(TestHost.DataFile("topo.shp"), "Nope", "BF", "TB", "IN", "OUT", 3, 1, 4).Validate(lErrors, DEM()))
        StringAssert.Contains("no Nope field", lErrors.Last().Message)
        Assert.AreEqual(TestHost.DataFile("topo.shp"), lErrors.Last().Data("Feature Class"))
    End Sub

    <Test>
    Public Sub InflowBelowOutflowOrAMissingFlowPointIsAnError()
        ' Swapping the codes puts the inflow on the lower side of a DEM that falls to the right.
        ' That gives one Warning, not a critical error.
        Dim lErrors = Validate("OUT", "IN")
        Assert.AreEqual(1, lErrors.Count)
        Assert.AreEqual(ErrorHandling.GISException.ErrorTypes.Warning, lErrors(0).ErrorType)
        StringAssert.Contains("lower elevation", lErrors(0).Message)

        ' An outflow code that matches no point is a CriticalError, and its Data records that zero
        ' flow points were found.
        lErrors = Validate("IN", "GONE")
        Assert.AreEqual(1, lErrors.Count)
        Assert.AreEqual(ErrorHandling.GISException.ErrorTypes.CriticalError, lErrors(0).ErrorType)
        Assert.AreEqual(0, lErrors(0).Data("flow point count"))
    End Sub

    <Test>
    Public Sub TooFewBankPointsAreCriticalAndFewerThanDesiredAWarning()
        Dim lErrors As New List(Of ErrorHandling.GISException)
        ' With these counts Validate returns False and reports two critical errors and then a
        ' warning, in that order.
        Assert.IsFalse(New TopoPoints(TestHost.DataFile("topo.shp"), "Code", "BF", "TB", 4, 2, 10).Validate(lErrors, DEM()))
        Assert.AreEqual({ErrorHandling.GISException.ErrorTypes.CriticalError, ErrorHandling.GISException.ErrorTypes.CriticalError, ErrorHandling.GISException.ErrorTypes.Warning}, lErrors.Select(Function(e) e.ErrorType))
    End Sub

    ''' <summary>
    ''' Collects every feature of a shapefile. A search with no filter returns all rows. The
    ''' non-recycling cursor (False) gives a separate feature object per row, which the list needs
    ''' because it keeps each one after the cursor moves on.
    ''' </summary>
    Private Shared Function Features(ByVal sPath As String) As List(Of ESRI.ArcGIS.Geodatabase.IFeature)
        Dim lFeatures As New List(Of ESRI.ArcGIS.Geodatabase.IFeature)
        Dim cursor = New VectorDataSource(sPath).FeatureClass.Search(Nothing, False)
        Dim feature = cursor.NextFeature()
        Do Until feature Is Nothing
            lFeatures.Add(feature)
            feature = cursor.NextFeature()
        Loop
        Return lFeatures
    End Function

    <Test>
    Public Sub WrapperRunsItsToolAndReportsEmptyArgumentsAndToolErrors()
        Dim sIn As String = TestHost.DataFile("topo.shp")
        Dim sOut As String = Path.Combine(TestHost.NewFolder(), "clip.shp")
        ' Clipping the topo points by the mask polygons keeps two BF points, at x 2.5 and 4.5. The
        ' Select pairs each point's Code value with its X.
        GP.Analysis.Analysis.Clip_analysis(sIn, TestHost.DataFile("masks.shp"), sOut)
        Dim gClip As New VectorDataSource(sOut)
        Dim lPoints = Features(sOut).Select(Function(f) f.Value(gClip.FeatureClass.FindField("Code")) & " " & CType(f.Shape, ESRI.ArcGIS.Geometry.IPoint).X)
        Assert.AreEqual({"BF 2.5", "BF 4.5"}, lPoints)

        ' The short Buffer wrapper passes its options: "NONE" keeps one polygon per point.
        Dim sBuffer As String = Path.Combine(TestHost.NewFolder(), "buffer.shp")
        GP.Analysis.Analysis.Buffer(sIn, sBuffer, 0.5, "FULL", "ROUND", "NONE")
        ' One buffer polygon per input point, so the two counts match.
        Assert.AreEqual(Features(sIn).Count, Features(sBuffer).Count)

        ' The options reach the tools that are only recorded here.
        GP.Analysis.Analysis.SpatialJoin_Analysis(New FileInfo(sIn), New FileInfo(sBuffer), New FileInfo(sOut), "JOIN_ONE_TO_MANY", False)
        ' Geoprocessor.Runs records each executed tool. The last entry is cast to its tool type so
        ' the parameters the wrapper set can be read back. The Boolean argument arrives in
        ' join_type as the text "False".
        Dim join = DirectCast(Geoprocessor.Runs.Last().Tool, ESRI.ArcGIS.AnalysisTools.SpatialJoin)
        Assert.AreEqual({"JOIN_ONE_TO_MANY", "False"}, {join.join_operation, join.join_type})
        GP.Analysis.Analysis.NearTable(New FileInfo(sIn), New FileInfo(sBuffer), "near.dbf", location:=True, angle:=True)
        Dim near = DirectCast(Geoprocessor.Runs.Last().Tool, ESRI.ArcGIS.AnalysisTools.GenerateNearTable)
        Assert.AreEqual({"True", "True"}, {near.location, near.angle})
        GP.Analysis.Analysis.SummaryStats(sIn, "stats.dbf", "Code COUNT", "Code")
        Assert.AreEqual("Code", DirectCast(Geoprocessor.Runs.Last().Tool, ESRI.ArcGIS.AnalysisTools.Statistics).case_field)

        ' An empty argument throws before any tool is run, so the run count must not change.
        Dim nRuns As Integer = Geoprocessor.Runs.Count
        Assert.Throws(Of Exception)(Sub() GP.Analysis.Analysis.Clip_analysis("", sIn, sOut))
        Assert.AreEqual(nRuns, Geoprocessor.Runs.Count)

        ' For an input that does not exist, the exception carries the wrapper's arguments in Data,
        ' keyed by parameter name, and its message reports the missing data.
        Dim ex As Exception = Assert.Catch(Sub() GP.Analysis.Analysis.Clip_analysis(sIn & ".missing", sIn, sOut))
        Assert.AreEqual(sIn & ".missing", ex.Data("sInFeatures"))
        Assert.AreEqual(sOut, ex.Data("sOutFeatures"))
        StringAssert.Contains("does not exist", ex.Message)
    End Sub

End Class
