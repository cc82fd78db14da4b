Imports System.Xml
Imports GCDPluggin.GISCode.GCD
Imports GCDPluggin.GISCode.GISDataStructures
Imports GCDPluggin.GISCode.RBTConsole
Imports GCDPluggin.GISCode.SelmeLio

<TestFixture>
Public Class SelmeLioTests

    ''' <summary>
    ''' Replaces every "FIS" in the XML with the path of the shipped rule file, then reads the
    ''' change_detection element. The second argument is Nothing.
    ''' </summary>
    Private Shared Function Parse(ByVal sChangeDetection As String) As SelmeLioChangeDetection
        Dim doc As New XmlDocument
        doc.LoadXml(sChangeDetection.Replace("FIS", TestHost.DataFile("slopedensity.fis")))
        Return New SelmeLioChangeDetection(doc.DocumentElement, Nothing)
    End Function

    <Test>
    Public Sub ChangeDetectionNodeIsRead()
        Dim cd = Parse("<change_detection calculate='true'><error fis='FIS'><input type='Slope'/><input type='pointdensity'/></error>" &
                       "<dod type='probabilistic' threshold='0.9' spatialcoherence='5'/>" &
                       "<budget_segregations><s mask='channel'/><s mask='Tier1ChannelUnits'/></budget_segregations></change_detection>")
        ' Input types and mask names match regardless of case (Slope, pointdensity, and
        ' tier1channelunits later). The threshold and spatial coherence are read as numbers.
        Assert.IsTrue(cd.Calculate)
        Assert.AreEqual(TestHost.DataFile("slopedensity.fis"), cd.FISRuleSetFile)
        Assert.AreEqual({FISInputTypes.Slope, FISInputTypes.PointDensity}, cd.FISInputs)
        Assert.AreEqual({DoDTypes.Probablistic, 0.9, 5}, {cd.DoDType, cd.Threshold, cd.SpatialCoherenceFilter})
        Assert.AreEqual({BudgetSegregationTypes.Channel, BudgetSegregationTypes.Tier1ChannelUnits}, cd.BudgetSegregationTypes)
    End Sub

    <Test>
    Public Sub BadValuesFallBackAndMissingFISSettingsThrow()
        Dim cd = Parse("<change_detection calculate='maybe'><error fis='FIS'><input type='slope'/></error>" &
                       "<dod type='minimumlevelofdetection' threshold='1.5' spatialcoherence='-3'/></change_detection>")
        ' A calculate value other than true reads as False. For the dod type given here, a
        ' threshold above 1 and a negative coherence, the node yields Probablistic, 0.95 and 0.
        Assert.IsFalse(cd.Calculate)
        Assert.AreEqual({DoDTypes.Probablistic, 0.95, 0}, {cd.DoDType, cd.Threshold, cd.SpatialCoherenceFilter})

        ' An error element without a fis attribute throws. One that names the file but has no
        ' input elements throws as well.
        StringAssert.Contains("FIS attribute", Assert.Catch(Sub() Parse("<change_detection><error/></change_detection>")).Message)
        StringAssert.Contains("no FIS rules", Assert.Catch(Sub() Parse("<change_detection><error fis='FIS'/></change_detection>")).Message)
    End Sub

    ''' <summary>A visit: a flat DEM at 10 with its changes (dz by row and column), the shipped points and polygons.</summary>
    Private Shared Function CreateVisit(ByVal sFolder As String, ByVal sName As String, ByVal fLeft As Double, ByVal dz As Func(Of Integer, Integer, Double)) As Visit
        ' Row r, column c holds 10 + dz(r, c). Rows are written top first, so row r covers y 9 - r
        ' to 10 - r.
        Dim rows As Double()() = Enumerable.Range(0, 10).Select(Function(r) Enumerable.Range(0, 10).Select(Function(c) 10 + dz(r, c)).ToArray()).ToArray()
        ' FieldSeason is parsed from the first four characters of the name, so every visit name
        ' must begin with a four-digit year.
        Dim aVisit As New Visit With {.Name = sName, .FieldSeason = CInt(sName.Substring(0, 4))}
        With aVisit.TopoData
            .DEM = New Raster(TestHost.WriteGrid(Path.Combine(sFolder, sName & ".asc"), fLeft, 0, 1, rows))
            ' Both visits share the same points, channel units, wetted extent and survey extent;
            ' only the DEM differs.
            .TopoPoints = New TopoPoints(TestHost.DataFile("topo.shp"), "Code", "BF", "TB", 3, 1, 20)
            .ChannelUnitsClipped = New PolygonDataSource(TestHost.DataFile("units.shp"))
            .WettedExtent = New PolygonDataSource(TestHost.DataFile("units.shp"))
            .SurveyExtent = New PolygonDataSource(TestHost.DataFile("survey.shp"))
            ' Units 1 and 2 get the Tier1 names that the budget reports its classes by, such as
            ' Pool below.
            .ChannelUnitList(1) = New ChannelUnit With {.Tier1 = "Pool", .Tier2 = "Slow"}
            .ChannelUnitList(2) = New ChannelUnit With {.Tier1 = "Riffle", .Tier2 = "Fast"}
        End With
        Return aVisit
    End Function

    <Test>
    Public Sub ChangeDetectionOfTwoVisitsOnDifferentGrids()
        Dim sFolder As String = TestHost.NewFolder()
        ' 2 m of erosion on four cells of the pool (x 3-5, y 1-3) and 2 m of deposition on four of the riffle (y 6-8).
        Dim newVisit = CreateVisit(sFolder, "2012_New", 0, Function(r, c) If(c >= 3 AndAlso c < 5, If(r >= 7 AndAlso r < 9, -2, If(r >= 2 AndAlso r < 4, 2, 0)), 0))
        ' The old visit starts 0.5 to the right, so the two DEMs lie on different grids and must
        ' be made concurrent first.
        Dim oldVisit = CreateVisit(sFolder, "2011_Old", 0.5, Function(r, c) 0)
        ' Config is shared engine state, so this kernel stays set for any test that runs later.
        RBTEngine.Config.ErrorRasterPointDensityKernel = 2
        Dim cd = Parse("<change_detection calculate='true'><error fis='FIS'><input type='slope'/><input type='pointdensity'/></error>" &
                       "<dod type='probabilistic' threshold='0.95' spatialcoherence='0'/><budget_segregations><s mask='channel'/><s mask='tier1channelunits'/></budget_segregations></change_detection>")
        Dim sResults As String = Path.Combine(sFolder, "results.xml")
        Using xml As New XmlTextWriter(sResults, Text.Encoding.UTF8)
            ' Results go into the open XmlTextWriter, which the Using block closes before the file
            ' is loaded.
            cd.ChangeDetection("Creek", newVisit, oldVisit, SelmeLioChangeDetectionType.TZero, New DirectoryInfo(sFolder), New DoDHistogramViewerClass, xml)
        End Using

        Dim results As New XmlDocument
        results.Load(sResults)
        Dim site As XmlNode = results.SelectSingleNode("dod/site")
        ' Four cells of 2 m give an area of 4 and a volume of 8 both for erosion and for
        ' deposition. Thresholding at 0.95 keeps all four erosion cells.
        Assert.AreEqual({"4", "4", "8", "4", "8"}, {"area_erosion_raw", "area_erosion_thresholded", "volume_erosion_thresholded", "area_deposition_thresholded", "volume_deposition_thresholded"}.Select(Function(s) site.SelectSingleNode(s).InnerText))
        Assert.AreEqual("8", results.SelectSingleNode("dod/channel_nonchannel/class[@name='Channel']/volume_deposition").InnerText)
        ' The pool holds only the erosion cells and none of the deposition.
        Assert.AreEqual({"4", "0"}, {"area_erosion", "area_deposition"}.Select(Function(s) results.SelectSingleNode("dod/tier1_channel_units/class[@name='Pool']/" & s).InnerText))
        ' The run also creates a GCD project under the output folder.
        Assert.IsTrue(File.Exists(Path.Combine(sFolder, "GCD", "gcd_project.gcd")))
    End Sub

    <Test>
    Public Sub FISErrorFromSlopeAndPointDensity()
        Dim sFolder As String = TestHost.NewFolder()
        Dim inputs As New Dictionary(Of String, String) From {
            {"Slope", TestHost.WriteGrid(Path.Combine(sFolder, "slope.asc"), 0, 0, 1, {New Double() {5, 50, -9999}})},
            {"PointDensity", TestHost.WriteGrid(Path.Combine(sFolder, "density.asc"), 0, 0, 1, {New Double() {2, 0.2, 2}})}}
        ' Each FIS input name maps to a raster; both rasters are one row of three cells.
        Dim fis As New FISRuleSet
        fis.parseFile(TestHost.DataFile("slopedensity.fis"))
        ' The -9999 slope cell comes out as NaN even though its point density is valid.
        SelmeLioErrorCalculation.CreateFISError(fis, inputs, Path.Combine(sFolder, "fis.tif"))
        ' Flat and dense: only rule 1 (Small, centroid 0.1); steep and sparse: only rule 3 (Large, 0.5).
        Assert.That(New Raster(Path.Combine(sFolder, "fis.tif")).ReadValues(), [Is].EqualTo({0.1, 0.5, Double.NaN}).Within(0.001))
    End Sub

    <Test>
    Public Sub BudgetOfEachClassOfTheMask()
        Dim sFolder As String = TestHost.NewFolder()
        ' The DoD is 2 x 4 at the origin with cell size 1. The mask polygons split it by their
        ' Method field into columns 0-1 and columns 2-3.
        Dim budget As New BudgetSegregation.BudgetClass With {.Mask = TestHost.DataFile("masks.shp"), .Field = "Method", .DoDName = "dod",
            .DODSource = TestHost.WriteGrid(Path.Combine(sFolder, "dod.asc"), 0, 0, 1, {New Double() {-1, 0.5, 2, -0.25}, New Double() {0.5, -0.5, 1, -9999}})}
        Dim sb As New Text.StringBuilder
        Using xml As New XmlTextWriter(New StringWriter(sb))
            xml.WriteStartElement("budget")
            ' CalculateBudget writes its class elements inside the open budget element, and writes
            ' BudgetSegregation.csv into the folder.
            budget.CalculateBudget("", sFolder, 0, 0, xml)
            xml.WriteEndElement()
        End Using
        ' Skip(1) drops the header. The figures trace as area erosion, area deposition, volume
        ' erosion and volume deposition. The left half holds -1, 0.5, 0.5, -0.5, giving 2, 2, 1.5,
        ' 1. The right half holds 2, -0.25, 1, with its NoData cell skipped, giving 1, 2, 0.25, 3.
        Assert.AreEqual({"""Total Station"",2,2,1.5,1", """RTK GPS"",1,2,0.25,3"}, File.ReadAllLines(Path.Combine(sFolder, "BudgetSegregation.csv")).Skip(1))
        StringAssert.Contains("<class name=""RTK GPS""><area_erosion>1</area_erosion>", sb.ToString())
    End Sub

    <Test>
    Public Sub VolumetricErrorAndCharts()
        Dim sFolder As String = TestHost.NewFolder()
        ' Cell size 2 makes each cell 4 square units. The DoD has four data cells and -9999
        ' everywhere else.
        Dim sDoD As String = TestHost.WriteGrid(Path.Combine(sFolder, "dod.asc"), 0, 0, 2, {New Double() {-1, -9999, 2}, New Double() {0.5, -9999, -9999}, New Double() {-9999, -0.3, -9999}})
        Dim sError As String = TestHost.WriteGrid(Path.Combine(sFolder, "err.asc"), 0, 0, 2, {New Double() {0.2, 0.2, 0.2}, New Double() {0.2, 0.2, 0.2}, New Double() {0.2, 0.4, 0.2}})
        ' Erosion (0.2 + 0.4) and deposition (0.2 + 0.2) times the cell area of 4.
        Dim volError As New VolumetricError(sDoD, sError, 2)
        ' The 0.4 counts only because its DoD cell (-0.3) holds data. Error values under NoData
        ' DoD cells are ignored.
        Assert.AreEqual({2.4, 1.6}, {volError.PMTotalVolumeOfErosion, volError.PMTotalVolumeOfDeposition}.Select(Function(f) Math.Round(f, 6)))

        Dim sHistogram As String = Path.Combine(sFolder, "h.csv")
        ' Two histogram rows with LF line ends; the same file is given for both StatsDataClass
        ' arguments.
        File.WriteAllText(sHistogram, "Elevation Change,Area Erosion,Area Deposition,Volume Erosion,Volume Deposition" & vbLf & "-0.5,4,0,2,0" & vbLf & "0.5,0,2,0,1" & vbLf)
        Dim sArea As String = Path.Combine(sFolder, "area.png")
        ' Writes the area and volume charts as images at the requested 640 x 480 size.
        Call New DoDHistogramViewerClass().ExportCharts(New StatsDataClass(sHistogram, sHistogram), ESRI.ArcGIS.esriSystem.esriUnits.esriMeters, sArea, Path.Combine(sFolder, "volume.png"), 640, 480)
        Using chart As Drawing.Image = Drawing.Image.FromFile(sArea)
            Assert.AreEqual({640, 480}, {chart.Width, chart.Height})
        End Using
        Assert.IsTrue(File.Exists(Path.Combine(sFolder, "volume.png")))
    End Sub

End Class
